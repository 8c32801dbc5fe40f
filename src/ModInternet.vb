Imports System.Net

Module ModInternet

    ''' <summary>
    ''' Télécharge un fichier Internet, retourne ce dernier en string
    ''' </summary>
    ''' <param name="URL">URL VAr String</param>
    ''' <returns>Chaîne vide si HS, sinon retourne le contenu de la page web</returns>
    Public Function Telecharger_Fichier(ByVal URL As String) As String
        Telecharger_Fichier = ""
        Dim oClient As New WebClient()
        Try
            ' Any failure returns "", which cannot be told apart from an empty page.
            Telecharger_Fichier = oClient.DownloadString(URL)
        Catch e As Exception
        End Try
        oClient = Nothing
    End Function


End Module
