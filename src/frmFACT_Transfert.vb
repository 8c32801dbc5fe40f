''' <summary>
''' A dialog that asks for an invoice number and date, and closes with OK or Cancel. Init must run
''' first: it sets today's date and pre-fills the number with the configured prefix. In automatic
''' mode it appends a token and locks the field. Validation checks only a manually typed number,
''' rejecting an empty formatted result or one already present in FACT.
''' </summary>
Public Class frmFACT_Transfert

    'Initialisation du formulaire
    Public Sub Init()

        'Date actuelle par defaut
        cldFACT_Date.Value = Now

        Dim sNumFacture As String

        'Recuperation du préfixe du numéro de facture
        sNumFacture = ModDatabase.GetConfigValeur("CONFIG_COMPO_PREFIXE_FACT")

        'MODE AUTOMATIQUE
        If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_FACT") = "1" Then
            ' In automatic mode the field shows the prefix followed by #NUMAUTO#, and the
            ' read-only flag set next is what later skips validation.
            sNumFacture = sNumFacture & "#NUMAUTO#"
            txtFACT_Num.ReadOnly = True
            txtFACT_Num.TabStop = False
            cldFACT_Date.Focus()
        End If

        txtFACT_Num.Text = sNumFacture

    End Sub

    Private Sub frmFACT_Transfert_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdValider_Load(sender As Object, e As EventArgs) Handles cmdValider.Load


    End Sub

    Private Sub cmdValider_Click(sender As Object, e As EventArgs) Handles cmdValider.Click

        Dim sFACT_NUM As String

        ' IIf evaluates both arms, so TextSQL is read even in automatic mode, where "0" is kept.
        sFACT_NUM = IIf(txtFACT_Num.ReadOnly, "0", txtFACT_Num.TextSQL)

        'Verification du champs Référence de la facture
        If txtFACT_Num.ReadOnly = False Then

            ' Rules apply to this formatted value, not the raw text, so an entry that formats to
            ' "" counts as missing.
            sFACT_NUM = FormatCompoLibelle(sFACT_NUM, CompoDocument.Facture, cldFACT_Date.Value)

            If sFACT_NUM = "" Then
                MsgBox("Vous devez saisir un numéro de facture !")
                Call txtFACT_Num.Focus()
                Exit Sub
            End If

            'Doublon uniquement sur la reference de la facture
            'car sinon plusieur factures peuvent etre a 0 !
            If ModDatabase.IsDoublon("FACT_NUM", "FACT", sFACT_NUM, "") Then
                MsgBox("Le numéro de facture " & sFACT_NUM & " existe déja !")
                Call txtFACT_Num.Focus()
                Exit Sub
            End If

        End If

        ' Reached directly in automatic mode, or after both checks pass for a manual number.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub
End Class
