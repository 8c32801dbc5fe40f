' Manages the invoice body grid TabCorp and the footer totals computed from it. Each grid row has
' a matching entry in Lignes, and each grid column has a matching entry in TabCorp_Structure,
' which gives the column's type. Editing goes through TABCorp_CanEdit, which also saves the cell's
' old value, and TabCorp_StartEditing, which hides the label buttons on the target cell and sets
' TabCorp_Editing. TabCorp_Bouton_Raffraichir lays those labels over their cells on every paint.
' Pied_Calculer groups line amounts by VAT rate, applies the TabHT and TabTTC adjustment rows and
' fills the footer. TVA_Forcer rewrites the rates and then calls it.
Imports Microsoft.Office.Interop
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1Chart
Imports ICSharpCode.SharpZipLib.Zip
Imports VB = Microsoft.VisualBasic

Partial Public Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form


#Region "DECLARATION DES VARIABLES GLOBALES"
    '================================================
    '===    DECLARATION DES VARIABLES GLOBALES    ===
    '================================================
    '
    '
    '===> tableau d'ajustement


#Region "PIED"

    '

#End Region


    '===> Indiquer si la colonne TVA est affichée
    '===> Indique si créer un document calculé sur le HT (sinon calculé sur le TTC)
    'utiliser l'arrondi par défaut du nombre

#End Region

#Region "CONTROLES"

#End Region

