''' <summary>
''' Fiche article, remplie et lue par clsArt.Ajouter et clsArt.Modifier. ART_ID is "0" when adding.
''' TabPrix holds the prices by quantity (column 0 minimum, 1 maximum, 2 unit price excl. VAT) and
''' is read only when OptPrixVariable is checked; TabCaract holds the characteristics (column 0
''' name, 1 value). Row 0 of both grids is the header.
''' </summary>
Public Class frmART_Modifier

    Public ART_ID As String = "0"

    Private Sub frmART_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPrix(0, 0) = "Qté min"
        TabPrix(0, 1) = "Qté max"
        TabPrix(0, 2) = "Prix HT"
        TabPrix.ColWidth(0) = 80
        TabPrix.ColWidth(1) = 80
        TabCaract(0, 0) = "Caractéristique"
        TabCaract(0, 1) = "Valeur"
        TabCaract.ColWidth(0) = 130

        ' En ajout, clsArt ne remplit ni les listes ni la référence.
        If ART_ID = "0" Then
            Dim U As New clsUnite
            U.ChargeCombo(cmbUnite_Libelle)
            U = Nothing
            Dim TVA As New clsTVA
            TVA.ChargeCombo(cmdART_TVA_ID)
            TVA = Nothing
            If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_ART") = "1" Then
                ' clsArt.Ajouter replaces #NUMAUTO# with the next number when it saves a read-only
                ' reference.
                txtART_Reference.Text = ModDatabase.GetConfigValeur("CONFIG_COMPO_PREFIXE_ART") & "#NUMAUTO#"
                txtART_Reference.ReadOnly = True
                txtART_Reference.TabStop = False
            End If
        End If

        OptPrix_CheckedChanged(sender, e)
        chkART_IsStock_CheckedChanged(sender, e)
    End Sub

    Private Sub OptPrix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptPrixUnique.CheckedChanged, OptPrixVariable.CheckedChanged
        txtART_Prix.Enabled = OptPrixUnique.Checked
        cmdMarge.Enabled = OptPrixUnique.Checked
        TabPrix.Enabled = OptPrixVariable.Checked
        cmdPrix_Ajouter.Enabled = OptPrixVariable.Checked
        cmdPrix_Modifier.Enabled = OptPrixVariable.Checked
        cmdPrix_Supprimer.Enabled = OptPrixVariable.Checked
    End Sub

    Private Sub chkART_IsStock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkART_IsStock.CheckedChanged
        txtART_Stock.Enabled = chkART_IsStock.Checked
        cmdStock_Entree_Ajouter.Enabled = chkART_IsStock.Checked
        chkART_IsStock_Alerte.Enabled = chkART_IsStock.Checked
        txtART_Stock_alerte.Enabled = chkART_IsStock.Checked
    End Sub

    Private Sub cmdART_FAM_Libelle_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles cmdART_FAM_Libelle.LinkClicked
        Dim Fam As New clsArt_Fam
        If Fam.Selectionner(CStr(cmdART_FAM_Libelle.Tag)) Then
            cmdART_FAM_Libelle.Tag = Fam.Art_Fam.ART_FAM_ID
            cmdART_FAM_Libelle.Text = Fam.GetNomFamille(Fam.Art_Fam.ART_FAM_ID)
        End If
        Fam = Nothing
    End Sub

    ''' <summary>
    ''' The stock entry is saved at once and has already moved ART_Stock, so the box follows it and
    ''' saving the article keeps the new stock.
    ''' </summary>
    Private Sub cmdStock_Entree_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStock_Entree_Ajouter.Click
        Dim A As New clsArt
        Dim R As clsArt.sART_Stock_Entree = A.ART_Stock_Entree_Ajouter(ART_ID)
        If R.DialogResult = Windows.Forms.DialogResult.OK Then
            txtART_Stock.Text = ModNombre.FormatNombre(ModNombre.FaireNombre(txtART_Stock.Text) + R.ART_STOCK_ENTREE_Qte_Difference)
        End If
        A = Nothing
    End Sub

    ''' <summary>
    ''' Calcul du prix de vente depuis le prix d'achat et la marge (clsArt.AfficherMarge); the price
    ''' chosen there becomes the single price.
    ''' </summary>
    Private Sub cmdMarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMarge.Click
        Dim A As New clsArt
        Dim PuHT As Decimal = A.AfficherMarge(ModNombre.FaireNombre(txtART_Prix.Text), CType(cmdART_TVA_ID.SelectedItem, ClsItem).ID, True)
        If PuHT <> -1 Then txtART_Prix.Text = ModNombre.FormatNombre(PuHT)
        A = Nothing
    End Sub

#Region "Prix par quantité"

    Private Sub cmdPrix_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrix_Ajouter.Click
        TabPrix.Rows += 1
        TabPrix(TabPrix.Rows - 1, 0) = ModNombre.FormatNombre(0)
        TabPrix(TabPrix.Rows - 1, 1) = ModNombre.FormatNombre(0)
        TabPrix(TabPrix.Rows - 1, 2) = ModNombre.FormatNombre(0)
        TabPrix.Row = TabPrix.Rows - 1
        TabPrix.Col = 0
        TabPrix.EditCell()
    End Sub

    Private Sub cmdPrix_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrix_Modifier.Click
        If TabPrix.Row < 1 Then Exit Sub
        TabPrix.EditCell()
    End Sub

    Private Sub cmdPrix_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrix_Supprimer.Click
        If TabPrix.Row < 1 Then Exit Sub
        TabPrix.RemoveItem(TabPrix.Row)
    End Sub

    Private Sub TabPrix_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabPrix.AfterEdit
        TabPrix(e.Row, e.Col) = ModNombre.FormatNombre(TabPrix(e.Row, e.Col), False, False)
    End Sub

#End Region

#Region "Caractéristiques"

    Private Sub cmdCaract_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaract_Ajouter.Click
        TabCaract.Rows += 1
        TabCaract(TabCaract.Rows - 1, 0) = ""
        TabCaract(TabCaract.Rows - 1, 1) = ""
        TabCaract.Row = TabCaract.Rows - 1
        TabCaract.Col = 0
        TabCaract.EditCell()
    End Sub

    Private Sub cmdCaract_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaract_Modifier.Click
        If TabCaract.Row < 1 Then Exit Sub
        TabCaract.EditCell()
    End Sub

    Private Sub cmdCaract_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaract_Supprimer.Click
        If TabCaract.Row < 1 Then Exit Sub
        TabCaract.RemoveItem(TabCaract.Row)
    End Sub

    Private Sub TabCaract_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabCaract.AfterEdit
        ' ART_CARACT and ART_VALEUR hold 50 characters.
        If Len(CStr(TabCaract(e.Row, e.Col))) > 50 Then TabCaract(e.Row, e.Col) = Mid(TabCaract(e.Row, e.Col), 1, 50)
    End Sub

#End Region

    ''' <summary>
    ''' Ajouter and Modifier share this handler; OK is set only once every check has passed, so
    ''' clsArt can read the lists' selected items and the grids as they are.
    ''' </summary>
    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAjouter.Click, cmdModifier.Click
        Dim i As Integer
        Dim j As Integer

        If txtART_Libelle.Text = "" Then
            MsgBox("Vous devez saisir le libellé de l'article !", MsgBoxStyle.Critical)
            txtART_Libelle.Focus()
            Exit Sub
        End If
        If cmbUnite_Libelle.SelectedItem Is Nothing Then
            MsgBox("Vous devez choisir une unité !", MsgBoxStyle.Critical)
            cmbUnite_Libelle.Focus()
            Exit Sub
        End If
        If cmdART_TVA_ID.SelectedItem Is Nothing Then
            MsgBox("Vous devez choisir un taux de TVA !", MsgBoxStyle.Critical)
            cmdART_TVA_ID.Focus()
            Exit Sub
        End If
        If Not txtART_Reference.ReadOnly And txtART_Reference.Text <> "" Then
            If IsDoublon("ART_Reference", "ART", txtART_Reference.Text, "AND ART_ID<>" & CLng(Val(ART_ID)).ToString()) Then
                MsgBox("Cette référence existe déjà ! Veuillez en choisir une autre.", MsgBoxStyle.Critical)
                txtART_Reference.Focus()
                Exit Sub
            End If
        End If

        If OptPrixVariable.Checked Then
            If TabPrix.Rows < 2 Then
                MsgBox("Vous devez saisir au moins une tranche de prix !", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Each range runs from its minimum to its maximum quantity, both included, and no
            ' quantity may fall in two ranges; for example 1 to 10 then 11 to 50.
            For i = 1 To TabPrix.Rows - 1
                If ModNombre.FaireNombre(TabPrix(i, 0)) > ModNombre.FaireNombre(TabPrix(i, 1)) Then
                    MsgBox("La quantité minimum d'une tranche ne peut pas dépasser sa quantité maximum !", MsgBoxStyle.Critical)
                    TabPrix.Row = i
                    Exit Sub
                End If
                For j = 1 To i - 1
                    If ModNombre.FaireNombre(TabPrix(i, 0)) <= ModNombre.FaireNombre(TabPrix(j, 1)) And ModNombre.FaireNombre(TabPrix(j, 0)) <= ModNombre.FaireNombre(TabPrix(i, 1)) Then
                        MsgBox("Les tranches de prix ne doivent pas se chevaucher !", MsgBoxStyle.Critical)
                        TabPrix.Row = i
                        Exit Sub
                    End If
                Next
            Next
        End If

        For i = 1 To TabCaract.Rows - 1
            If CStr(TabCaract(i, 0)) = "" Then
                MsgBox("Vous devez saisir le nom de chaque caractéristique !", MsgBoxStyle.Critical)
                TabCaract.Row = i
                Exit Sub
            End If
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
