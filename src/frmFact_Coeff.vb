''' <summary>
''' Dialog with two buttons that close the form, returning OK or Cancel through DialogResult so
''' whoever showed it can see the choice.
''' </summary>
Public Class frmFact_Coeff

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdModifier_Load(sender As Object, e As EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub CmdModifier_Click(sender As Object, e As EventArgs) Handles CmdModifier.Click
        ' DialogResult is set before Close so a ShowDialog caller reads OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
