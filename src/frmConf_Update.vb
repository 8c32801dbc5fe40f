' Dialog for the update-at-startup setting: on load it shows the stored "MAJ_IS" flag in the
' checkbox and compares the installed version with the one the server reports. Saving writes the
' checkbox back as "1" or "0", cancelling closes without writing, and the update button starts an
' update straight away.
Imports System.Windows.Forms

Public Class frmConf_Update

#Region "Form Control"

    Private Sub frmConf_Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' AFFICHAGE
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()

        ' MISE A JOUR AU DEMARRAGE ?
        If GetConfigValeur("MAJ_IS") = "1" Then chkMAJ_Is.Checked = True

        ' VERSION ACTUELLEMENT INSTALLEE
        lblVersion_PC.Text = "Version installée : " & Application_Version

        ' VERSION DISPONIBLE SUR LE SERVEUR
        Dim Version_Disponible As sPrileTor_Version = Web_GetVersion()
        ' Nothing back from Web_GetVersion is shown as a connection error.
        If Not IsNothing(Version_Disponible) Then
            lblVersion_Web.Text = "Version disponible : " & Version_Disponible.Version_Number
        Else
            lblVersion_Web.Text = "Version disponible : ERREUR DE CONNECTION"
        End If

    End Sub

#End Region

    Private Sub cmdUpdate_Load(sender As Object, e As System.EventArgs) Handles cmdUpdate.Load

    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub CmdModifier_Click(sender As Object, e As System.EventArgs) Handles CmdModifier.Click
        ' Stored as "1" or "0", which matches the test made on load.
        SetConfigValeur("MAJ_IS", IIf(chkMAJ_Is.Checked, "1", "0"))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the checkbox state as shown, even when it has not been saved.
    ''' </summary>
    Private Sub cmdUpdate_Click(sender As Object, e As System.EventArgs) Handles cmdUpdate.Click
        'Lance manuellement la mise à jour
        Web_Update(True, chkMAJ_Is.Checked)
    End Sub
End Class
