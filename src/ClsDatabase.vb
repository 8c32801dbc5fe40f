' Wraps one OLE DB connection to a Jet database, which the constructor opens and Dispose closes.
' Callers set SQL, queue values for its ? markers with Parametre in marker order, then call
' Execute, Insert or Reader. Each of those binds and clears the queued values. After Reader, rows
' are walked with Reader_Next and fields fetched with Read, and Reader_Close must run before the
' reader's command is reused.
Imports JetStandIn
Imports PrileTor.ModDatabase

Public Class ClsDatabase

    Private Connecteur As String = ""
    Private dbConn As OleDbConnection
    Private dbComm As OleDbCommand
    Friend dbRead As OleDbDataReader

    Public SQL As String = ""
    ' Valeurs des marqueurs ? du prochain SQL, dans leur ordre (Parametre).
    Private Parametres As New List(Of Object)

    ''' <summary>
    ''' Failures don't throw: the exception message goes into Retour and the connection may be left
    ''' unopened, so callers must check Retour.
    ''' </summary>
    Public Sub New(Optional ByRef Retour As String = "")
        Try
            Connecteur = "Provider=Microsoft.Jet.OLEDB.4.0;Jet OLEDB:Database Password=<DATABASE_PASSWORD>" & _
                         ";data source=" & BDPath & ";"
            dbConn = New OleDbConnection(Connecteur)
            dbConn.Open()
        Catch ex As Exception
            Retour = ex.Message
        End Try
    End Sub

    ' Donne au prochain SQL la valeur de son marqueur ? suivant.
    Public Sub Parametre(ByVal Valeur As Object)
        Parametres.Add(Valeur)
    End Sub

    Private Sub Lier()
        ' OLE DB binds ? markers by position, not by name, so values must be queued in marker
        ' order. The list is cleared so values never carry over to the next command.
        For Each Valeur As Object In Parametres
            dbComm.Parameters.AddWithValue("?", Valeur)
        Next
        Parametres.Clear()
    End Sub

    ' Exécution simple
    Public Sub Execute()
        If SQL = "" Then Exit Sub
        dbComm = New OleDbCommand(SQL, dbConn)
        Lier()
        dbComm.ExecuteNonQuery()
        ' Libère les ressources
        dbComm.Dispose()
        ' Clearing SQL makes a repeated call without new SQL do nothing.
        SQL = ""
    End Sub

    ' Insertion puis lecture de la valeur maximale du champ
    Public Function Insert(ByVal Champ As String, ByVal Table As String) As String
        If SQL = "" Then Return ""
        If Champ = "" Then Return ""
        If Table = "" Then Return ""

        Dim Result As String
        dbComm = New OleDbCommand(SQL, dbConn)
        Lier()
        dbComm.ExecuteNonQuery()
        ' Reads back the highest Champ value after the insert, for instance a newly generated key.
        ' Champ and Table are concatenated straight into the SQL text.
        dbComm = New OleDbCommand("SELECT MAX(" & Champ & ") FROM " & Table, dbConn)

        Dim Lect As OleDbDataReader = dbComm.ExecuteReader()
        If Lect.Read() Then
            Result = CType(Lect(0), String)
        Else
            Result = "0"
        End If
        Lect.Close()
        ' Libère les ressources
        dbComm.Dispose()
        SQL = ""
        Return Result
    End Function

    ' Exécution avec requete select
    Public Sub Reader()
        If SQL = "" Then Exit Sub

        dbComm = New OleDbCommand(SQL, dbConn)
        Lier()
        ' Reader and command stay open for Reader_Next and Read; Reader_Close disposes them and
        ' empties SQL.
        dbRead = dbComm.ExecuteReader()
    End Sub

    Public Function Reader_Next() As Boolean
        If dbRead Is Nothing Then Return False
        Return dbRead.Read()
    End Function

    Public Sub Reader_Close()
        dbRead.Close()
        dbComm.Dispose()
        SQL = ""
    End Sub

    Public Function Read(ByVal Champ As String) As Object
        ' DBNull comes back as an empty string.
        If IsDBNull(dbRead.Item(Champ)) Then
            Return ""
        Else
            Return dbRead.Item(Champ)
        End If
    End Function

    Public Function Read(ByVal Champ As Integer) As Object
        If IsDBNull(dbRead.Item(Champ)) Then
            Return ""
        Else
            Return dbRead.Item(Champ)
        End If
    End Function

    ''' <summary>
    ''' Each step has its own Try, so a failure closing the reader or command still lets the
    ''' connection close and be disposed.
    ''' </summary>
    Public Sub Dispose()
        Try
            If Not IsNothing(dbRead) Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
        Catch
        End Try
        Try
            If Not IsNothing(dbComm) Then
                dbComm.Dispose()
            End If
        Catch
        End Try
        If dbConn.State = ConnectionState.Open Then
            Try
                dbConn.Close()
            Catch
            End Try
        End If
        Try
            dbConn.Dispose()
        Catch
        End Try
        SQL = ""
    End Sub
End Class
