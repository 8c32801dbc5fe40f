' Stand-in for the Jet database engine (Microsoft.Jet.OLEDB.4.0) reached through System.Data.OleDb:
' OleDbConnection, OleDbCommand (with its positional ? parameters) and OleDbDataReader, over SQLite
' through Mono.Data.Sqlite. The Jet SQL that the program writes is translated to SQLite before it runs.
Imports System.Data
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace JetStandIn

    Public Class OleDbConnection
        Private Fichier As String = ""
        Friend Base As SqliteConnection
        ' SQLite keeps the file open while a command of the connection is left undisposed.
        Friend Commandes As New List(Of SqliteCommand)

        ' Only the "data source" part is used; the provider and the password are Jet's.
        Public Sub New(ByVal ConnectionString As String)
            For Each Partie As String In ConnectionString.Split(";"c)
                Dim i As Integer = Partie.IndexOf("="c)
                If i > 0 AndAlso String.Compare(Partie.Substring(0, i).Trim(), "data source", True) = 0 Then
                    Fichier = Partie.Substring(i + 1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                If Base Is Nothing Then Return ConnectionState.Closed
                Return Base.State
            End Get
        End Property

        Public Sub Open()
            ' Jet refuses a missing file, where SQLite would create an empty one.
            If Not IO.File.Exists(Fichier) Then Throw New IO.FileNotFoundException("Could not find file '" & Fichier & "'.", Fichier)
            JetFonctions.Enregistrer()
            ' WAL lets a reader stay open on one connection while another one writes. Set through
            ' the connection string, or Open would set the journal back to its default.
            Base = New SqliteConnection("Data Source=" & Fichier & ";Journal Mode=WAL")
            Base.Open()
            Executer("PRAGMA foreign_keys=ON")
        End Sub

        Friend Sub Executer(ByVal Sql As String)
            Using Cmd As New SqliteCommand(Sql, Base)
                Cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Base Is Nothing OrElse Base.State <> ConnectionState.Open Then Exit Sub
            ' Copies the log back into the file, so a copy of the file alone (backup) holds the data.
            Executer("PRAGMA wal_checkpoint(TRUNCATE)")
            For Each Cmd As SqliteCommand In Commandes
                Cmd.Dispose()
            Next
            Commandes.Clear()
            Base.Close()
        End Sub

        Public Sub Dispose()
            Close()
            If Base IsNot Nothing Then Base.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Private Texte As String
        Private Connexion As OleDbConnection
        Private Commande As New SqliteCommand

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Texte = CommandText
            Connexion = Connection
        End Sub

        Public ReadOnly Property Parameters() As New OleDbParameterCollection(Commande.Parameters)

        Private Function Preparer() As SqliteCommand
            Commande.CommandText = JetSql.Traduire(Texte)
            Commande.Connection = Connexion.Base
            Connexion.Commandes.Add(Commande)
            Return Commande
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim Cle As Match = Regex.Match(Texte, "^\s*ALTER\s+TABLE\s+(\w+)\s+ADD\s+(CONSTRAINT\s+\w+\s+FOREIGN\s+KEY\b.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Cle.Success Then
                AjouterCleEtrangere(Cle.Groups(1).Value, Cle.Groups(2).Value)
                Return 0
            End If
            Return Preparer().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Preparer().ExecuteReader())
        End Function

        ' SQLite cannot add a constraint to a table: the table is rebuilt with it.
        Private Sub AjouterCleEtrangere(ByVal Table As String, ByVal Contrainte As String)
            Dim Creation As String
            Using Cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=@Table COLLATE NOCASE", Connexion.Base)
                Cmd.Parameters.AddWithValue("@Table", Table)
                Creation = CStr(Cmd.ExecuteScalar())
            End Using
            Dim Provisoire As String = "jet_" & Table
            Creation = Regex.Replace(Creation, "^\s*CREATE\s+TABLE\s+(""[^""]+""|\S+)", "CREATE TABLE " & Provisoire, RegexOptions.IgnoreCase)
            Creation = Creation.Substring(0, Creation.LastIndexOf(")"c)) & ", " & Contrainte & ")"
            Connexion.Executer("PRAGMA foreign_keys=OFF")
            Try
                Connexion.Executer("BEGIN; " & Creation & "; INSERT INTO " & Provisoire & " SELECT * FROM " & Table & "; DROP TABLE " & Table & "; ALTER TABLE " & Provisoire & " RENAME TO " & Table & "; COMMIT")
            Catch
                Connexion.Executer("ROLLBACK")
                Throw
            Finally
                Connexion.Executer("PRAGMA foreign_keys=ON")
            End Try
        End Sub

        Public Sub Dispose()
            Commande.Dispose()
            Connexion.Commandes.Remove(Commande)
        End Sub
    End Class

    ' Jet's parameters are positional: each value fills the next ? marker, whatever its name.
    Public Class OleDbParameterCollection
        Private Liste As SqliteParameterCollection

        Friend Sub New(ByVal Liste As SqliteParameterCollection)
            Me.Liste = Liste
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            ' Dates are stored as text in JetSql.FormatDate.
            If TypeOf value Is Date Then value = CDate(value).ToString(JetSql.FormatDate, CultureInfo.InvariantCulture)
            Liste.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataReader
        Private Lecteur As SqliteDataReader

        Friend Sub New(ByVal Lecteur As SqliteDataReader)
            Me.Lecteur = Lecteur
        End Sub

        Public Function Read() As Boolean
            Return Lecteur.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal Name As String) As Object
            Get
                Return Valeur(Lecteur.GetOrdinal(Name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Ordinal As Integer) As Object
            Get
                Return Valeur(Ordinal)
            End Get
        End Property

        ' Jet has no 64-bit integers, and a date computed by the query (MAX, a literal) keeps its type.
        Private Function Valeur(ByVal i As Integer) As Object
            Dim V As Object = Lecteur.GetValue(i)
            If TypeOf V Is Long AndAlso CLng(V) >= Integer.MinValue AndAlso CLng(V) <= Integer.MaxValue Then Return CInt(V)
            If TypeOf V Is String AndAlso Lecteur.GetDataTypeName(i) = "" Then
                Dim D As Date
                If Date.TryParseExact(CStr(V), JetSql.FormatDate, CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D
            End If
            Return V
        End Function

        Public ReadOnly Property IsClosed() As Boolean
            Get
                Return Lecteur.IsClosed
            End Get
        End Property

        Public Sub Close()
            Lecteur.Close()
        End Sub
    End Class

    ' Jet SQL to SQLite SQL.
    Friend Module JetSql
        ' Dates are stored as text in this form, which sorts and compares like the dates.
        Public Const FormatDate As String = "yyyy-MM-dd HH:mm:ss"

        Public Function Traduire(ByVal Sql As String) As String
            ' Quoted text is set aside so that nothing inside it is translated.
            Dim Textes As New List(Of String)
            Dim S As String = Regex.Replace(Sql, "'(?:[^']|'')*'", Function(m As Match)
                                                                        Textes.Add(m.Value)
                                                                        Return ChrW(1) & (Textes.Count - 1) & ChrW(2)
                                                                    End Function)
            ' #MM/dd/yyyy# and #MM/dd/yyyy HH:mm:ss#
            S = Regex.Replace(S, "#([^#]+)#", Function(m As Match)
                                                  Dim D As Date
                                                  If Date.TryParseExact(m.Groups(1).Value.Trim(), New String() {"M/d/yyyy", "M/d/yyyy H:m:s"}, CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return "'" & D.ToString(FormatDate, CultureInfo.InvariantCulture) & "'"
                                                  Return m.Value
                                              End Function)
            S = Regex.Replace(S, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim Top As Match = Regex.Match(S, "^\s*SELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If Top.Success Then S = "SELECT " & S.Substring(Top.Length) & " LIMIT " & Top.Groups(1).Value
            ' Jet's / always divides as floating point, SQLite's truncates two integers.
            S = S.Replace("/", "*1.0/")
            If Regex.IsMatch(S, "^\s*CREATE\s+TABLE\b", RegexOptions.IgnoreCase) Then S = TraduireTable(S)
            Return Regex.Replace(S, ChrW(1) & "(\d+)" & ChrW(2), Function(m As Match) Textes(CInt(m.Groups(1).Value)))
        End Function

        ' Jet column types; text compares without regard to case, as in Jet.
        Private Function TraduireTable(ByVal S As String) As String
            Dim Compteur As Match = Regex.Match(S, "(\w+)\s+COUNTER\b", RegexOptions.IgnoreCase)
            If Compteur.Success Then
                ' The counter becomes the key itself, so the table's key on it goes.
                S = Regex.Replace(S, ",\s*CONSTRAINT\s+\w+\s+PRIMARY\s+KEY\s*\(\s*" & Compteur.Groups(1).Value & "\s*\)", "", RegexOptions.IgnoreCase)
                S = Regex.Replace(S, "\bCOUNTER\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            End If
            S = Regex.Replace(S, "\bSTRING\s*\(\s*\d+\s*\)|\bMEMO\b", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
            S = Regex.Replace(S, "\bBYTE\b", "TINYINT", RegexOptions.IgnoreCase)
            S = Regex.Replace(S, "\bLONG\b", "INT", RegexOptions.IgnoreCase)
            Return S
        End Function
    End Module

    ' The Jet functions that the program's SQL calls, and Jet's comparison of text.
    Friend Module JetFonctions
        Private Enregistre As Boolean = False

        Public Sub Enregistrer()
            If Enregistre Then Exit Sub
            For Each T As Type In New Type() {GetType(JetYear), GetType(JetMonth), GetType(JetDay), GetType(JetNow), GetType(JetNoCase), GetType(JetLike)}
                SqliteFunction.RegisterFunction(T)
            Next
            Enregistre = True
        End Sub
    End Module

    ' YEAR, MONTH and DAY of a stored date.
    Friend MustInherit Class JetPartieDate
        Inherits SqliteFunction
        Protected MustOverride Function Partie(ByVal D As Date) As Integer
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return Partie(Date.ParseExact(CStr(args(0)), JetSql.FormatDate, CultureInfo.InvariantCulture))
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits JetPartieDate
        Protected Overrides Function Partie(ByVal D As Date) As Integer
            Return D.Year
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits JetPartieDate
        Protected Overrides Function Partie(ByVal D As Date) As Integer
            Return D.Month
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDay
        Inherits JetPartieDate
        Protected Overrides Function Partie(ByVal D As Date) As Integer
            Return D.Day
        End Function
    End Class

    ' NOW(): the local date and time, stored as dates are.
    <SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return Now.ToString(JetSql.FormatDate, CultureInfo.InvariantCulture)
        End Function
    End Class

    ' Text columns use NOCASE: ignore case beyond ASCII, and sort accented letters beside the others.
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class JetNoCase
        Inherits SqliteFunction
        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Return CultureInfo.InvariantCulture.CompareInfo.Compare(param1, param2, CompareOptions.IgnoreCase)
        End Function
    End Class

    ' LIKE with % and _, ignoring case beyond ASCII as Jet does.
    <SqliteFunction(Name:="LIKE", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim Modele As String = Regex.Escape(Convert.ToString(args(0), CultureInfo.InvariantCulture)).Replace("%", ".*").Replace("_", ".")
            Return If(Regex.IsMatch(Convert.ToString(args(1), CultureInfo.InvariantCulture), "^" & Modele & "$", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline), 1, 0)
        End Function
    End Class

End Namespace
