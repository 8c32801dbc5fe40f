' Modal dialog that collects a fax number, a recipient name and the fax server machine name,
' returning OK only when all three pass validation and Cancel when abandoned.
Imports System.Windows.Forms

Public Class frmFAX_Destinataire

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdValider_Click(sender As Object, e As EventArgs) Handles cmdValider.Click

        ' Checks run in a fixed order, so only the first failing field is reported and focused,
        ' and the dialog stays open for correction.
        If txtNumero.Text = "" Then
            MsgBox("Vous devez saisir un numéro de fax !")
            txtNumero.Focus()

        ElseIf IsNombre(txtNumero.Text, True, False) = False Then
            MsgBox("Le numéro de fax doit comporter uniquement des chiffres !")
            txtNumero.Focus()

        ElseIf txtDestinataire.Text = "" Then
            MsgBox("Vous devez saisir le nom du destinataire !")
            txtDestinataire.Focus()

        ElseIf txtServeurFax.Text = "" Then
            MsgBox("Vous devez saisir le nom de la machine qui fait serveur de télécopie !")
            txtServeurFax.Focus()

        Else
            ' Setting DialogResult OK is what the caller of ShowDialog sees on success.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub cmdValider_Load(sender As Object, e As EventArgs) Handles cmdValider.Load

    End Sub
End Class
