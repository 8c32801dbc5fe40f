''' <summary>
''' Lets the user view and edit company identity details stored as configuration values under SOC_
''' keys. On load, each text box is filled from GetConfigValeur using its key. On confirm,
''' CmdModifier_Click checks seven required fields and, only if none is empty, passes all fifteen
''' boxes to SetConfigValeur with the same keys, then closes with OK. Cancel closes with Cancel and
''' writes nothing, so a caller can use DialogResult to tell whether values were saved. Load and
''' save must use identical key strings, including the mixed-case SOC_TVAIntra and SOC_RCSVille.
''' </summary>
Public Class frmConf_SocInfo

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnuler.Click
        ' Setting DialogResult before Close lets a ShowDialog caller see the cancellation, and no
        ' configuration value is written on this path.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdModifier_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdModifier.Click

        '****Controle de saisie***'
        If txtSoc_RaisonSociale.Text = "" Then
            MsgBox("Vous devez saisir la raison sociale de votre société !", MsgBoxStyle.Information)
            txtSoc_RaisonSociale.Focus()
            Exit Sub
        End If

        If txtSoc_Adresse.Text = "" Then
            MsgBox("Vous devez saisir l'adresse de votre société !", MsgBoxStyle.Information)
            txtSoc_Adresse.Focus()
            Exit Sub
        End If

        If txtSoc_CP.Text = "" Then
            MsgBox("Vous devez saisir le code postal de votre société !", MsgBoxStyle.Information)
            txtSoc_CP.Focus()
            Exit Sub
        End If

        If txtSoc_Ville.Text = "" Then
            MsgBox("Vous devez saisir la ville de votre société !", MsgBoxStyle.Information)
            txtSoc_Ville.Focus()
            Exit Sub
        End If

        If txtSoc_APE.Text = "" Then
            MsgBox("Vous devez saisir le Code APE de votre société !", MsgBoxStyle.Information)
            txtSoc_APE.Focus()
            Exit Sub
        End If

        If txtSoc_TVAIntra.Text = "" Then
            MsgBox("Vous devez saisir le numéro de TVA intracommunautaire de votre société !", MsgBoxStyle.Information)
            txtSoc_TVAIntra.Focus()
            Exit Sub
        End If

        If txtSoc_Siret.Text = "" Then
            MsgBox("Vous devez saisir le numéro de SIRET de votre société !", MsgBoxStyle.Information)
            txtSoc_Siret.Focus()
            Exit Sub
        End If

        '************************************************************************************
        '*************Sauvegarde de la configuration dans la base de données**************
        Cursor = Cursors.WaitCursor

        ' Telephone, fax, mail, web, RCS, RCS town, legal form and capital are optional, and they
        ' are passed to SetConfigValeur even when empty.
        SetConfigValeur("SOC_RAISONSOCIALE", txtSoc_RaisonSociale.Text)
        SetConfigValeur("SOC_ADRESSE", txtSoc_Adresse.Text)

        SetConfigValeur("SOC_VILLE", txtSoc_Ville.Text)
        SetConfigValeur("SOC_CP", txtSoc_CP.Text)
        SetConfigValeur("SOC_TEL", txtSoc_Tel.Text)
        SetConfigValeur("SOC_FAX", txtSoc_Fax.Text)
        SetConfigValeur("SOC_MAIL", txtSoc_Mail.Text)
        SetConfigValeur("SOC_WEB", txtSoc_Web.Text)

        SetConfigValeur("SOC_APE", txtSoc_APE.Text)
        SetConfigValeur("SOC_TVAIntra", txtSoc_TVAIntra.Text)
        SetConfigValeur("SOC_SIRET", txtSoc_Siret.Text)
        SetConfigValeur("SOC_RCS", txtSoc_RCS.Text)
        SetConfigValeur("SOC_RCSVille", txtSoc_RCSVille.Text)
        SetConfigValeur("SOC_FORME", txtSoc_Forme.Text)
        SetConfigValeur("SOC_CAPITAL", txtSoc_Capital.Text)

        Cursor = Cursors.Default
        ' OK is set only after every value has been passed on, so a caller that sees OK can reread
        ' the configuration.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmConf_SocInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        ' Each key here must match its key in CmdModifier_Click exactly, or a saved value would
        ' not reappear the next time the form opens.
        txtSoc_RaisonSociale.Text = GetConfigValeur("SOC_RAISONSOCIALE")
        txtSoc_Adresse.Text = GetConfigValeur("SOC_ADRESSE")

        txtSoc_Ville.Text = GetConfigValeur("SOC_VILLE")
        txtSoc_CP.Text = GetConfigValeur("SOC_CP")
        txtSoc_Tel.Text = GetConfigValeur("SOC_TEL")
        txtSoc_Fax.Text = GetConfigValeur("SOC_FAX")
        txtSoc_Mail.Text = GetConfigValeur("SOC_MAIL")
        txtSoc_Web.Text = GetConfigValeur("SOC_WEB")

        txtSoc_APE.Text = GetConfigValeur("SOC_APE")
        txtSoc_TVAIntra.Text = GetConfigValeur("SOC_TVAIntra")
        txtSoc_Siret.Text = GetConfigValeur("SOC_SIRET")
        txtSoc_RCS.Text = GetConfigValeur("SOC_RCS")
        txtSoc_RCSVille.Text = GetConfigValeur("SOC_RCSVille")
        txtSoc_Forme.Text = GetConfigValeur("SOC_FORME")
        txtSoc_Capital.Text = GetConfigValeur("SOC_CAPITAL")

    End Sub

End Class
