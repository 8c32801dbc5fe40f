''' <summary>
''' Lets the user pick a supplier, loads its REGLDet lines with REGL_ID 0 into the grid TabRegl, and
''' keeps lblTotal equal to the sum of the ticked amounts. cmdFRS.Tag holds the current supplier id:
''' "0" means none is chosen yet and "-1" means all suppliers. Row 0 of TabRegl is the header, so
''' every loop over lines starts at row 1. Print, Excel and PDF export the grid with the checkbox
''' column hidden. Validation closes the form with OK only when a single supplier, a label and at
''' least one ticked line are present.
''' </summary>
Public Class frmRegl_Frs_Modifier

    ''' <summary>
    ''' Column indexes into TabRegl. The three AllarexLoupe controls in the designer point at
    ''' columns 2, 3 and 4, so renumbering here must be matched there.
    ''' </summary>
    Friend Col_ReglDet_Id As Integer = 0
    ''' <summary>
    ''' Holds a Boolean per row; CalcTotal, the exports and validation only count rows where it is
    ''' True.
    ''' </summary>
    Friend Col_Checked As Integer = 1
    Friend Col_Libelle As Integer = 2
    Friend Col_Echeance As Integer = 3
    Friend Col_Montant As Integer = 4

    ''' <summary>
    ''' The id arrives as a string and goes through CInt, so it must be numeric; it is handed to
    ''' ChargeCombo as the entry to preselect.
    ''' </summary>
    Public Sub Init(Optional ByVal Banque_ID As String = "-1")


        Dim clsB As New clsBanque
        cldREGL_Date.Value = Now
        clsB.ChargeCombo(CmbREGL_Banque_ID, CInt(Banque_ID), False)
        clsB = Nothing


    End Sub
    ''' <summary>
    ''' The current Tag is passed so the chooser can start on the supplier already shown. If the
    ''' chooser is cancelled, the label, Tag and grid stay as they were.
    ''' </summary>
    Public Sub ChoisirFrs()


        Dim clsFRS As New clsFrs

        If clsFRS.SelectionnerFRS(True, CStr(cmdFRS.Tag)) = True Then
            If clsFRS.FrsEnCours.Frs_ID = "-1" Then
                cmdFRS.Text = "Tous"
            Else
                cmdFRS.Text = clsFRS.FrsEnCours.Frs_Nom & " (" & clsFRS.FrsEnCours.Frs_Num & ")"
            End If
            ' The Tag is set before ChargeTab runs because ChargeTab builds its filter from it.
            cmdFRS.Tag = clsFRS.FrsEnCours.Frs_ID
            ChargeTab()
        End If

        clsFRS = Nothing

    End Sub

    ''' <summary>
    ''' With no supplier chosen the method returns before clearing, so the grid keeps its old rows.
    ''' Otherwise it reduces the grid to the header row and appends one row per matching REGLDet
    ''' line.
    ''' </summary>
    Private Sub ChargeTab()

        Dim strdat As String = ""
        Dim clsDB As New ClsDatabase(strdat)
        Dim Enr As Integer
        Dim clsR As New clsRegl

        Dim DateEcheance As Date
        If cmdFRS.Tag = "0" Then Exit Sub
        TabRegl.Rows = 1

        clsDB.SQL = "SELECT REGLDet_ID, REGLDetLibelle, "
        clsDB.SQL &= "Echeance_Date, Montant FROM REGLDet "
        clsDB.SQL &= "WHERE Document_Type=" & 3 & " "
        clsDB.SQL &= "AND REGL_ID=0 "
        clsDB.SQL &= "AND Tiers_Type=" & 2 & " "
        ' The Tiers_Id filter is added only for a single supplier; "-1" lists every supplier.
        ' CLng(Val()) makes only a number reach the SQL text.
        If cmdFRS.Tag <> "-1" Then
            clsDB.SQL &= "AND Tiers_Id=" & CLng(Val(cmdFRS.Tag)) & " "
        End If
        clsDB.SQL &= "ORDER BY Echeance_Date ASC"
        clsDB.Reader()
        TabRegl.BeginInit()
        While clsDB.Reader_Next

            Enr = TabRegl.Rows

            TabRegl.Rows += 1
            TabRegl.Item(Enr, Col_Checked) = False
            TabRegl.Item(Enr, Col_ReglDet_Id) = clsDB.Read("REGLDet_ID")
            TabRegl.Item(Enr, Col_Libelle) = clsDB.Read("REGLDetLibelle")
            DateEcheance = clsDB.Read("Echeance_Date")
            ' Only the date parts are compared. Today shows "Aujourd'hui", past dates are shown in
            ' red and future dates in the default colour.
            If FaireDate(DateEcheance) = FaireDate(Now) Then
                TabRegl.Item(Enr, Col_Echeance) = "Aujourd'hui"
            ElseIf FaireDate(DateEcheance) < FaireDate(Now) Then
                TabRegl.Item(Enr, Col_Echeance) = "Le " & FormatDate(DateEcheance)
                TabRegl.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, Enr, Col_Echeance) = Color.Red
            ElseIf FaireDate(DateEcheance) > FaireDate(Now) Then
                TabRegl.Item(Enr, Col_Echeance) = "Le " & FormatDate(DateEcheance)
            End If
            ' The stored sign is flipped for display, so a stored -150 shows as 150.
            TabRegl.Item(Enr, Col_Montant) = clsDB.Read("Montant") * -1

        End While

        clsDB.Reader_Close()
        TabRegl.EndInit()
        TabRegl.Refresh()
        ' Loaded rows all start unchecked, so the total reads zero until lines are ticked.
        CalcTotal()
        clsR = Nothing
        clsDB.Dispose()
        clsDB = Nothing

    End Sub

    ''' <summary>
    ''' Reloads the bank list only when the bank screen returns True, passing the id of the current
    ''' selection so it stays selected.
    ''' </summary>
    Private Sub cmdBanque_Click(ByVal sender As Object) Handles cmdBanque.Click

        Dim clsB As New clsBanque
        If clsB.Afficher = True Then
            clsB.ChargeCombo(CmbREGL_Banque_ID, CType(CmbREGL_Banque_ID.SelectedItem, ClsItem).ID, False)
        End If
        clsB = Nothing


    End Sub

    Private Sub frmFRS_Fact_Regl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' After both calls AllarexGroupBox1 is rearmost. The grid, the loupes and the comment box
        ' sit on the form itself, over the group boxes, so they must stay in front.
        AllarexGroupBox3.SendToBack()
        AllarexGroupBox1.SendToBack()

    End Sub

    Private Sub cmdAjouter_Det_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter_Det.Load


    End Sub

    ''' <summary>
    ''' Adds a manual line. Its id "0" marks it as not coming from REGLDet. The line starts ticked,
    ''' and its amount stays empty until it is typed. "-1" (all suppliers) passes this check.
    ''' </summary>
    Private Sub cmdAjouter_Det_Click(ByVal sender As Object) Handles cmdAjouter_Det.Click

        If cmdFRS.Tag = "0" Then

            MsgBox("Vous devez sélectionner un fournisseur pour commencer !", vbOKOnly)
            Exit Sub

        End If

        TabRegl.Rows += 1

        TabRegl.Item(TabRegl.Rows - 1, Col_ReglDet_Id) = "0"
        TabRegl.Item(TabRegl.Rows - 1, Col_Checked) = True
        TabRegl.Item(TabRegl.Rows - 1, Col_Echeance) = "Le jour du règlement"
        ' Editing opens on the label so the user can type straight into the new line.
        TabRegl.StartEditing(TabRegl.Rows - 1, Col_Libelle)

    End Sub

    Private Sub TabRegl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabRegl.Click

    End Sub

    ''' <summary>
    ''' Labels are cut to their first 255 characters. Amount edits are reformatted and re-totalled,
    ''' and ticking or unticking also re-totals.
    ''' </summary>
    Private Sub TabRegl_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabRegl.AfterEdit

        Select Case e.Col
            Case Col_Libelle

                If Len(TabRegl.Item(e.Row, e.Col)) > 255 Then
                    TabRegl.Item(e.Row, e.Col) = Mid(TabRegl.Item(e.Row, e.Col), 1, 255)
                End If

            Case Col_Montant

                TabRegl.Item(e.Row, e.Col) = FormatNombre(TabRegl.Item(e.Row, e.Col), False, True)
                CalcTotal()

            Case Col_Checked

                CalcTotal()

        End Select

    End Sub

    ''' <summary>
    ''' Recomputes from the grid each time rather than keeping a running sum. For example, ticked
    ''' rows of 100 and 50.5 plus an unticked row of 20 give 150.5.
    ''' </summary>
    Friend Sub CalcTotal()

        Dim tot As Decimal = 0.00
        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1

            If TabRegl.Item(i, Col_Checked) = True Then
                tot += FaireNombre(TabRegl.Item(i, Col_Montant))
            End If

        Next i

        lblTotal.Text = FormatNombre(tot)

    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click

        ' Nothing is printed without a supplier or when only the header row exists.
        If cmdFRS.Tag = "0" Then Exit Sub
        If TabRegl.Rows < 2 Then Exit Sub

        Dim clsE As New clsFlexExport
        Dim Tot As Decimal = 0.00
        Dim i As Integer

        ' The printed total counts only ticked rows, even though every row of the grid is printed.
        For i = 1 To TabRegl.Rows - 1
            If TabRegl.Item(i, Col_Checked) = True Then
                Tot += FaireNombre(TabRegl.Item(i, Col_Montant))
            End If
        Next i

        ' The checkbox column is hidden only while printing and shown again afterwards.
        TabRegl.ColHidden(Col_Checked) = True

        clsE.Tableau = TabRegl
        clsE.Titre = "Encours fournisseur"
        clsE.SousTitre = "Fournisseur : " & cmdFRS.Text
        clsE.SousTitre &= vbNewLine & "Au " & FormatDate(Now)
        clsE.Col_Total(Col_Montant) = Tot
        clsE.Imprimer()

        TabRegl.ColHidden(Col_Checked) = False
        clsE = Nothing

    End Sub

    Private Sub cmdExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Load

    End Sub

    ''' <summary>
    ''' Same steps as printing, but the output goes to Excel; the checkbox column is again hidden
    ''' only for the export.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click

        If cmdFRS.Tag = "0" Then Exit Sub
        If TabRegl.Rows < 2 Then Exit Sub

        Dim clsE As New clsFlexExport
        Dim Tot As Decimal = 0.00
        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            If TabRegl.Item(i, Col_Checked) = True Then
                Tot += FaireNombre(TabRegl.Item(i, Col_Montant))
            End If
        Next i

        TabRegl.ColHidden(Col_Checked) = True

        clsE.Tableau = TabRegl
        clsE.Titre = "Encours fournisseur"
        clsE.SousTitre = "Fournisseur : " & cmdFRS.Text
        clsE.SousTitre &= vbNewLine & "Au " & FormatDate(Now)
        clsE.Col_Total(Col_Montant) = Tot
        clsE.Excel()

        TabRegl.ColHidden(Col_Checked) = False
        clsE = Nothing

    End Sub

    Private Sub cmdPdf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPdf.Load

    End Sub

    ''' <summary>
    ''' Same steps as printing, but the output goes to PDF.
    ''' </summary>
    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click

        If cmdFRS.Tag = "0" Then Exit Sub
        If TabRegl.Rows < 2 Then Exit Sub

        Dim clsE As New clsFlexExport
        Dim Tot As Decimal = 0.00
        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            If TabRegl.Item(i, Col_Checked) = True Then
                Tot += FaireNombre(TabRegl.Item(i, Col_Montant))
            End If
        Next i

        TabRegl.ColHidden(Col_Checked) = True

        clsE.Tableau = TabRegl
        clsE.Titre = "Encours fournisseur"
        clsE.SousTitre = "Fournisseur : " & cmdFRS.Text
        clsE.SousTitre &= vbNewLine & "Au " & FormatDate(Now)
        clsE.Col_Total(Col_Montant) = Tot
        clsE.Pdf()

        TabRegl.ColHidden(Col_Checked) = False
        clsE = Nothing

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        ' Cancel tells the caller to ignore the grid contents.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Serves both the modify and the add button. The checks run in order, and the first failure
    ''' shows its message and stops.
    ''' </summary>
    Private Sub CmdAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Click, CmdAjouter.Click
        Dim i As Integer
        Dim ExisteUne As Boolean = False

        ' A payment needs one supplier, so the "all suppliers" listing is refused here.
        If cmdFRS.Tag = "-1" Then

            MsgBox("Vous ne pouvez pas effectuer un règlement sur tous les fournisseurs !", vbOKOnly)
            Exit Sub

        End If

        If txtREGL_Libelle.Text = "" Then

            MsgBox("Vous devez saisir un libellé pour ce règlement !", vbOKOnly)
            txtREGL_Libelle.Focus()
            Exit Sub

        End If

        If TabRegl.Rows = 1 Then

            MsgBox("Vous devez au moins ajouter un règlement !", vbOKOnly)
            Exit Sub

        End If

        ' Stops at the first ticked row, because one is enough to pass.
        For i = 1 To TabRegl.Rows - 1

            If TabRegl.Item(i, Col_Checked) = True Then
                ExisteUne = True
                Exit For
            End If

        Next i


        If ExisteUne = False Then

            MsgBox("Vous devez cocher au moins un règlement !", vbOKOnly)
            Exit Sub

        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Unticks every line; the total then drops to zero.
    ''' </summary>
    Private Sub cmdSelectionner_Aucun_Click(ByVal sender As Object) Handles cmdSelectionner_Aucun.Click

        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            TabRegl.Item(i, Col_Checked) = False
        Next i

        CalcTotal()

    End Sub

    ''' <summary>
    ''' Ticks every line, including manual ones, and re-totals.
    ''' </summary>
    Private Sub cmdSelectionner_Tous_Click(ByVal sender As Object) Handles cmdSelectionner_Tous.Click

        Dim i As Integer

        For i = 1 To TabRegl.Rows - 1
            TabRegl.Item(i, Col_Checked) = True
        Next i

        CalcTotal()

    End Sub

    Private Sub cmdSelectionner_Aucun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner_Aucun.Load

    End Sub

    ''' <summary>
    ''' The supplier label doubles as the button that opens the supplier chooser.
    ''' </summary>
    Private Sub cmdFRS_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles cmdFRS.LinkClicked
        ChoisirFrs()
    End Sub
End Class
