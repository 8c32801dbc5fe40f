' Lets the user enter an unlock code and displays this machine's identifier, both handled by the
' imported licence module. The code is cleaned and passed to ValiderSerial: a valid one shows a
' confirmation and ends the application, an invalid one shows an error and leaves the form open.
Imports PrileTor.modLicence

Public Class frmPartie04

	Private Sub cmdMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		Process.Start("mailto:contact@editeur.example")
	End Sub

	Private Sub cmdWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		Process.Start("http://www.editeur.example")

	End Sub

	Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
		Me.Close()
	End Sub

	Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase. _
	Load
		AllarexGroupBox1.SendToBack()

        lblPCID.Text = GetPcId(False)

	End Sub

	Private Sub cmdLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		   Handles cmdLicence.Click
		If txtSerial.Text = "" Then
			MsgBox("Vous devez saisir votre code de débridage !")
			Exit Sub
		Else

            ' Strips carriage returns, line feeds and spaces, so a code pasted across lines is
            ' checked as one string and written back cleaned.
            txtSerial.Text = Replace(txtSerial.Text, vbCr, "")
            txtSerial.Text = Replace(txtSerial.Text, vbLf, "")
            txtSerial.Text = Replace(txtSerial.Text, Chr(32), "")

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            If ValiderSerial(txtSerial.Text) = True Then
                Me.Cursor = Windows.Forms.Cursors.Default
                ' Substring(1) drops each literal's first character, so the message starts at
                ' "Merci".
                MsgBox("éMerci de votre enregistrement, vous pouvez désormais utiliser le logiciel sans limitation de temps.".Substring(1) & vbNewLine &
                           "Afin de terminer l'installation de la licence, le logiciel va se fermer.")

                End
                Application.ExitThread()
            Else
                MsgBox("éLicence erronée !".Substring(1))
            End If
			' Restores the normal cursor after a rejected code.
			Me.Cursor = Windows.Forms.Cursors.Default

		End If
	End Sub

	Private Sub cmdLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		  Handles cmdLicence.Load

	End Sub
End Class
