' Edits a subscription's label, model invoice and schedule of billing dates, shown in a C1FlexGrid
' whose row 0 is the header. Changing the day, interval, duration or start date calls
' CalcEcheancier, which removes every row whose ID cell is "0" and generates new ones, keeping
' rows with any other ID. The add, edit, delete and export buttons all work on that same grid.
' Tiers_Type, set by init, decides which invoice picker the link label opens, and the confirm
' button closes with OK only when a label, a model invoice and at least one schedule row are
' present.
Imports C1.Win.C1FlexGrid

Public Class frmAbo_Modifier
    ' Pour faire rapidement des modifications dans l'ordre des colonne
    Friend Col_AboDet_ID As Integer = 0
    Friend Col_Date As Integer = 1
    Friend Col_Etat As Integer = 2
    Friend Tiers_Type As clsAbo.eABO_Tiers_Type

    Private Sub frmAbo_Modifier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Afficher tous avec Groupe sendtoback
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()
        AllarexGroupBox3.SendToBack()
    End Sub

    Public Overloads Sub init(ByVal pTiers_Type As clsAbo.eABO_Tiers_Type)

        ' Setting the calendar can raise ValueChanged, which rebuilds the schedule too, so it may
        ' be built twice; the explicit call still fills the grid when the value is unchanged.
        cldPeriode_Apartir.Value = Now
        Call CalcEcheancier()

        ' CalcEcheancier does not read Tiers_Type, so the order here is harmless, but init must
        ' run before the invoice link is clicked or neither branch of the picker matches.
        Tiers_Type = pTiers_Type

    End Sub

    Friend Sub CalcEcheancier()

        Dim i As Integer


        ' On supprime toutes les échéances déjà présentes dans les grilles
        i = 1
        Do While (TabEcheancier.Rows > i)
            If TabEcheancier.Item(i, Col_AboDet_ID) = "0" Then
                TabEcheancier.RemoveItem(i)
            Else
                i = i + 1
            End If
        Loop


        Dim iRowCount As Integer
        ' CInt throws on non-numeric text. The LostFocus handler keeps the day between 1 and 28,
        ' so the date exists in every month.
        Dim dtmLaDate As DateTime = New DateTime(cldPeriode_Apartir.Value.Year, cldPeriode_Apartir.Value.Month, CInt(txtPeriode_Le.Text))
        ' Step back one interval because the loop adds the interval before writing each row, so the
        ' first date lands in the start month. Example: start March, day 15, interval 1 gives 15
        ' Feb here, then 15 March for the first row.
        dtmLaDate = DateAdd(DateInterval.Month, -CInt(txtPeriode_tousLes.Text), dtmLaDate)

        Dim isMois_Pendant As Integer = CInt(txtPeriode_Pendant.Text)
        Dim isTous_Les_Mois As Integer = CInt(txtPeriode_tousLes.Text)

        ' Pour chaque mois de la durée ...
        For i = 1 To isMois_Pendant Step isTous_Les_Mois

            ' New rows are appended after any kept rows with a non-zero ID, so the grid is not
            ' re-sorted by date.
            iRowCount = TabEcheancier.Rows
            TabEcheancier.Rows += 1

            TabEcheancier.Item(iRowCount, Col_AboDet_ID) = "0"

            ' la date de facturation
            dtmLaDate = DateAdd(DateInterval.Month, Int(txtPeriode_tousLes.Text), dtmLaDate)
            TabEcheancier.Item(iRowCount, Col_Date) = dtmLaDate

            ' L'état par déduction
            TabEcheancier.Item(iRowCount, Col_Etat) = "Non effectué"

        Next i

    End Sub

    Private Sub txtPeriode_Le_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPeriode_Le.LostFocus
        ' Skips the check and the rebuild while the form is hidden.
        If Me.Visible = False Then Exit Sub

        ' Values outside 1 to 28 fall back to day 15, which keeps the DateTime built in
        ' CalcEcheancier valid.
        Dim iTest As Integer = Convert.ToInt32(FaireNombre(txtPeriode_Le.Text))
        If iTest < 1 Or iTest > 28 Then
            txtPeriode_Le.Text = "15"
        End If

        Call CalcEcheancier()
    End Sub

    Private Sub txtPeriode_tousLes_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPeriode_tousLes.LostFocus
        If Me.Visible = False Then Exit Sub

        Dim iTest As Integer = Convert.ToInt32(FaireNombre(txtPeriode_tousLes.Text))
        ' Limits the interval to 1 to 12 months, so the loop step is never zero or negative.
        If iTest < 1 Or iTest > 12 Then
            txtPeriode_tousLes.Text = "1"
        End If

        Call CalcEcheancier()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub cmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click, CmdAjouter.Click
        ' Checks run in order and only the first failure is reported; the same handler also serves
        ' CmdAjouter.
        If txtAbo_Libelle.Text = "" Then
            MsgBox("Vous devez saisir un libellé pour l'abonnement !")
            txtAbo_Libelle.Focus()
        ElseIf cmdDOCUMENT_ID.Tag = "0" Then
            MsgBox("Vous devez sélectionner une facture qui servira de modèle pour l'abonnement !")
        ElseIf TabEcheancier.Rows < 2 Then
            MsgBox("Vous devez définir au moins une écheance !")
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub txtPeriode_Pendant_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPeriode_Pendant.LostFocus
        If Me.Visible = False Then Exit Sub

        Dim iTest As Integer = Convert.ToInt32(FaireNombre(txtPeriode_Pendant.Text))
        ' Duration is kept between 1 and 255 months, with 12 as the fallback.
        If iTest < 1 Or iTest > 255 Then
            txtPeriode_Pendant.Text = "12"
        End If

        Call CalcEcheancier()
    End Sub

    Private Sub cldPeriode_Apartir_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cldPeriode_Apartir.ValueChanged
        Call CalcEcheancier()
    End Sub

    Private Sub CmdAjouterEcheance_Load(sender As Object, e As EventArgs) Handles CmdAjouterEcheance.Load

    End Sub

    Private Sub CmdAjouterEcheance_Click(ByVal sender As Object) Handles CmdAjouterEcheance.Click

        TabEcheancier.Rows += 1

        ' A manually added row also gets ID "0", so the next CalcEcheancier run deletes it along
        ' with the generated rows.
        TabEcheancier.Item(TabEcheancier.Rows - 1, Col_AboDet_ID) = "0"
        TabEcheancier.Item(TabEcheancier.Rows - 1, Col_Date) = Now
        TabEcheancier.Item(TabEcheancier.Rows - 1, Col_Etat) = "Non effectué"

        TabEcheancier.Row = TabEcheancier.Rows - 1
        TabEcheancier.Col = Col_Date
        TabEcheancier.EditCell()

    End Sub

    Private Sub CmdEcheanceSupprimer_Load(sender As Object, e As EventArgs) Handles CmdEcheanceSupprimer.Load

    End Sub

    Private Sub CmdEcheanceSupprimer_Click(ByVal sender As Object) Handles CmdEcheanceSupprimer.Click

        ' Row below 1 means the header or no selection, so there is nothing to act on.
        If TabEcheancier.Row < 1 Then Exit Sub

        ' Only rows still marked "Non effectué" can be deleted, the same rule used by
        ' cmdModifierEcheance_Click.
        If TabEcheancier.Item(TabEcheancier.Row, Col_Etat) <> "Non effectué" Then
            MsgBox("Vous ne pouvez pas supprimer une échéance déja effectuée !", MsgBoxStyle.Critical)
        ElseIf MsgBox("Etes-vous sûr de vouloir supprimer cette échéance ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' Selects the whole row before removing it.
            TabEcheancier.Col = 0
            TabEcheancier.ColSel = TabEcheancier.Cols - 1

            Dim iRowNum As Integer = TabEcheancier.Row
            TabEcheancier.RemoveItem(iRowNum)
        End If

    End Sub

    Private Sub TabEcheancier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabEcheancier.Click

    End Sub

    Private Sub TabEcheancier_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabEcheancier.AfterEdit
        ' Invalid text typed into any edited cell is replaced by the current date, so the date
        ' column always holds a date.
        If iSDate(TabEcheancier.Item(e.Row, Col_Date)) = False Then TabEcheancier.Item(e.Row, Col_Date) = Now

    End Sub

    Private Sub cmdModifierEcheance_Load(sender As Object, e As EventArgs) Handles cmdModifierEcheance.Load

    End Sub

    Private Sub cmdModifierEcheance_Click(ByVal sender As Object) Handles cmdModifierEcheance.Click

        If TabEcheancier.Row < 1 Then Exit Sub

        ' Rows in any other state are blocked; for editable rows only the date cell is opened.
        If TabEcheancier.Item(TabEcheancier.Row, Col_Etat) <> "Non effectué" Then
            MsgBox("Vous ne pouvez pas modifier une échéance déja effectuée !", MsgBoxStyle.Critical)

        Else
            TabEcheancier.Col = Col_Date
            TabEcheancier.EditCell()
        End If

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click
        ' The print, Excel and PDF handlers set the same table, title and subtitle and differ only
        ' in the final export call.
        Dim Doc As clsFlexExport = New clsFlexExport

        Doc.Tableau = TabEcheancier
        Doc.Titre = "Liste des échéances"
        Doc.SousTitre = "Libellé : " & txtAbo_Libelle.Text
        Doc.SousTitre &= vbCrLf & "Facture modèle : " & cmdDOCUMENT_ID.Text
        Doc.Imprimer()
        Doc = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim Doc As clsFlexExport = New clsFlexExport

        Doc.Tableau = TabEcheancier
        Doc.Titre = "Liste des échéances"
        Doc.SousTitre = "Libellé : " & txtAbo_Libelle.Text
        Doc.SousTitre &= vbCrLf & "Facture modèle : " & cmdDOCUMENT_ID.Text
        Doc.Excel()
        Doc = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim Doc As clsFlexExport = New clsFlexExport
        Doc.Tableau = TabEcheancier
        Doc.Titre = "Liste des échéances"
        Doc.SousTitre = "Libellé : " & txtAbo_Libelle.Text
        Doc.SousTitre &= vbCrLf & "Facture modèle : " & cmdDOCUMENT_ID.Text
        Doc.Pdf()
        Doc = Nothing
    End Sub

    Private Sub cmdSelectionner_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>Sélectionner la facture modèle pour l'abonnement</summary>
    Private Sub cmdDOCUMENT_ID_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdDOCUMENT_ID.LinkClicked

        ' Client invoices and supplier invoices use different classes and fields; for any other
        ' tiers type the click does nothing. The label shows number plus name or label, and Tag
        ' takes the ID that the confirm check reads.
        If Tiers_Type = clsAbo.eABO_Tiers_Type.Client Then
            Dim Fact As clsFact = New clsFact
            If Fact.SelectionnerFacture("0") = True Then
                cmdDOCUMENT_ID.Text = Fact.FactureEnCours.Fact_Num & " - " & Fact.FactureEnCours.Client_Nom
                cmdDOCUMENT_ID.Tag = Fact.FactureEnCours.Fact_ID
            End If
            Fact = Nothing
        ElseIf Tiers_Type = clsAbo.eABO_Tiers_Type.Fournisseur Then
            Dim Fact As clsFRS_Fact = New clsFRS_Fact
            If Fact.SelectionnerFacture("0") = True Then
                cmdDOCUMENT_ID.Text = Fact.FRS_Fact.FRS_Fact_Num & " - " & Fact.FRS_Fact.FRS_Fact_Libelle
                cmdDOCUMENT_ID.Tag = Fact.FRS_Fact.FRS_Fact_ID
            End If
            Fact = Nothing
        End If

    End Sub
End Class
