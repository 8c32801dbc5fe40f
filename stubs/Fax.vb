' Stands in for the Windows fax service (the fax device reached through a fax server), through
' which ModGeneral.Faxer sends a quote or an invoice. There is no fax device here: a fax is kept
' in the outbox folder (PRILETOR_OUTBOX when set, otherwise <ApplicationData>/PrileTor/Outbox) as
' a copy of the document and, beside it, a small text record of the server, the recipient's name
' and number, and the document.
Imports System.IO
Imports System.Text
Imports System.Globalization

Namespace FaxService

    Public Class FaxServer
        Private Serveur As String = ""

        Public Sub Connect(ServerName As String)
            Serveur = ServerName
        End Sub

        ''' <summary>Records the fax in the outbox folder and returns the record's path.</summary>
        Public Function Send(Document As String, RecipientName As String, FaxNumber As String) As String
            Dim Prefixe As String = Path.Combine(Outbox(), DateTime.Now.ToString("yyyyMMdd_HHmmss_fff", CultureInfo.InvariantCulture) & "_fax")
            Dim Copie As String = Prefixe & "_" & Path.GetFileName(Document)
            File.Copy(Document, Copie, True)
            Dim Fiche As String = Prefixe & ".txt"
            File.WriteAllText(Fiche, "Serveur=" & Serveur & vbCrLf &
                                     "Destinataire=" & RecipientName & vbCrLf &
                                     "Numero=" & FaxNumber & vbCrLf &
                                     "Document=" & Copie & vbCrLf, New UTF8Encoding(False))
            Return Fiche
        End Function

        Public Sub Disconnect()
            Serveur = ""
        End Sub

        Private Shared Function Outbox() As String
            Dim Dossier As String = Environment.GetEnvironmentVariable("PRILETOR_OUTBOX")
            If Dossier = "" Then Dossier = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "PrileTor", "Outbox")
            Directory.CreateDirectory(Dossier)
            Return Dossier
        End Function
    End Class

End Namespace
