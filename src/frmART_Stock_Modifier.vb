''' <summary>
''' Dialog that closes with Cancel, or with OK only once the entry name box holds text; the caller
''' reads DialogResult to learn which.
''' </summary>
Public Class frmART_Stock_Modifier

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Add and modify share this handler; a failed Verif leaves the form open with focus on the
    ''' empty box.
    ''' </summary>
    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Click, cmdModifier.Click
        If Verif() = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Function Verif() As Boolean
        If txtART_Stock_entree_Nom.Text = "" Then MsgBox("Vous devez saisir le numéro de livraison !") : txtART_Stock_entree_Nom.Focus() : Return False
        Return True
    End Function

End Class
