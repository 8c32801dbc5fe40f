Module ModIO

    ''' <summary>
    ''' Vérifie si le fichier est utilisé (verrouillé)
    ''' </summary>
    ''' <param name="Fichier">Fichier physique ou nom du fichier, si c'est un nom, le fichier doit exister</param>
    ''' <returns>True si le fichier est utilisé ou inaccessible</returns>
    Public Function Fichier_IsUsed(ByVal Fichier As String) As Boolean
        Dim bo As Boolean = False

        Try
            ' A missing file also returns True, since FileNotFoundException derives from
            ' IOException. Access-denied errors are not caught and are passed on to the caller.
            Dim FileStream As New System.IO.FileStream(Fichier, IO.FileMode.Open, IO.FileAccess.Read)
            FileStream.Close()
            FileStream.Dispose()
            FileStream = Nothing
        Catch ex As IO.IOException
            bo = True
        End Try

        Return bo
    End Function
 
End Module
