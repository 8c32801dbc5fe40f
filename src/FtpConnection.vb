''' <summary>
''' Sends or fetches one file by FTP, using Source and Destination as set by the caller.
''' </summary>
Public Class FtpConnection
    Public Source As String
    Public Destination As String
    Public HostName As String
    Public Password As String
    Public Username As String
    Public Port As String = "21"

    Public Function UploadFile() As Boolean
        Try
            ' The progress dialog is shown and the timeout is 5000 ms. Any exception yields False
            ' without detail.
            My.Computer.Network.UploadFile(Source, "ftp://" & HostName & ":" & Port & "/" & Destination, Username, Password, True, 5000)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DownloadFile() As Boolean

        Try
            ' The file is downloaded to Destination, which is overwritten when it already exists.
            My.Computer.Network.DownloadFile("ftp://" & HostName & ":" & Port & "/" & Source, Destination, Username, Password, True, 5000, True)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function


End Class
