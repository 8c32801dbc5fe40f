' Activates the software license online. The button handler checks the entered email, sends it
' with a machine identifier from ModLicence.GetPcId to a web service, reads the XML reply and
' passes the returned serial to ModLicence.ValiderSerial. On success the program ends; otherwise a
' message is shown and the form stays open. A link opens frmPartie04 for offline activation.
Imports System.Xml
Imports System.Web
Imports System.Net

Public Class frmPartie03

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.Close()
    End Sub

    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        Dim sResultat As String

        Dim oClientWeb As System.Net.WebClient
        Dim sUrl As String

        ' The empty check comes first so the user gets its own message before the format check by
        ' IsMail.
        If (txtMail.Text = "") Then
            MsgBox("Vous devez saisir l'email utilisé lors de votre commande !")
            Exit Sub
        End If

        If (Not IsMail(txtMail.Text)) Then
            MsgBox("Vous devez saisir un email valide !")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        oClientWeb = New WebClient()
        ' Both query values are URL-encoded so characters such as "+" or "@" in the email reach
        ' the server intact.
        sUrl = "https://www.editeur.example/download/Get_Licence.aspx" _
                    & "?client_mail=" & HttpUtility.UrlEncode(txtMail.Text) _
                    & "&identifiant=" & HttpUtility.UrlEncode(ModLicence.GetPcId(True))
        Try
            sResultat = oClientWeb.DownloadString(sUrl)

            If (sResultat <> "") Then
                Dim doc As New XmlDocument
                doc.LoadXml(sResultat)

                Dim elem As XmlElement
                ' The reply's element is the first child of the document's first node; "resultat",
                ' "serial" and "message" are then looked up beneath it.
                elem = doc.FirstChild.FirstChild

                ' A "resultat" of "0" means refusal: the server's own "message" text is shown and
                ' no serial is checked.
                If (elem.GetElementsByTagName("resultat").Item(0).InnerText = "0") Then
                    Me.Cursor = Cursors.Default
                    MsgBox(elem.GetElementsByTagName("message").Item(0).InnerText, MsgBoxStyle.Critical)
                    doc = Nothing
                    oClientWeb = Nothing
                    Exit Sub
                End If

                ' A valid serial ends the whole process with End, as the message to the user
                ' announces.
                If (ModLicence.ValiderSerial(elem.GetElementsByTagName("serial").Item(0).InnerText)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Merci de votre enregistrement, vous pouvez désormais utiliser le logiciel sans limitation de temps." & vbCrLf & "Afin de terminer l'installation de la licence, le logiciel va se fermer.")
                    End
                    Application.ExitThread()
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox("Licence erronée !")
                End If

                doc = Nothing
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Une erreur est survenue lors du téléchargement de la licence !")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message & " " & ex.Source)
            oClientWeb = Nothing
        End Try

        Me.Cursor = Cursors.Default
        oClientWeb = Nothing
    End Sub

    Private Sub cmdACTIVATION_Offline_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdACTIVATION_Offline.LinkClicked
        Dim frm As New frmPartie04
        ' This form is hidden while the modal dialog is open and shown again when it closes. A
        ' form shown with ShowDialog is not disposed on close, hence the explicit Dispose.
        Me.Visible = False
        frm.ShowDialog()
        Me.Visible = True
        frm.Dispose()
        frm = Nothing
    End Sub

End Class
