' Stands in for the system mail client reached through Simple MAPI (clsMAPI_Mail.MAPI), with
' which clsDevis and clsFact open a new message holding the exported PDF. There is no mail client
' here: the message (recipients, subject, body and attachments as MIME parts) is written as an
' unsent .eml file into the outbox folder: PRILETOR_OUTBOX when set, otherwise
' <ApplicationData>/PrileTor/Outbox. A mail program opens such a file as a draft to send.
Imports System.IO
Imports System.Text
Imports System.Globalization

Namespace clsMAPI_Mail

    Public Class MAPI
        Private ReadOnly Destinataires As New List(Of String)
        Private ReadOnly PiecesJointes As New List(Of String)

        Public Sub AddAttachment(FileName As String)
            PiecesJointes.Add(FileName)
        End Sub

        Public Sub AddRecipientTo(Email As String)
            Destinataires.Add(Email)
        End Sub

        ''' <summary>Writes the message into the outbox folder; a message may have no recipient.</summary>
        Public Sub SendMailPopup(Subject As String, Body As String)
            Dim Maintenant As DateTime = DateTime.Now
            Dim Decalage As TimeSpan = TimeZoneInfo.Local.GetUtcOffset(Maintenant)
            Dim Separateur As String = "----=_PrileTor_" & Guid.NewGuid().ToString("N")
            Dim Eml As New StringBuilder()

            If Destinataires.Count > 0 Then Eml.Append("To: ").Append(String.Join(", ", Destinataires)).Append(vbCrLf)
            Eml.Append("Subject: ").Append(EnTete(Subject)).Append(vbCrLf)
            Eml.Append("Date: ").Append(Maintenant.ToString("ddd, dd MMM yyyy HH:mm:ss ", CultureInfo.InvariantCulture))
            Eml.Append(If(Decalage < TimeSpan.Zero, "-", "+")).Append(Decalage.ToString("hhmm", CultureInfo.InvariantCulture)).Append(vbCrLf)
            Eml.Append("MIME-Version: 1.0" & vbCrLf & "X-Unsent: 1" & vbCrLf)
            Eml.Append("Content-Type: multipart/mixed; boundary=""").Append(Separateur).Append("""" & vbCrLf & vbCrLf)

            Eml.Append("--").Append(Separateur).Append(vbCrLf)
            Eml.Append("Content-Type: text/plain; charset=utf-8" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
            Eml.Append(Base64(Encoding.UTF8.GetBytes(Body))).Append(vbCrLf)

            For Each Fichier As String In PiecesJointes
                Dim Nom As String = EnTete(Path.GetFileName(Fichier))
                Eml.Append("--").Append(Separateur).Append(vbCrLf)
                Eml.Append("Content-Type: application/octet-stream; name=""").Append(Nom).Append("""" & vbCrLf)
                Eml.Append("Content-Transfer-Encoding: base64" & vbCrLf)
                Eml.Append("Content-Disposition: attachment; filename=""").Append(Nom).Append("""" & vbCrLf & vbCrLf)
                Eml.Append(Base64(File.ReadAllBytes(Fichier))).Append(vbCrLf)
            Next
            Eml.Append("--").Append(Separateur).Append("--" & vbCrLf)

            Dim NomEml As String = Maintenant.ToString("yyyyMMdd_HHmmss_fff", CultureInfo.InvariantCulture) & "_" & Subject & ".eml"
            For Each Caractere As Char In Path.GetInvalidFileNameChars()
                NomEml = NomEml.Replace(Caractere, "_"c)
            Next
            File.WriteAllText(Path.Combine(Outbox(), NomEml), Eml.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>A header value in plain ASCII, encoded as an RFC 2047 word when it is not.</summary>
        Private Shared Function EnTete(Valeur As String) As String
            For Each Caractere As Char In Valeur
                If AscW(Caractere) > 126 OrElse AscW(Caractere) < 32 OrElse Caractere = """"c Then
                    Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(Valeur)) & "?="
                End If
            Next
            Return Valeur
        End Function

        Private Shared Function Base64(Octets As Byte()) As String
            Return Convert.ToBase64String(Octets, Base64FormattingOptions.InsertLineBreaks)
        End Function

        Private Shared Function Outbox() As String
            Dim Dossier As String = Environment.GetEnvironmentVariable("PRILETOR_OUTBOX")
            If Dossier = "" Then Dossier = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "PrileTor", "Outbox")
            Directory.CreateDirectory(Dossier)
            Return Dossier
        End Function
    End Class

End Namespace