#Region "TAB CORP"

    Private Sub TabCorp_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
        ' Cancels the grid's own edit whenever TABCorp_CanEdit refuses the cell.
        If Not TABCorp_CanEdit(e.Col, e.Row) Then e.Cancel = True : Exit Sub
    End Sub

    ''' <summary>
    ''' Row 0 and column 0 are headers and are always refused. Hidden and line-number columns are
    ''' never editable. On subtotal rows, only the name, number and custom columns can be edited.
    ''' </summary>
    Private Function TABCorp_CanEdit(ByVal Col As Integer, ByVal Row As Integer) As Boolean

        '========================================================
        '===    TEST SI ON PEUT EDITER CETTE CELLULE ?!       ===
        '========================================================
        If Row < 1 Or Col < 1 Then Return False

        ' Must run before any Lignes(Row) access below, because the grid can exist before the
        ' lines are loaded.
        If IsNothing(Lignes) Then Return False

        ' TabCorp_Structure is indexed by grid column number, starting at 1, so it must have one
        ' entry per visible grid column.
        If CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.Hidden Then Return False
        If CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.NumLigne Then Return False
        ' The nested If returns False only when both tests hold: the article number is locked on
        ' article lines only.
        If CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then If Lignes(Row).Type = eFact_TypeLigne.Article Then Return False
        ' The name column is locked only on image lines.
        If CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then If Lignes(Row).Type = eFact_TypeLigne.Image Then Return False

        ' Subtotal rows hold computed amounts, which Pied_Calculer overwrites, so only the
        ' descriptive columns stay editable.
        If Lignes(Row).SousTotal Then
            If Not (CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom _
            Or CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num _
            Or CType(TabCorp_Structure.Item(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ColPerso) _
            Then Return False
        End If

        '===> je sauvegarde l'ancienne valeur
        TabCorp_BeforeEditValue = TabCorp(Row, Col)


        ' The old value is saved only when editing is allowed, so a refused cell leaves
        ' TabCorp_BeforeEditValue unchanged.
        Return True

    End Function


    ''' <summary>
    ''' Repositions the label buttons on every repaint, so scrolling or resizing keeps them aligned
    ''' with their cells.
    ''' </summary>
    Private Sub TabCorp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        TabCorp_Bouton_Raffraichir()


    End Sub

    ''' <summary>
    ''' Each button is a Label in TabCorp.Controls whose Tag is an sTabCorp_Bouton giving its cell,
    ''' alignment and offset. A label whose cell no longer exists is disposed, and one whose cell is
    ''' off-screen, too small or too narrow is hidden.
    ''' </summary>
    Private Sub TabCorp_Bouton_Raffraichir()

        ' These instances serve only as type samples for the GetType tests and are replaced inside
        ' the loop.
        Dim lblTemp As New Label
        Dim Bouton As New sTabCorp_Bouton
        Dim Rect As New Rectangle
        Dim myLeft As Integer
        '
        For i As Integer = TabCorp.Controls.Count - 1 To 0 Step -1

            ' Walks the controls from last to first because disposing a label removes it from the
            ' collection, and iterating backwards keeps the remaining indexes valid.
            If IsNothing(TabCorp.Controls(i)) Then Continue For
            If TabCorp.Controls(i).GetType Is lblTemp.GetType Then
                lblTemp = CType(TabCorp.Controls(i), Label)
                '
                If lblTemp.Tag.GetType Is Bouton.GetType Then
                    Bouton = CType(lblTemp.Tag, sTabCorp_Bouton)
                    If Bouton.Col > TabCorp.Cols - 1 Or Bouton.Row > TabCorp.Rows - 1 Then
                        ' The row or column behind this button has been removed from the grid, so
                        ' its label is discarded.
                        lblTemp.Dispose() : Continue For
                    End If
                    ' A zero-size rectangle or one outside the visible client area means the cell
                    ' is hidden or scrolled away.
                    Rect = TabCorp.GetCellRect(Bouton.Row, Bouton.Col)
                    '
                    If Rect.Width <= 0 Or Rect.Height <= 0 Or Not Rect.IntersectsWith(TabCorp.ClientRectangle) Then
                        lblTemp.Visible = False : Continue For
                    End If
                    '
                    '
                    lblTemp.Top = TabCorp.Cell(CellPropertySettings.flexcpTop, Bouton.Row, Bouton.Col) + 1
                    '
                    If Bouton.Alignement = eAlignement.Droite Then
                        ' Right-aligned buttons sit 17 pixels in from the cell's right edge,
                        ' shifted further left by Position. For example, with left 100 and width
                        ' 80, Position 0 gives 163 and Position 20 gives 143, so several buttons
                        ' can line up in one cell.
                        myLeft = TabCorp.Cell(CellPropertySettings.flexcpLeft, Bouton.Row, Bouton.Col) + TabCorp.Cell(CellPropertySettings.flexcpWidth, Bouton.Row, Bouton.Col) - 17 - Bouton.Position
                        lblTemp.Left = myLeft
                    Else
                        ' Left-aligned buttons ignore Position and start at the cell's left edge.
                        myLeft = TabCorp.Cell(CellPropertySettings.flexcpLeft, Bouton.Row, Bouton.Col)
                        lblTemp.Left = myLeft
                    End If
                    '
                    If lblTemp.Height > TabCorp.Cell(CellPropertySettings.flexcpHeight, Bouton.Row, Bouton.Col) Then lblTemp.Visible = False : Continue For
                    ' A cell narrower than the button's offset pushes the label left of the cell.
                    ' For example, width 10 and Position 0 give left minus 7, so the label is
                    ' hidden.
                    If lblTemp.Left < TabCorp.Cell(CellPropertySettings.flexcpLeft, Bouton.Row, Bouton.Col) Then lblTemp.Visible = False : Continue For

                    '
                    If TabCorp_Editing Then Continue For
                    ' While editing, the loop still repositions labels but leaves their visibility
                    ' alone. Labels hidden by TabCorp_StartEditing therefore stay hidden.
                    lblTemp.Visible = True
                    '
                End If
                '
            End If
            '
            '
        Next
        '
        '
    End Sub
    '
    Private Sub TabCorp_KeyUpEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs)

        ' Ctrl+Enter or Shift+Enter adds a line inside a text cell and grows the row to fit. A
        ' plain Enter moves the editor down to the same column, except on the last row.
        If (e.Control Or e.Shift) And e.KeyCode = Keys.Enter Then

            If TabCorp_Structure.Item(e.Col).Type = eTabCorp_TypeColonne.ColPerso _
            Or TabCorp_Structure.Item(e.Col).Type = eTabCorp_TypeColonne.ART_Nom Then
                '
                Dim g As Graphics = TabCorp.CreateGraphics
                Dim NewLineFormat As StringFormat = New StringFormat
                Dim LargeurColonne As Integer = TabCorp.ColWidth(TabCorp.Col) - 2
                ' A carriage return and a sample "W" are appended so the measurement already
                ' includes the new line about to be typed.
                Dim Texte As String = TabCorp.Editor.Text & vbCr & "W"

                '
                Dim MyBound As SizeF = g.MeasureString(Texte, TabCorp.Cell(CellPropertySettings.flexcpFont, TabCorp.Row, TabCorp.Col), LargeurColonne, NewLineFormat)

                ' For example, a measured height of 31.6 rounds to 32, then 32 × 1.1 + 4 gives
                ' 39.2 before it is stored as the row height.
                TabCorp.RowHeight(TabCorp.Row) = (Math.Round(MyBound.Height) * 1.1) + 4

                ' The graphics object and the format are created on each keystroke, so they are
                ' released right away.
                g.Dispose()
                g = Nothing
                '
                NewLineFormat.Dispose()
                NewLineFormat = Nothing
                '
            End If

        ElseIf e.KeyCode = Keys.Enter And e.Row < TabCorp.Rows - 1 Then

            ' The current row is moved first so the grid's selection matches the cell the editor
            ' opens on.
            TabCorp.Row += 1
            TabCorp_StartEditing(e.Row + 1, e.Col)

        End If
    End Sub

    '==========================================================================================
    '==> 3 sous-programmes très proches afin de calculer le pied à partir du tableau TabCorp
    '==========================================================================================
    Private Sub Pied_Calculer()
        ' PIED_TVA is a 1-based array parallel to the 1-based collection PIED_cTVA, and index 0 is
        ' unused. The rates in PIED_cTVA persist between calls, but the buckets are rebuilt from
        ' zero each time.
        Dim PIED_TVA() As sPied_TVA
        ' The _temp totals run only since the last subtotal row. The Brut totals cover the whole
        ' body.
        Dim Tot_HT_temp As Decimal = 0
        Dim Tot_TTC_temp As Decimal = 0
        '
        Dim Tot_HTBrut As Decimal = 0
        Dim Tot_TVA As Decimal = 0
        Dim Tot_TTCBrut As Decimal = 0
        Dim Tot_TTCNet As Decimal = 0
        Dim Montant As Decimal
        '
        Dim isCompteNegatif As Boolean
        '
        Dim Base_HT As Decimal
        Dim PIED_montant As Decimal
        '
        Dim calcNegative_HT As Decimal
        Dim calcNegative_TTC As Decimal
        '
        Dim Arrondi As Decimal

        'Pb lors de la suppression d'article (réouverture du module facture_modifier)
        ' il y a une erreur 'référence sur une instance...
        If IsNothing(Lignes) Then Exit Sub



        '=====> REDIM PRESERVE
        ReDim Preserve PIED_TVA(PIED_cTVA.Count)

        '=====> INTITIALISATION DU TABLEAU DES TVA A ZERO
        For j As Integer = 1 To PIED_cTVA.Count
            PIED_TVA(j).Taux = CDec(PIED_cTVA(j))
            PIED_TVA(j).Base_HT = 0
            PIED_TVA(j).Base_TTC = 0
            PIED_TVA(j).Montant = 0
        Next

        '===> 1) sur corps de facture, on calcule le total TVA correspondant pour chaque ligne
        For i As Integer = 1 To TabCorp.Rows - 1

            ' This flag records whether the line's rate matched an existing bucket.
            isCompteNegatif = False

            For j As Integer = 1 To PIED_cTVA.Count
                If Lignes(i).TxTVA = PIED_TVA(j).Taux Then
                    isCompteNegatif = True
                    PIED_TVA(j).Base_HT += Lignes(i).MontantHT
                    PIED_TVA(j).Base_TTC += Lignes(i).MontantTTC
                    PIED_TVA(j).Montant += Lignes(i).MontantTVA
                End If
            Next

            ' An unseen rate is added to PIED_cTVA for good, and its new bucket is seeded with
            ' this line's amounts.
            If Not isCompteNegatif Then
                '===> NOUVEAU TAUX
                PIED_cTVA.Add(Lignes(i).TxTVA)

                '===> REDIM PRESERVE
                ReDim Preserve PIED_TVA(PIED_cTVA.Count)

                PIED_TVA(PIED_cTVA.Count).Taux = CDec(PIED_cTVA(PIED_cTVA.Count))
                PIED_TVA(PIED_cTVA.Count).Base_HT = CDec(Lignes(i).MontantHT)
                PIED_TVA(PIED_cTVA.Count).Base_TTC = CDec(Lignes(i).MontantTTC)
                PIED_TVA(PIED_cTVA.Count).Montant = CDec(Lignes(i).MontantTVA)
            End If

            ' Every grid row from 1 to Rows - 1 reads Lignes(i), so Lignes must hold an entry for
            ' each of them.
            Tot_HT_temp += Lignes(i).MontantHT
            Tot_TTC_temp += Lignes(i).MontantTTC

            Tot_HTBrut += Lignes(i).MontantHT
            Tot_TTCBrut += Lignes(i).MontantTTC

            'affichage du sous-toltal
            If Lignes(i).SousTotal Then
                ' A subtotal row shows the sum since the previous subtotal, or since the start,
                ' including its own amounts. For example, lines of 100 and 50 followed by a
                ' subtotal show 150, and the next section restarts from 0.
                For C As Integer = 1 To TabCorp_Structure.Count
                    If CType(TabCorp_Structure.Item(C), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantHT Then
                        TabCorp(i, C) = FormatNombre(Tot_HT_temp)
                    ElseIf CType(TabCorp_Structure.Item(C), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantTTC Then
                        TabCorp(i, C) = FormatNombre(Tot_TTC_temp)
                    End If

                Next

                '===> Initialisation des compteurs
                Tot_TTC_temp = 0
                Tot_HT_temp = 0

            End If

        Next


        '===> 2) sur le bas de page, on calcule les montants par taux de TVA
        ' >>>>> comme si le doc était calculé sur le TTC !
        If Not IsDOC_CALC_HT Then

            ' (avec arrondi à deux chiffres)

            Tot_HTBrut = 0
            For i As Integer = 1 To PIED_cTVA.Count
                ' In TTC mode, gross HT is rebuilt per rate from the TTC base. For example, TTC
                ' 120 at 20 % gives 120 / 1.2 = 100, rounded by FaireNombre.
                Tot_HTBrut += FaireNombre(PIED_TVA(i).Base_TTC / (1 + (PIED_TVA(i).Taux / 100)))

            Next

        End If

        lblTot_HTBrut.Text = FormatNombre(Tot_HTBrut)
        ' Montant starts at gross HT and accumulates the TabHT adjustment rows into net HT.
        Montant = Tot_HTBrut
        ' tréso 
        Arrondi = Tot_TTCBrut
        '
        For i As Integer = 1 To TabHT.Rows - 1

            ' Column 1 holds a percentage and column 2 an amount. Percentages apply to the running
            ' Montant, so they compound. For example, 1000 with -10 % gives -100 and then 900, and
            ' a further -5 % gives -45 and then 855.
            If TabHT(i, 1) <> "" Then
                calcNegative_HT = FaireNombre((Montant * FaireNombre(TabHT.Item(i, 1))) / 100)
                '
                TabHT.Item(i, 2) = FormatNombre(calcNegative_HT)
                '
                Montant += calcNegative_HT
                '
            Else
                '
                If TabHT(i, 2) <> "" Then
                    '
                    TabHT(i, 1) = ""

                    ' A row with only an amount adds that fixed amount. Its percentage cell is
                    ' cleared so a blank entry is never taken for a rate.
                    calcNegative_HT = FaireNombre(TabHT.Item(i, 2))

                    Montant += calcNegative_HT

                End If

            End If

        Next


        lblTot_HTnet.Text = FormatNombre(Montant)

        Tot_TVA = 0


        With TabPIED_TVA
            .BeginInit()
            ' Resets the footer grid to its header row and then adds one row per rate.
            .Rows = 1

            For i As Integer = 1 To PIED_cTVA.Count
                .Rows += 1
                '
                If Not IsDOC_CALC_HT Then PIED_TVA(i).Base_HT = FaireNombre(PIED_TVA(i).Base_TTC / (1 + (PIED_TVA(i).Taux / 100)))
                ' VAT per rate is recomputed from the base rather than summed from the lines. In
                ' TTC mode, the base is first derived back from the TTC base.
                PIED_TVA(i).Montant = FaireNombre((PIED_TVA(i).Base_HT * PIED_TVA(i).Taux) / 100)
                '
                If Not Tot_HTBrut = 0 Then
                    ' Each rate's VAT and base are scaled by net HT ÷ gross HT so the HT
                    ' adjustments are spread proportionally. For example, gross 1000, net 900,
                    ' base 400 and VAT 80 become VAT 72 and base 360. When the scaled VAT is zero,
                    ' the base is shown unscaled.
                    PIED_montant = FaireNombre((Montant * PIED_TVA(i).Montant) / Tot_HTBrut)
                    '
                    If Not PIED_montant = 0 Then Base_HT = FaireNombre((Montant * PIED_TVA(i).Base_HT) / Tot_HTBrut) Else Base_HT = FaireNombre(PIED_TVA(i).Base_HT)
                    '
                    PIED_TVA(i).Montant = PIED_montant
                    '
                Else
                    ' With a zero gross total there is nothing to spread, so each rate row shows
                    ' zeros.
                    Base_HT = 0
                    PIED_montant = 0
                End If
                '
                .Item(i, 0) = FormatNombre(Base_HT)
                .Item(i, 1) = FormatNombre(PIED_TVA(i).Taux)
                .Item(i, 2) = FormatNombre(PIED_montant)
                '
                Tot_TVA = Tot_TVA + PIED_TVA(i).Montant
                '
            Next
            .EndInit()

            '===> Je rafraichit le colWidth
            .AutoSizeCol(.Cols - 1)
            ' Column widths are refreshed after EndInit because the amounts may have grown wider.
            Me.TabPIED_TVA.Refresh()
            '
        End With
        '
        lblTot_TVA.Text = FormatNombre(Tot_TVA)
        ' Gross TTC is rebuilt from the spread VAT plus net HT, not from the TTC totals summed in
        ' the first loop.
        Tot_TTCBrut = Tot_TVA + Montant
        '
        lblTot_TTCBrut.Text = FormatNombre(Tot_TTCBrut)
        Tot_TTCNet = Tot_TTCBrut
        '
        For i As Integer = 1 To TabTTC.Rows - 1
            ' Works like the TabHT loop but on TTC, compounding from gross TTC into net TTC.
            If TabTTC(i, 1) <> "" Then
                'calc Negative %
                calcNegative_TTC = FaireNombre((Tot_TTCNet * FaireNombre(TabTTC.Item(i, 1))) / 100)
                '
                TabTTC.Item(i, 2) = FormatNombre(calcNegative_TTC)
                '
                Tot_TTCNet += calcNegative_TTC
                '
            Else

                If TabTTC.Item(i, 2) <> "" Then
                    '
                    TabTTC(i, 1) = ""

                    calcNegative_TTC = FaireNombre(TabTTC.Item(i, 2))
                    '
                    Tot_TTCNet += calcNegative_TTC
                    '
                End If
                '
            End If
        Next

        ' When the cents of net TTC are exactly .99 or .01, the total moves by one cent to the
        ' nearest whole unit and the label turns navy. For example, 149.99 becomes 150.00 and
        ' 150.01 becomes 150.00. If no TTC adjustment applied, the gross TTC label is shifted to
        ' match.
        If Arrondi_Nombre Then
            'Utiliser par défaut
            If CDbl(Tot_TTCNet - Int(Tot_TTCNet)) = 0.99 Then
                '
                If Tot_TTCBrut = Tot_TTCNet Then lblTot_TTCBrut.Text = FormatNombre(CDbl(Tot_TTCBrut) + 0.01, False, True)
                '
                Tot_TTCNet = CDec(Tot_TTCNet) + 0.01
                '
                Me.lblTot_TTCNet.ForeColor = Color.Navy
                '
            ElseIf CDbl(Tot_TTCNet - Int(Tot_TTCNet)) = 0.01 Then
                '
                If Tot_TTCBrut = Tot_TTCNet Then lblTot_TTCBrut.Text = FormatNombre(CDbl(Tot_TTCBrut) - 0.01, False, True)
                '
                Tot_TTCNet = CDec(Tot_TTCNet) - 0.01
                '
                Me.lblTot_TTCNet.ForeColor = Color.Navy
                '
            Else
                'Arrondi par défaut
                '
                Me.lblTot_TTCNet.ForeColor = Color.Black
                '
            End If

        End If

        lblTot_TTCNet.Text = FormatNombre(Tot_TTCNet)

    End Sub

    ''' <summary>
    ''' A single click opens the editor directly, except in the article number and name columns,
    ''' which need a double click.
    ''' </summary>
    Private Sub TabCorp_Click(sender As Object, e As EventArgs)
        '
        If TabCorp.Row < 1 Or TabCorp.Col < 1 Then Exit Sub
        If TabCorp_Structure.Item(TabCorp.Col).Type = eTabCorp_TypeColonne.ART_Num Then Exit Sub
        If TabCorp_Structure.Item(TabCorp.Col).Type = eTabCorp_TypeColonne.ART_Nom Then Exit Sub
        '
        If TABCorp_CanEdit(TabCorp.Col, TabCorp.Row) Then
            TabCorp.RowHeight(TabCorp.Row) += 1
            TabCorp_StartEditing(TabCorp.Row, TabCorp.Col)
        End If
        '
    End Sub

    ''' <summary>
    ''' Buttons are repositioned first, then any label on the target cell is hidden so it does not
    ''' cover the editor. TabCorp_Editing is set before the grid's editor opens, so later refreshes
    ''' keep those labels hidden.
    ''' </summary>
    Private Sub TabCorp_StartEditing(ByVal Row As Integer, ByVal Col As Integer)
        '
        TabCorp_Bouton_Raffraichir()


        Dim lblTemp As New Label
        Dim Bouton As New sTabCorp_Bouton
        Dim Rect As New Rectangle
        '
        For i As Integer = 0 To TabCorp.Controls.Count - 1

            If IsNothing(TabCorp.Controls(i)) Then Continue For
            If TabCorp.Controls(i).GetType Is lblTemp.GetType Then
                lblTemp = CType(TabCorp.Controls(i), Label)
                '
                If lblTemp.Tag.GetType Is Bouton.GetType Then
                    Bouton = CType(lblTemp.Tag, sTabCorp_Bouton)
                    Rect = TabCorp.GetCellRect(Bouton.Row, Bouton.Col)
                    '
                    If Bouton.Col = Col And Bouton.Row = Row Then
                        lblTemp.Visible = False
                    End If
                    '
                    '
                End If

            End If

        Next
        '
        TabCorp_Editing = True
        TabCorp.StartEditing(Row, Col)
    End Sub

    ''' <summary>
    ''' Double click is the way to edit the article number and name columns, which TabCorp_Click
    ''' skips.
    ''' </summary>
    Private Sub TabCorp_DoubleClick(sender As Object, e As EventArgs)
        '
        Dim Col, Row As Integer

        If TabCorp.Row < 1 Or TabCorp.Col < 1 Then Exit Sub
        Col = TabCorp.Col
        Row = TabCorp.Row
        '
        If TabCorp_Structure.Item(Col).Type = eTabCorp_TypeColonne.ART_Nom Then
            TabCorp.RowHeight(Row) += 1
            TabCorp_StartEditing(Row, Col)

        ElseIf TabCorp_Structure.Item(Col).Type = eTabCorp_TypeColonne.ART_Num Then
            TabCorp.RowHeight(Row) += 1
            TabCorp_StartEditing(Row, Col)

        End If

    End Sub

    Private Sub cmbFACT_TVA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFACT_TVA.SelectedIndexChanged

        ' Changing the selected rate reapplies it at once, but only if the force option is
        ' checked.
        TVA_Forcer()

    End Sub

    ''' <summary>
    ''' Forces one VAT rate onto every taxed body line, leaving zero-rate lines VAT-free, then
    ''' redisplays the rows and recomputes the footer. The loop stops at Rows - 2, so the grid's
    ''' last row is left out.
    ''' </summary>
    Friend Sub TVA_Forcer()

        If IsNothing(Lignes) Then Exit Sub

        '===> tester si le bouton radio est vraiment coché!
        If OptTVAForcer.Checked = False Then Exit Sub

        Dim clsTVA As New clsTVA


        ' The rate comes from clsTVA using the ID of the selected ClsItem.
        TxTVA_Defaut_dec = clsTVA.GetTaux(CType(cmbFACT_TVA.SelectedItem, ClsItem).ID)
        TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"

        Dim n_t As Decimal = Me.TxTVA_Defaut_dec
        Dim s_t As String = Me.TxTVA_Defaut_str

        Me.Cursor = Cursors.WaitCursor

        TabCorp.BeginInit()

        For Row_temp As Integer = 1 To TabCorp.Rows - 2
            '
            '===> On regarde si la ligne contient de la TVA
            If Lignes(Row_temp).TxTVA <> 0 Then
                ' I. SI les colonnes sont affichées,
                ' II. ON modifie SEULEMENT affichage le TAUX de TVA afin de fair le recalcul
                Lignes(Row_temp).TxTVA = n_t

                ' When the VAT column is shown, the rate text is written into the cell and
                ' TabCorp_AfterEdit_Raffraichir recomputes the line as after a manual edit.
                ' Otherwise the line's amounts are recomputed here.
                If isColTVA Then
                    For Col_temp As Integer = 1 To TabCorp_Structure.Count
                        If CType(TabCorp_Structure.Item(Col_temp), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.TxTVA Then
                            TabCorp(Row_temp, Col_temp) = s_t
                            TabCorp_AfterEdit_Raffraichir(Row_temp, Col_temp, False)
                        End If
                    Next
                Else
                    ' III. SINON on modifie directement le Tableau avec les lignes
                    Lignes(Row_temp).TxTVA = TxTVA_Defaut_dec

                    ' A zero quantity is set to 1 for the discount calculation and restored
                    ' afterwards only if TTC ends at zero. For example, PUHT 10, Qte 2, MontantHT
                    ' 18 at 20 % give PUTTC 12, MontantTTC 21.6, RemiseHT -2, RemiseTTC -2.4 and
                    ' MontantTVA 3.6.
                    Dim QteForcee As Boolean = (Lignes(Row_temp).Qte = 0)
                    If Lignes(Row_temp).Qte = 0 Then Lignes(Row_temp).Qte = 1
                    Lignes(Row_temp).PUTTC = FaireNombre(Lignes(Row_temp).PUHT + ((Lignes(Row_temp).PUHT * n_t) / 100))
                    Lignes(Row_temp).MontantTTC = FaireNombre(Lignes(Row_temp).MontantHT + ((Lignes(Row_temp).MontantHT * n_t) / 100))
                    Lignes(Row_temp).RemiseHT = FaireNombre(Lignes(Row_temp).MontantHT - (Lignes(Row_temp).PUHT * Lignes(Row_temp).Qte))
                    Lignes(Row_temp).RemiseTTC = FaireNombre(Lignes(Row_temp).RemiseHT + ((Lignes(Row_temp).RemiseHT * n_t) / 100))
                    Lignes(Row_temp).MontantTVA = Lignes(Row_temp).MontantTTC - Lignes(Row_temp).MontantHT
                    '
                    Lignes(Row_temp).TxTVA = n_t
                    '
                    If QteForcee And Lignes(Row_temp).MontantTTC = 0 Then Lignes(Row_temp).Qte = 0
                    '
                End If
                '
            End If

            ' Every row is redisplayed, including those whose rate was left at zero.
            TabCorp_AfficherLigne(Row_temp, False, False)
        Next

        '===> Je redimensionne les lignes automatiquement
        TabCorp.AutoSizeRows()

        ' The footer is recalculated before EndInit, so the grid redraws once with both the lines
        ' and the totals updated.
        Call Pied_Calculer()

        TabCorp.EndInit()

        Me.Cursor = Cursors.Default

        clsTVA = Nothing

    End Sub

#End Region

End Class
