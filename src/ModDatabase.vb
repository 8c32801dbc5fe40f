''' <summary>
''' Holds the in-memory configuration cache and small database helpers. ChargeConfigValeur must load
''' the CONFIG table before GetConfigValeur returns anything other than empty strings. Names are
''' stored upper-cased, so lookups ignore case. SetConfigValeur writes to the table and then to the
''' cache, and colours are kept as "R;G;B" text.
''' </summary>
Public Module ModDatabase

    Public BDPath As String = ""
    Public SharedPath As String = ""

    Public colConfig As New Collection

    'Renvoi vrai si la valeur existe déjà dans la table indiquée
    Public Function IsDoublon(ByVal Champ As String, ByVal Table As String, ByVal Identifiant As String, Optional ByVal Complement As String = "") As Boolean
        Dim DB As ClsDatabase
        Dim DBError As String = ""

        If Champ = "" Then Exit Function
        If Table = "" Then Exit Function

        DB = New ClsDatabase(DBError)

        Identifiant = Replace(Identifiant, "'", "''")

        DB.SQL = "SELECT " & Champ & " FROM " & Table & " WHERE " & Champ & "='" & Identifiant & "' " & Complement
        DB.Reader()
        If DB.Reader_Next Then
            DB.Reader_Close()
            DB.Dispose()
            DB = Nothing
            Return True
        Else
            DB.Reader_Close()
            DB.Dispose()
            DB = Nothing
            Return False
        End If
    End Function

    ''' <summary>
    ''' Linear search of the cache by upper-cased name; a name that is not there gives "".
    ''' </summary>
    Public Function GetConfigValeur(ByVal Nom As String) As String
        Dim i As Integer
        Dim tmpNom As String

        tmpNom = UCase(Nom)
        For i = 1 To colConfig.Count
            If CType(colConfig.Item(i), ClsItem).ID = tmpNom Then
                Return CType(colConfig.Item(i), ClsItem).Libelle
            End If
        Next
        Return ""
    End Function

    Public Sub ChargeConfigValeur(ByVal DB As ClsDatabase)
        colConfig = New Collection
        DB.SQL = "SELECT NOM, VALEUR FROM CONFIG"
        DB.Reader()
        Do While DB.Reader_Next
            colConfig.Add(New ClsItem(UCase(DB.Read(0)), DB.Read(1)))
        Loop

        DB.Reader_Close()
    End Sub

    ''' <summary>
    ''' The UPDATE does not create a missing row. The cache entry is replaced, and moved to the end,
    ''' only when the name is already cached.
    ''' </summary>
    Public Sub SetConfigValeur(ByVal Nom As String, ByVal Valeur As String, ByVal DB As ClsDatabase)
        Dim i As Integer
        Dim tmpNom As String

        DB.SQL = "UPDATE CONFIG SET VALEUR='" & Replace(Valeur, "'", "''") & "' WHERE NOM='" & Replace(Nom, "'", "''") & "'"
        DB.Execute()

        tmpNom = UCase(Nom)
        For i = 1 To colConfig.Count
            If CType(colConfig.Item(i), ClsItem).ID = tmpNom Then
                colConfig.Remove(i)
                colConfig.Add(New ClsItem(tmpNom, Valeur))
            End If
        Next
    End Sub
    Public Sub SetConfigValeur(ByVal Nom As String, ByVal Valeur As String)
        Dim DB As ClsDatabase
        Dim DBError As String = ""

        DB = New ClsDatabase(DBError)
        SetConfigValeur(Nom, Valeur, DB)
        DB.Dispose()
        DB = Nothing
    End Sub

    Public Sub AddConfigValeur(ByVal Nom As String, ByVal Valeur As String)
        colConfig.Add(New ClsItem(UCase(Nom), Valeur))
    End Sub

    ''' <summary>
    ''' Expects at least three ';'-separated integers, for example "255;128;0". Alpha is always 255,
    ''' and GetDBFromColor does not store it.
    ''' </summary>
    Public Function GetColorFromBD(ByVal Couleur As String) As Color
        Dim tmp As String() = Couleur.Split(";"c)
        Return Color.FromArgb(CInt(tmp(0)), CInt(tmp(1)), CInt(tmp(2)))
    End Function
    Public Function GetDBFromColor(ByVal Couleur As Color) As String
        Dim tmp As String
        If IsNothing(Couleur) Then Return "0;0;0"

        tmp = Couleur.R & ";" & Couleur.G & ";" & Couleur.B
        Return tmp
    End Function

End Module
