''' <summary>
''' Form that loads the alert flag and day count from configuration, lets the user edit them, and
''' writes both back on confirm, while cancel closes without saving.
''' </summary>
Public Class frmConf_Regl_Alerte
    Private Sub frmConf_Regl_Alerte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The stored string goes through CInt and then IntToBool, so it must be numeric.
        chkREGLEMENT_ALERTE.Checked = ModBool.IntToBool(CInt(ModDatabase.GetConfigValeur("REGLEMENT_ALERTE")))
        txtREGLEMENT_ALERTE_JOUR.Text = ModDatabase.GetConfigValeur("REGLEMENT_ALERTE_JOUR")
        ' Called directly because assigning Checked raises CheckedChanged only when the value
        ' actually changes, so an unchanged state would leave the text box's Enabled state out of
        ' sync.
        chkREGLEMENT_ALERTE_CheckedChanged(sender, e)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub CmdModifier_Click(sender As Object, e As EventArgs) Handles CmdModifier.Click
        Me.Cursor = Cursors.WaitCursor

        ModDatabase.SetConfigValeur("REGLEMENT_ALERTE", CStr(ModBool.BoolToInt(chkREGLEMENT_ALERTE.Checked)))
        ' The day text is saved as typed, even when the alert is off and the box is disabled.
        ModDatabase.SetConfigValeur("REGLEMENT_ALERTE_JOUR", txtREGLEMENT_ALERTE_JOUR.Text)

        Me.Cursor = Cursors.Default

        Me.DialogResult = DialogResult.OK

        Close()
    End Sub

    Private Sub chkREGLEMENT_ALERTE_CheckedChanged(sender As Object, e As EventArgs) Handles chkREGLEMENT_ALERTE.CheckedChanged
        txtREGLEMENT_ALERTE_JOUR.Enabled = chkREGLEMENT_ALERTE.Checked
    End Sub
End Class
