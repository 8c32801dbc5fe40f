''' <summary>
''' A settings dialog for e-commerce synchronisation and SMTP error notification. It loads each
''' option from the configuration store, lets the user edit it and writes it back. Load fills the
''' controls, then calls each checkbox handler directly so that dependent controls are enabled to
''' match. The SMTP server, user and password pass through clsCryptage_String: they are decrypted
''' when loaded and encrypted when saved. Verif guards both saving and the manual synchronisation,
''' which sends the on-screen values to clsFact without saving them.
''' </summary>
Public Class frmConf_Ecommerce

    Private Sub frmConf_Ecommerce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim Crypt As New clsCryptage_String

        ' Flags are stored as integer strings, so CInt followed by IntToBool turns a stored value
        ' into a checkbox state.
        chkCONF_ECOMMERCE.Checked = IntToBool(CInt(GetConfigValeur("CONF_ECOMMERCE")))
        ' Calling the handler directly keeps grpParametre in step even when Checked already held
        ' the loaded value and no CheckedChanged event was raised.
        chkCONF_ECOMMERCE_CheckedChanged(sender, e)

        txtCONF_ECOMMERCE_URL_XML.Text = GetConfigValeur("CONF_ECOMMERCE_URL_XML")

        chkCONF_ECOMMERCE_RETOUR.Checked = IntToBool(CInt(GetConfigValeur("CONF_ECOMMERCE_RETOUR")))
        chkCONF_ECOMMERCE_RETOUR_CheckedChanged(sender, e)

        txtCONF_ECOMMERCE_RETOUR_URL.Text = GetConfigValeur("CONF_ECOMMERCE_RETOUR_URL")

        chkCONF_ECOMMERCE_NOTIFICATION.Checked = IntToBool(CInt(GetConfigValeur("CONF_ECOMMERCE_NOTIFICATION")))
        chkCONF_ECOMMERCE_NOTIFICATION_CheckedChanged(sender, e)

        txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Text = GetConfigValeur("CONF_ECOMMERCE_NOTIFICATION_MAIL")

        chkCONF_SMTP_AUTH.Checked = IntToBool(CInt(GetConfigValeur("CONF_SMTP_AUTH")))
        chkCONF_SMTP_AUTH_CheckedChanged(sender, e)

        ' These three values are kept encrypted in the configuration and are decrypted here for
        ' display. CmdModifier_Click encrypts them again with the same class.
        txtCONF_SMTP_SERVEUR.Text = Crypt.DecryptData(GetConfigValeur("CONF_SMTP_SERVEUR"))
        txtCONF_SMTP_AUTH_USER.Text = Crypt.DecryptData(GetConfigValeur("CONF_SMTP_AUTH_USER"))
        txtCONF_SMTP_AUTH_PASSWORD.Text = Crypt.DecryptData(GetConfigValeur("CONF_SMTP_AUTH_PASSWORD"))

        Crypt = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult() = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the rules in order and stops at the first failure, showing its message. For example,
    ''' with e-commerce off, notification on and an empty mail field, it stops at the notification
    ''' email message.
    ''' </summary>
    Private Function Verif() As Boolean

        If chkCONF_ECOMMERCE.Checked = True Then

            If txtCONF_ECOMMERCE_URL_XML.Text = "" Then
                MsgBox("Vous devez saisir l'url du fichier XML !")
                Return False
            End If

            ' A return URL is required only when both the e-commerce box and the return box are
            ' ticked.
            If chkCONF_ECOMMERCE_RETOUR.Checked Then
                If txtCONF_ECOMMERCE_RETOUR_URL.Text = "" Then
                    MsgBox("Vous devez saisir l'url de validation !")
                    Return False
                End If
            End If

        End If

        ' The notification rules apply whether or not e-commerce is enabled.
        If chkCONF_ECOMMERCE_NOTIFICATION.Checked Then
            If IsMail(txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Text) = False Then
                MsgBox("Vous devez saisir l'email de notification d'erreur !")
                Return False
            End If

            If txtCONF_SMTP_SERVEUR.Text = "" Then
                MsgBox("Vous devez saisir le serveur SMTP pour la notification d'erreur !")
                Return False
            End If
        End If

        Return True

    End Function

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click

        ' Nothing is written unless every Verif rule passes.
        If Verif() = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim Crypt As New clsCryptage_String

        ' Every key is written, including those whose controls are disabled, so text left in a
        ' disabled field is still saved. Flags are stored through BoolToInt and CStr, the reverse
        ' of the conversion used on load.
        SetConfigValeur("CONF_ECOMMERCE", CStr(BoolToInt(chkCONF_ECOMMERCE.Checked)))

        SetConfigValeur("CONF_ECOMMERCE_URL_XML", txtCONF_ECOMMERCE_URL_XML.Text)

        SetConfigValeur("CONF_ECOMMERCE_RETOUR", CStr(BoolToInt(chkCONF_ECOMMERCE_RETOUR.Checked)))

        SetConfigValeur("CONF_ECOMMERCE_RETOUR_URL", txtCONF_ECOMMERCE_RETOUR_URL.Text)

        SetConfigValeur("CONF_ECOMMERCE_NOTIFICATION", CStr(BoolToInt(chkCONF_ECOMMERCE_NOTIFICATION.Checked)))

        SetConfigValeur("CONF_ECOMMERCE_NOTIFICATION_MAIL", txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Text)

        SetConfigValeur("CONF_SMTP_AUTH", CStr(BoolToInt(chkCONF_SMTP_AUTH.Checked)))
        SetConfigValeur("CONF_SMTP_SERVEUR", Crypt.EncryptData(txtCONF_SMTP_SERVEUR.Text))
        SetConfigValeur("CONF_SMTP_AUTH_USER", Crypt.EncryptData(txtCONF_SMTP_AUTH_USER.Text))
        SetConfigValeur("CONF_SMTP_AUTH_PASSWORD", Crypt.EncryptData(txtCONF_SMTP_AUTH_PASSWORD.Text))

        Crypt = Nothing

        Me.Cursor = Cursors.Default

        ' OK tells the caller that the settings were saved; cmdAnnuler_Click returns Cancel
        ' instead.
        Me.DialogResult() = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub chkCONF_ECOMMERCE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCONF_ECOMMERCE.CheckedChanged
        grpParametre.Enabled = chkCONF_ECOMMERCE.Checked
    End Sub

    Private Sub cmdAide_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdAide.LinkClicked
        Try
            ' Opens the help page through the shell. Any failure is shown in a message box instead
            ' of being passed on.
            System.Diagnostics.Process.Start("http://www.editeur-logiciel.example/logiciel_facturation/aide.aspx")
        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message)
        End Try
    End Sub

    Private Sub chkCONF_ECOMMERCE_RETOUR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCONF_ECOMMERCE_RETOUR.CheckedChanged
        txtCONF_ECOMMERCE_RETOUR_URL.Enabled = chkCONF_ECOMMERCE_RETOUR.Checked
    End Sub

    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        If Verif() = False Then Exit Sub

        Dim Cfact As New clsFact
        ' Synchronises immediately using the values currently on screen, even if they have not
        ' been saved.
        Cfact.Ecommerce_Synchroniser(txtCONF_ECOMMERCE_URL_XML.Text, chkCONF_ECOMMERCE_RETOUR.Checked, txtCONF_ECOMMERCE_RETOUR_URL.Text, False)
        Cfact = Nothing
    End Sub

    Private Sub chkCONF_SMTP_AUTH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCONF_SMTP_AUTH.CheckedChanged
        ' Both credential fields follow the authentication checkbox together.
        txtCONF_SMTP_AUTH_PASSWORD.Enabled = chkCONF_SMTP_AUTH.Checked
        txtCONF_SMTP_AUTH_USER.Enabled = chkCONF_SMTP_AUTH.Checked
    End Sub

    Private Sub chkCONF_ECOMMERCE_NOTIFICATION_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCONF_ECOMMERCE_NOTIFICATION.CheckedChanged
        txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Enabled = chkCONF_ECOMMERCE_NOTIFICATION.Checked
    End Sub

End Class
