''' <summary>
''' About dialog whose links open mail and web addresses through the shell, whose button closes it,
''' and whose load reorders a group box.
''' </summary>
Public Class frmAbout

#Region "Evènements"

	Private Sub cmdMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdMail.LinkClicked
		' A mailto URI makes the shell open the default mail client.
		Process.Start("mailto:contact@editeur.example")
	End Sub

	Private Sub cmdWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdWeb.LinkClicked
		Process.Start("http://www.editeur.example")
	End Sub

	Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
		Me.Close()
	End Sub

	Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving the group box to the back keeps overlapping controls visible and clickable.
        AllarexGroupBox1.SendToBack()
    End Sub

#End Region

End Class
