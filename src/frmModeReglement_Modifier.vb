''' <summary>
''' Edits one payment method (mode de règlement) as a label plus a list of steps held in the
''' TabReglementDet grid. Row 0 of the grid is skipped everywhere, and each later row is one step
''' whose cells are found through the Col_ fields. ChargeLigne copies the selected row into the
''' editing controls below the grid. Each control's change handler writes its value back into the
''' current row and usually calls ChargeExemple, which rebuilds a worked example sentence.
''' CalcRestant shows how much of the 100 % the steps leave unassigned. Valider checks the labels,
''' that the label is not a duplicate and that nothing remains unassigned before the form closes
''' with OK.
''' </summary>
Public Class frmModeReglement_Modifier

    ''' <summary>
    ''' Column indexes into TabReglementDet for each step field; Valider reads the step label by the
    ''' literal index 0, so Col_mREGLEMENTDet_Libelle must stay 0. Flags are stored as the strings
    ''' "0" or "1", the shift type as "1" to "3", the payment method as its display text.
    ''' </summary>
    Friend Col_Part As Integer = 1
    Friend Col_mREGLEMENTDet_Libelle As Integer = 0
    Friend Col_Echeance_Jour As Integer = 2
    Friend Col_Echeance_DecalageType As Integer = 3
    Friend Col_Echeance_Decalage As Integer = 4
    Friend Col_Echeance_Automatique As Integer = 5
    Friend Col_ModeReglement As Integer = 6
    Friend Col_Echeance_Devis As Integer = 7
    Friend Col_Banque_ID As Integer = 8

    Private Sub txtPart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPart.LostFocus
        ' Clamps the share to 100; assigning the text fires txtPart_TextChanged, which stores the
        ' clamped value in the row and recomputes the remainder.
        If FaireNombre(txtPart.Text) > 100 Then
            txtPart.Text = 100
        End If
        ChargeExemple()
        Call CalcRestant()
    End Sub
    Private Sub OptEcheance_DecalageType03_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptEcheance_DecalageType03.CheckedChanged
        ' Row 0 and "no row" are excluded so the handler never writes into the grid's first row.
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Echeance_DecalageType) = "3"
        ' Reloads the saved day-of-month into the text box and enables it only while this option
        ' is checked; the handler runs on unchecking too, so the box is disabled again then.
        txtEcheance_Decalage.Text = TabReglementDet(TabReglementDet.Row, Col_Echeance_Decalage)
        txtEcheance_Decalage.Enabled = OptEcheance_DecalageType03.Checked
        ChargeExemple()
    End Sub
    ''' <summary>
    ''' Builds the sample sentence from the current control values, not from the grid. It uses a
    ''' fixed invoice of 1 000 dated 10 January 2000: the invoice date is moved forward by the day
    ''' count, then by the shift rule, and the amount is scaled by the share.
    ''' </summary>
    Friend Sub ChargeExemple()
        Dim Texte As String
        Dim Date1 As Date = New Date(2000, 1, 10)
        Dim Montant As Decimal = 1000
        lblExemple.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Texte = "Si votre facture du 10/01/2000 s'élève à 1 000,00 TTC, alors le "
        ' Worked example: with 30 days, 10 January 2000 becomes 9 February 2000; with no shift
        ' option beyond type 1, that is the date shown.
        Date1 = DateAdd(DateInterval.Day, FaireEntier(txtEcheance_Jour.Text), Date1)
        If OptEcheance_DecalageType02.Checked Then
            ' End-of-month rule: first day of the month, plus one month, minus one day. From 9
            ' February 2000 this gives 1 February, then 1 March, then 29 February 2000.
            Date1 = New Date(Date1.Year, Date1.Month, 1)
            Date1 = DateAdd(DateInterval.Month, 1, Date1)
            Date1 = DateAdd(DateInterval.Day, -1, Date1)
        Else
            If OptEcheance_DecalageType03.Checked Then
                Dim Jour As Integer = FaireEntier(txtEcheance_Decalage.Text)
                ' Only days 1 to 28 move the date. Any other value leaves the sample date
                ' unshifted. Since every month has at least 28 days, the New Date below cannot
                ' fail.
                If Jour > 0 And Jour <= 28 Then
                    ' Fixed-day rule: if the date is already past the chosen day, it rolls to next
                    ' month. For example, 9 February with day 5 becomes 9 March, then 5 March;
                    ' with day 20 it stays in February and becomes 20 February.
                    If Date1.Day > Jour Then
                        Date1 = DateAdd(DateInterval.Month, 1, Date1)
                    End If
                    Date1 = New Date(Date1.Year, Date1.Month, Jour)
                End If
            End If
        End If
        Texte = Texte & FormatDate(Date1) & " vous recevrez un règlement en "
        Texte = Texte & cmbModeReglement.Text & " de "
        ' The share is a percentage, so a 40 % step on the 1 000 sample gives 400.
        Montant = (Montant * FaireNombre(txtPart.Text)) / 100
        Texte = Texte & FormatNombre(Montant) & ". "
        If chkEcheance_Automatique.Checked Then
            Texte = Texte & "Ce règlement sera automatiquement ajouté dans le suivi des règlements."
        Else
            Texte = Texte & "Vous devrez saisir manuellement le règlement dans le suivi des règlements."
        End If
        lblExemple.Text = Texte
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub OptEcheance_DecalageType01_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptEcheance_DecalageType01.CheckedChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Echeance_DecalageType) = "1"
        ' Types 1 and 2 do not use a day value, so the row's shift cell is reset to the fixed
        ' "15".
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Decalage) = "15"
        ChargeExemple()
    End Sub
    Private Sub OptEcheance_DecalageType02_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptEcheance_DecalageType02.CheckedChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Echeance_DecalageType) = "2"
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Decalage) = "15"
        ChargeExemple()
    End Sub
    Private Sub txtEcheance_Decalage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEcheance_Decalage.TextChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        ' Stores the raw text, so any value typed here is kept in the row until the lost-focus
        ' check clamps it.
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Decalage) = txtEcheance_Decalage.Text
        ChargeExemple()
    End Sub
    Private Sub txtEcheance_Decalage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEcheance_Decalage.LostFocus
        ' Caps the day at 28, the upper bound ChargeExemple honours; the assignment fires
        ' TextChanged, which stores the capped value in the row.
        If FaireNombre(txtEcheance_Decalage.Text) > 28 Then
            txtEcheance_Decalage.Text = 28
        End If
        ChargeExemple()
    End Sub
    Private Sub chkEcheance_Automatique_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEcheance_Automatique.CheckedChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        If chkEcheance_Automatique.Checked Then
            TabReglementDet(TabReglementDet.Row, Col_Echeance_Automatique) = "1"
            ' The bank ID is only written once the form is shown, so checking the box while the
            ' form is still being filled does not overwrite the row's stored bank with the combo's
            ' current item.
            If Me.Visible Then TabReglementDet(TabReglementDet.Row, Col_Banque_ID) = CType(CmbBanque.SelectedItem, ClsItem).ID
            CmbBanque.Enabled = True
            cmdBanque.Enabled = True
        Else
            TabReglementDet(TabReglementDet.Row, Col_Echeance_Automatique) = "0"
            ' Unchecking stores bank ID "0" and disables the bank choice, since only automatic
            ' steps carry a bank.
            If Me.Visible Then TabReglementDet(TabReglementDet.Row, Col_Banque_ID) = "0"
            CmbBanque.Enabled = False
            cmdBanque.Enabled = False
        End If
        ChargeExemple()
    End Sub
    Private Sub frmModeReglement_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox4.SendToBack()
        ' An empty ID label means a new payment method; Groupe01 and Groupe02 are brought to the
        ' front while no step exists and are sent back when the first step is added.
        If lblID.Text = "" Then
            cmbModeReglement.SelectedIndex = 0
            Groupe01.BringToFront()
            Groupe02.BringToFront()
        End If
        Call CalcRestant()
    End Sub
    Private Sub cmbModeReglement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModeReglement.SelectedIndexChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_ModeReglement) = cmbModeReglement.Text
        ChargeExemple()
    End Sub
    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click
        Valider()
    End Sub
    Private Sub CmdAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Load

    End Sub
    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Click
        Valider()
    End Sub
    Private Sub TabReglementDet_BeforeSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles TabReglementDet.BeforeSelChange

    End Sub
    Private Sub cmdEnteteAjouter_Click(ByVal sender As Object) Handles cmdEnteteAjouter.Click
        ' Appends a step row and selects it so every change handler below now targets the new row.
        TabReglementDet.Rows += 1
        TabReglementDet.Row = TabReglementDet.Rows - 1
        TabReglementDet.Col = 0
        txtmREGLEMENTDet_Libelle.Focus()
        txtPart.Enabled = True
        txtmREGLEMENTDet_Libelle.Enabled = True
        txtEcheance_Jour.Enabled = True
        OptEcheance_DecalageType01.Enabled = True
        OptEcheance_DecalageType02.Enabled = True
        OptEcheance_DecalageType03.Enabled = True
        chkEcheance_Automatique.Enabled = True
        txtEcheance_Decalage.Enabled = False
        cmbModeReglement.Enabled = True
        chkEcheance_Devis.Enabled = True
        ' Each default is set both on the control and directly in the grid. If a control already
        ' holds the same value, its change event does not fire, and the cell would otherwise stay
        ' empty.
        txtPart.Text = FormatNombre("100", False, True)
        TabReglementDet(TabReglementDet.Row, Col_Part) = 100
        txtmREGLEMENTDet_Libelle.Text = ""
        TabReglementDet(TabReglementDet.Row, Col_mREGLEMENTDet_Libelle) = ""
        txtEcheance_Jour.Text = "0"
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Jour) = "0"
        OptEcheance_DecalageType01.Checked = True
        TabReglementDet(TabReglementDet.Row, Col_Echeance_DecalageType) = "1"
        chkEcheance_Automatique.Checked = False
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Automatique) = "0"
        txtEcheance_Decalage.Text = "15"
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Decalage) = "15"
        cmbModeReglement.SelectedIndex = 0
        TabReglementDet(TabReglementDet.Row, Col_ModeReglement) = cmbModeReglement.Text
        chkEcheance_Devis.Checked = False
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Devis) = "0"
        TabReglementDet(TabReglementDet.Row, Col_Banque_ID) = "0"
        Groupe01.SendToBack()
        Groupe02.SendToBack()
        CalcRestant()
        ChargeExemple()
    End Sub
    Private Sub cmdEnteteSupprimer_Click(ByVal sender As Object) Handles cmdEnteteSupprimer.Click
        If TabReglementDet.Row < 1 Then Exit Sub
        ' Asks for confirmation; answering No leaves the grid untouched.
        If MsgBox("Etes-vous sûr de vouloir supprimer cette étape du règlement ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        TabReglementDet.Col = 0
        ' Selects the whole row across every column before removing it.
        TabReglementDet.ColSel = TabReglementDet.Cols - 1
        Dim Ligne As Integer = TabReglementDet.Row
        TabReglementDet.RemoveItem(Ligne)
        CalcRestant()
        ' After removal the grid's current row has moved, so the controls are reloaded from
        ' whatever row is now selected; ChargeLigne does nothing if that is row 0.
        ChargeLigne()
        ' A single remaining row means there are no steps left, so the two groups are brought back
        ' to the front as on a new method.
        If TabReglementDet.Rows = 1 Then
            Groupe01.BringToFront()
            Groupe02.BringToFront()
        End If
    End Sub
    Private Sub txtPart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPart.TextChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Part) = FaireNombre(txtPart.Text)
        ChargeExemple()
        Call CalcRestant()
    End Sub
    Friend Sub CalcRestant()
        Dim Counter As Integer
        ' Subtracts every step's share from 100; for example, shares 30 and 50 leave 20 %, and
        ' shares 60 and 50 leave -10 %, shown in red because the formatted text starts with a
        ' minus sign.
        Dim Restant As Decimal = 100
        For Counter = 1 To TabReglementDet.Rows - 1
            Restant = Restant - FaireNombre(TabReglementDet(Counter, Col_Part))
        Next
        lblPart.Text = FormatNombre(Restant) & " %"
        If lblPart.Text.StartsWith("-") Then
            lblPart.ForeColor = Color.Red
        Else
            lblPart.ForeColor = Color.Black
        End If
    End Sub
    Private Sub txtEcheance_Jour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEcheance_Jour.TextChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Echeance_Jour) = FaireEntier(txtEcheance_Jour.Text)
        ChargeExemple()
    End Sub
    Private Sub TabReglementDet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabReglementDet.Click
        ChargeLigne()
    End Sub
    Private Sub txtmREGLEMENTDet_Libelle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmREGLEMENTDet_Libelle.TextChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_mREGLEMENTDet_Libelle) = txtmREGLEMENTDet_Libelle.Text
    End Sub
    ''' <summary>
    ''' Copies the selected row into the controls. Each assignment fires that control's change
    ''' handler, which writes the same value back into the row and refreshes the example.
    ''' </summary>
    Friend Sub ChargeLigne()
        Dim Ligne As Integer = TabReglementDet.Row
        If Ligne < 1 Then Exit Sub
        txtPart.Text = FormatNombre(TabReglementDet(Ligne, Col_Part), False, True)
        txtmREGLEMENTDet_Libelle.Text = TabReglementDet(Ligne, Col_mREGLEMENTDet_Libelle)
        txtEcheance_Jour.Text = TabReglementDet(Ligne, Col_Echeance_Jour)
        ' Loading a type 1 or 2 step also resets its stored shift to "15", the same value the
        ' option handlers write.
        If TabReglementDet(Ligne, Col_Echeance_DecalageType) = "1" Then
            OptEcheance_DecalageType01.Checked = True
            TabReglementDet(Ligne, Col_Echeance_Decalage) = "15"
        End If
        If TabReglementDet(Ligne, Col_Echeance_DecalageType) = "2" Then
            OptEcheance_DecalageType02.Checked = True
            TabReglementDet(Ligne, Col_Echeance_Decalage) = "15"
        End If
        If TabReglementDet(Ligne, Col_Echeance_DecalageType) = "3" Then
            ' Checking an option fires the radio buttons' change handlers, which can rewrite the
            ' row's type and shift cells. The saved day is therefore read first and put back into
            ' the text box afterwards, whose TextChanged stores it in the row again.
            Dim Decalage As String = TabReglementDet(Ligne, Col_Echeance_Decalage)
            OptEcheance_DecalageType03.Checked = True
            txtEcheance_Decalage.Text = Decalage
        End If
        If TabReglementDet(Ligne, Col_Echeance_Automatique) = "1" Then
            chkEcheance_Automatique.Checked = True
            ' Selects the combo item whose ID matches the stored bank; if none matches, the combo
            ' keeps its current item.
            For Counter As Integer = 0 To CmbBanque.Items.Count - 1
                If CType(Me.CmbBanque.Items(Counter), ClsItem).ID = TabReglementDet(Ligne, Col_Banque_ID) Then
                    CmbBanque.SelectedItem = CmbBanque.Items(Counter)
                    Exit For
                End If
            Next
        Else
            chkEcheance_Automatique.Checked = False
        End If
        If TabReglementDet(Ligne, Col_Echeance_Devis) = "1" Then
            chkEcheance_Devis.Checked = True
        Else
            chkEcheance_Devis.Checked = False
        End If
        ' The method is restored by its text, matching what cmbModeReglement_SelectedIndexChanged
        ' stores.
        cmbModeReglement.Text = TabReglementDet(Ligne, Col_ModeReglement)
        txtEcheance_Decalage.Enabled = OptEcheance_DecalageType03.Checked
        ChargeExemple()
    End Sub
    Private Sub Valider()
        Dim Row As Integer
        Dim Clause As String = ""
        If txtLibelle.Text = "" Then
            MsgBox("Vous devez saisir le libellé de ce mode de règlement !", MsgBoxStyle.Information)
            txtLibelle.Focus()
            Exit Sub
        End If
        ' Every step, starting after row 0, needs a label in column 0; the first empty one stops
        ' validation.
        For Row = 1 To TabReglementDet.Rows - 1
            If TabReglementDet(Row, 0) = "" Then
                MsgBox("Vous devez saisir un libellé pour chaque étape du mode de règlement !", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' When editing an existing method, its own record is excluded from the duplicate search so
        ' keeping the same label is allowed; the search is also limited to records with
        ' mREGLEMENT_Actif=0.
        If lblID.Text <> "" Then Clause &= " AND mREGLEMENT_ID<>" & CLng(Val(lblID.Text))
        Clause &= " AND mREGLEMENT_Actif=0"
        If IsDoublon("mREGLEMENT_Libelle", "mREGLEMENT", txtLibelle.TextSQL, Clause) Then
            MsgBox("Le libellé de ce mode de règlement existe déja !", MsgBoxStyle.Information)
            txtLibelle.Focus()
            Exit Sub
        End If
        ' Compares the remainder label's text with a formatted zero, so validation relies on
        ' CalcRestant having updated lblPart after the last change to a share.
        If lblPart.Text <> FormatNombre("0", False, True) & " %" Then
            MsgBox("La somme des parts des étapes doit-être égale à 100 % (soit 0 % de parts restant) !", MsgBoxStyle.Information)
            txtLibelle.Focus()
            Exit Sub
        End If
        ' Setting DialogResult to OK closes the dialog; on any failed check the form stays open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Load

    End Sub
    Private Sub chkEcheance_Devis_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEcheance_Devis.CheckedChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        If chkEcheance_Devis.Checked Then
            ' The quote flag is stored as "1" or "0" and does not affect the example sentence.
            TabReglementDet(TabReglementDet.Row, Col_Echeance_Devis) = "1"
        Else
            TabReglementDet(TabReglementDet.Row, Col_Echeance_Devis) = "0"
        End If
    End Sub
    Private Sub cmdEnteteAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnteteAjouter.Load

    End Sub
    Private Sub cmdBanque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBanque.Load

    End Sub
    Private Sub cmdBanque_Click(ByVal sender As Object) Handles cmdBanque.Click
        Dim Banque As New clsBanque
        ' Opens the bank management screen; when it returns True, the combo is reloaded and keeps
        ' the previously selected bank ID.
        If Banque.Afficher = True Then
            Dim V As String = (CType(Me.CmbBanque.SelectedItem, ClsItem).ID)
            Banque.ChargeCombo(Me.CmbBanque, CInt(V), False)
        End If
        Banque = Nothing
    End Sub
    Private Sub CmbBanque_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBanque.SelectedIndexChanged
        If TabReglementDet.Row < 1 Then Exit Sub
        ' Changes made while the form is hidden are ignored, so filling the combo before display
        ' does not alter the row's bank.
        If Not Me.Visible Then Exit Sub
        TabReglementDet(TabReglementDet.Row, Col_Banque_ID) = CType(CmbBanque.SelectedItem, ClsItem).ID
    End Sub
    Private Sub cmdEnteteSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnteteSupprimer.Load

    End Sub

End Class
