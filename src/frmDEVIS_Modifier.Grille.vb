' Handles editing in the quote's line grid and computes the footer totals beneath it.
' TABCorp_CanEdit decides which cells may be edited. The grid's before-edit event, clicks and the
' Enter key all go through it before TabCorp_StartEditing opens an editor. Label "buttons" sit
' over grid cells, and TabCorp_Bouton_Raffraichir repositions them on every paint. It stops before
' showing any of them once the shared TabCorp_Editing flag is set. Pied_Calculer walks every line.
' It builds per-VAT-rate bases, fills subtotal rows and applies cascading HT and TTC discounts.
' TVA_Forcer rewrites line rates and then calls Pied_Calculer so the footer matches the new rates.
Imports System.IO, System.Xml, System.Math

Imports Word = Microsoft.Office.Interop.Word

Imports C1.C1Excel
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid

Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cell value captured by TABCorp_CanEdit each time it returns True, so it reflects the last
    ''' cell checked, whether by the before-edit event, Enter navigation or a click.
    ''' </summary>
    Dim TabCorp_BeforeEditValue As Object

    Private Sub TabCorp_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabCorp.BeforeEdit
        ' Cancelling here blocks the grid's own editor for any cell the rules below refuse.
        If Not TABCorp_CanEdit(e.Col, e.Row) Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Takes the column first and the row second, which is the reverse of the grid's own (Row, Col)
    ''' indexing. A True result also records the cell's current value as a side effect.
    ''' </summary>
    Private Function TABCorp_CanEdit(ByVal Col As Integer, ByVal Row As Integer) As Boolean

        ' Row 0 and column 0 are the fixed header and row-number areas. They are refused before
        ' TabCorp_Structure or Lignes is indexed.
        If Row < 1 Or Col < 1 Then Return False
        If IsNothing(Lignes) Then Return False

        If CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.Hidden Then Return False
        If CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.NumLigne Then Return False

        ' On article lines the article number column is locked.
        If CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then
            If Lignes(Row).Type = eDEVIS_TypeLigne.Article Then Return False
        End If

        ' On image lines the name column is locked.
        If CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then
            If Lignes(Row).Type = eDEVIS_TypeLigne.Image Then Return False
        End If

        ' Subtotal rows keep their amounts computed by Pied_Calculer. Only the name, number and
        ' custom columns stay editable.
        If Lignes(Row).SousTotal Then
            If CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Or _
               CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Or _
               CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ColPerso Then
            Else
                Return False
            End If
        End If

        TabCorp_BeforeEditValue = TabCorp(Row, Col)

        Return True

    End Function
    Private Sub TabCorp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabCorp.Paint
        TabCorp_Bouton_Raffraichir()
    End Sub
    ''' <summary>
    ''' Called from every Paint. It keeps each cell-button label aligned with its cell as the grid
    ''' scrolls or resizes.
    ''' </summary>
    Private Sub TabCorp_Bouton_Raffraichir()

        Dim i As Integer
        Dim lbl As New Label

        Dim sBouton As New sTabCorp_Bouton

        Dim rct As New Rectangle

        ' Walks backwards because Dispose removes the label from TabCorp.Controls. A forward index
        ' would then skip the next control.
        For i = TabCorp.Controls.Count - 1 To 0 Step -1

            If Not IsNothing(TabCorp.Controls(i)) Then
                If TabCorp.Controls(i).GetType Is lbl.GetType Then

                    lbl = TabCorp.Controls(i)

                    If lbl.Tag.GetType Is sBouton.GetType Then
                        sBouton = lbl.Tag

                        ' A button whose cell no longer exists, after rows or columns were
                        ' removed, is disposed rather than hidden.
                        If sBouton.Col > TabCorp.Cols - 1 Or _
                           sBouton.Row > TabCorp.Rows - 1 Then
                            lbl.Dispose()
                            Continue For

                        End If

                        rct = TabCorp.GetCellRect(sBouton.Row, sBouton.Col, False)

                        ' Cells scrolled out of view or collapsed to zero size hide their button.
                        If rct.Width <= 0 Or rct.Height <= 0 Or _
                           Not rct.IntersectsWith(TabCorp.ClientRectangle) Then
                            lbl.Visible = False
                            Continue For
                        End If

                        lbl.Top = TabCorp.Cell(CellPropertySettings.flexcpTop, sBouton.Row, sBouton.Col) + 1

                        ' Right-aligned buttons sit 17 pixels in from the cell's right edge,
                        ' shifted further left by Position. For example, a cell at Left 200 with
                        ' Width 100 and Position 0 puts the label at 283. With Position 20 it goes
                        ' to 263.
                        If sBouton.Alignement = eAlignement.Droite Then
                            lbl.Left = TabCorp.Cell(CellPropertySettings.flexcpLeft, sBouton.Row, sBouton.Col) + _
                                       TabCorp.Cell(CellPropertySettings.flexcpWidth, sBouton.Row, sBouton.Col) - 17 - _
                                       sBouton.Position
                        Else
                            lbl.Left = TabCorp.Cell(CellPropertySettings.flexcpLeft, sBouton.Row, sBouton.Col)
                        End If

                        ' Hidden when the row is too short to hold the label, or when the cell is
                        ' too narrow so the label would start left of the cell.
                        If lbl.Height > TabCorp.Cell(CellPropertySettings.flexcpHeight, sBouton.Row, sBouton.Col) Then
                            lbl.Visible = False
                            Continue For
                        End If

                        If lbl.Left < TabCorp.Cell(CellPropertySettings.flexcpLeft, sBouton.Row, sBouton.Col) Then
                            lbl.Visible = False
                            Continue For
                        End If

                        ' While an editor is open, the loop ends here. This label and all labels
                        ' not yet visited keep their current visibility instead of being shown
                        ' over the editor.
                        If TabCorp_Editing Then Exit Sub

                        lbl.Visible = True

                    End If
                End If
            End If
        Next i
    End Sub
    Private Sub TabCorp_KeyUpEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles TabCorp.KeyUpEdit

        Dim GR As System.Drawing.Graphics
        Dim SF As System.Drawing.StringFormat
        Dim Size As SizeF

        ' Ctrl+Enter or Shift+Enter inserts a line break in multi-line text columns, so the row is
        ' grown to fit instead of moving on.
        If (e.Control Or e.Shift) And e.KeyCode = Keys.Enter Then

            If CType(TabCorp_Structure(e.Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ColPerso Or _
               CType(TabCorp_Structure(e.Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then

                GR = TabCorp.CreateGraphics
                SF = New System.Drawing.StringFormat

                Dim wid As Integer = TabCorp.ColWidth(TabCorp.Col) - 2

                ' A line break and "W" are appended before measuring. The height then already
                ' includes one extra line for the text about to be typed.
                Dim Tst As String = TabCorp.Editor.Text & Chr(13) & "W"

                Size = GR.MeasureString(Tst, TabCorp.Cell(CellPropertySettings.flexcpFont, _
                                                          TabCorp.Row, TabCorp.Col), wid, SF)

                ' Adds 10% plus 4 pixels of margin. A measured height of 30 gives a row height of
                ' 37.
                TabCorp.RowHeight(TabCorp.Row) = (Size.Height * 1.10) + 4

                GR.Dispose()
                GR = Nothing
                SF.Dispose()
                SF = Nothing

            End If

        ElseIf e.KeyCode = Keys.Enter And e.Row < TabCorp.Rows - 1 Then
            TabCorp.Row += 1
            If TABCorp_CanEdit(e.Col, TabCorp.Row) Then
                TabCorp_StartEditing(TabCorp.Row, e.Col)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Refreshes the cell buttons first, then hides only the button on the target cell. It sets
    ''' TabCorp_Editing before opening the editor, so later paints stop re-showing buttons.
    ''' </summary>
    Private Sub TabCorp_StartEditing(ByVal Row As Integer, ByVal Col As Integer)

        TabCorp_Bouton_Raffraichir()

        Dim i As Integer
        Dim lbl As New Label

        Dim sBouton As New sTabCorp_Bouton
        Dim rct As New Rectangle

        For i = 0 To TabCorp.Controls.Count - 1

            If Not IsNothing(TabCorp.Controls(i)) Then
                If TabCorp.Controls(i).GetType Is lbl.GetType Then

                    lbl = TabCorp.Controls(i)

                    If lbl.Tag.GetType Is sBouton.GetType Then
                        sBouton = lbl.Tag
                        rct = TabCorp.GetCellRect(sBouton.Row, sBouton.Col, False)
                        If sBouton.Col = Col And sBouton.Row = Row Then
                            lbl.Visible = False
                        End If
                    End If
                End If
            End If
        Next i

        TabCorp_Editing = True
        TabCorp.StartEditing (Row, Col)

    End Sub

    ''' <summary>
    ''' Recomputes every footer figure from Lignes and the discount grids. It also writes subtotal
    ''' amounts into the line grid. sPied and PIED_cTVA are used from index 1, and slot 0 of sPied
    ''' is unused.
    ''' </summary>
    Private Sub Pied_Calculer()

        Dim sPied() As sPied_TVA

        Dim i, j As Integer
        Dim TVA_Valide As Boolean

        Dim Pied_Base_HT As Decimal = 0
        Dim Pied_Base_TTC As Decimal = 0

        Dim Pied_Base_HT_Net As Decimal = 0
        Dim Pied_Base_Ligne As Decimal

        Dim Pied_TVA_Montant As Decimal = 0
        Dim Pied_TVA_Montant_Ligne As Decimal = 0

        Dim Pied_TTC_Brut As Decimal = 0
        Dim Pied_TTC_Net As Decimal = 0

        Dim MID As Decimal

        If IsNothing(Lignes) Then Exit Sub
        ReDim Preserve sPied(PIED_cTVA.Count)
        For j = 1 To PIED_cTVA.Count
            sPied(j).Taux = PIED_cTVA(j)
            sPied(j).Base_HT = 0
            sPied(j).Base_TTC = 0
            sPied(j).Montant = 0
        Next j


        ' TOTAUX
        For i = 1 To TabCorp.Rows - 1

            ' TVA
            TVA_Valide = False
            For j = 1 To PIED_cTVA.Count
                If Lignes(i).TxTVA = sPied(j).Taux Then
                    TVA_Valide = True
                    sPied(j).Base_HT += Lignes(i).MontantHT
                    sPied(j).Base_TTC += Lignes(i).MontantTTC
                    sPied(j).Montant += Lignes(i).MontantTVA
                End If
            Next j

            ' A rate not yet known is appended to PIED_cTVA. The collection therefore keeps
            ' growing across calls and never drops rates.
            If Not TVA_Valide Then
                PIED_cTVA.Add(Lignes(i).TxTVA)
                ReDim Preserve sPied(PIED_cTVA.Count)
                sPied(PIED_cTVA.Count).Taux = PIED_cTVA(PIED_cTVA.Count)
                sPied(PIED_cTVA.Count).Base_HT = Lignes(i).MontantHT
                sPied(PIED_cTVA.Count).Base_TTC = Lignes(i).MontantTTC
                sPied(PIED_cTVA.Count).Montant = Lignes(i).MontantTVA
            End If
            ' BASES
            Pied_Base_HT = Pied_Base_HT + Lignes(i).MontantHT
            Pied_Base_TTC = Pied_Base_TTC + Lignes(i).MontantTTC

            Pied_Base_HT_Net = Pied_Base_HT_Net + Lignes(i).MontantHT
            Pied_TTC_Net = Pied_TTC_Net + Lignes(i).MontantTTC
            ' SOUS TOTAUX
            If Lignes(i).SousTotal Then
                For c As Integer = 1 To TabCorp_Structure.Count
                    If CType(TabCorp_Structure(c), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantHT Then
                        TabCorp(i, c) = FormatNombre(Pied_Base_HT_Net)
                    End If
                    If CType(TabCorp_Structure(c), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.MontantTTC Then
                        TabCorp(i, c) = FormatNombre(Pied_TTC_Net)
                    End If
                Next c
                Pied_TTC_Net = 0
                Pied_Base_HT_Net = 0
            End If
        Next i
        ' GLOBALES
        If Not IsDOC_CALC_HT Then
            Pied_Base_HT = 0
            For j = 1 To PIED_cTVA.Count
                Pied_Base_HT += FaireNombre(sPied(j).Base_TTC / (1 + (sPied(j).Taux / 100)))
            Next j
        End If
        lblTot_HTBrut.Text = FormatNombre(Pied_Base_HT)
        Pied_Base_HT_Net = Pied_Base_HT
        Pied_TTC_Net = Pied_Base_TTC
        ' HT adjustments cascade. A percentage in column 1 applies to the running net and
        ' overrides column 2. For example, 1000 with -10% gives -100 and a net of 900. A further
        ' -5% then gives -45 and a net of 855. When only column 2 holds a value, it is added as a
        ' fixed amount.
        For i = 1 To TabHT.Rows - 1
            If TabHT(i, 1) <> "" Then
                MID = FaireNombre((Pied_Base_HT_Net * FaireNombre(TabHT(i, 1))) / 100)
                TabHT(i, 2) = FormatNombre(MID)
                Pied_Base_HT_Net += MID
            ElseIf TabHT(i, 2) <> "" Then
                TabHT(i, 1) = ""
                MID = FaireNombre(TabHT(i, 2))
                Pied_Base_HT_Net += MID
            End If
        Next i
        lblTot_HTnet.Text = FormatNombre(Pied_Base_HT_Net)
        Pied_TVA_Montant = 0
        TabPIED_TVA.BeginInit()
        TabPIED_TVA.Rows = 1
        For i = 1 To PIED_cTVA.Count
            TabPIED_TVA.Rows += 1
            If Not IsDOC_CALC_HT Then
                sPied(i).Base_HT = FaireNombre(sPied(i).Base_TTC / (1 + (sPied(i).Taux / 100)))
            End If
            ' Each rate's VAT is scaled by net HT divided by gross HT so that HT discounts reduce
            ' VAT proportionally. For example, base 1000 at 20% gives 200. With net 900 and gross
            ' 1000, that becomes 180 on a displayed base of 900.
            sPied(i).Montant = FaireNombre((sPied(i).Base_HT * sPied(i).Taux) / 100)
            If Pied_Base_HT <> 0 Then
                Pied_TVA_Montant_Ligne = FaireNombre((Pied_Base_HT_Net * sPied(i).Montant) / Pied_Base_HT)
                ' A rate whose VAT comes out zero shows its base unscaled.
                If Pied_TVA_Montant_Ligne <> 0 Then
                    Pied_Base_Ligne = FaireNombre((Pied_Base_HT_Net * sPied(i).Base_HT) / Pied_Base_HT)
                Else
                    Pied_Base_Ligne = FaireNombre(sPied(i).Base_HT)
                End If
                sPied(i).Montant = Pied_TVA_Montant_Ligne
            Else
                Pied_Base_Ligne = 0
                Pied_TVA_Montant_Ligne = 0
            End If
            TabPIED_TVA(i, 0) = FormatNombre(Pied_Base_Ligne)
            TabPIED_TVA(i, 1) = FormatNombre(sPied(i).Taux)
            TabPIED_TVA(i, 2) = FormatNombre(Pied_TVA_Montant_Ligne)
            Pied_TVA_Montant += sPied(i).Montant
        Next i
        TabPIED_TVA.EndInit()


        TabPIED_TVA.AutoSizeCol(TabPIED_TVA.Cols - 1)

        TabPIED_TVA.Refresh()

        lblTot_TVA.Text = FormatNombre(Pied_TVA_Montant)

        ' Gross TTC is built from the discounted HT plus the prorated VAT, not from the line TTC
        ' totals.
        Pied_TTC_Brut = Pied_TVA_Montant + Pied_Base_HT_Net
        lblTot_TTCBrut.Text = FormatNombre(Pied_TTC_Brut)
        Pied_TTC_Net = Pied_TTC_Brut
        ' TTC adjustments cascade on the running TTC in the same way as the HT ones.
        For i = 1 To TabTTC.Rows - 1
            If TabTTC(i, 1) <> "" Then
                MID = FaireNombre((Pied_TTC_Net * FaireNombre(TabTTC(i, 1))) / 100)
                TabTTC(i, 2) = FormatNombre(MID)
                Pied_TTC_Net += MID
            ElseIf TabTTC(i, 2) <> "" Then
                TabTTC(i, 1) = ""
                MID = FaireNombre(TabTTC(i, 2))
                Pied_TTC_Net += MID
            End If
        Next i
        ' Totals ending in .99 or .01 are nudged to the whole unit, so 99.99 becomes 100.00. The
        ' gross label gets the same nudge only when no TTC adjustment changed the total. Navy text
        ' marks a rounded net total.
        If Arrondi_Nombre Then
            If Pied_TTC_Net - Int(Pied_TTC_Net) = 0.99 Then
                If Pied_TTC_Brut = Pied_TTC_Net Then
                    lblTot_TTCBrut.Text = FormatNombre(Pied_TTC_Brut + 0.01, False, True)
                End If
                Pied_TTC_Net = Pied_TTC_Net + 0.01
                lblTot_TTCNet.ForeColor = Color.Navy
            ElseIf Pied_TTC_Net - Int(Pied_TTC_Net) = 0.01 Then
                If Pied_TTC_Brut = Pied_TTC_Net Then
                    lblTot_TTCBrut.Text = FormatNombre(Pied_TTC_Brut - 0.01, False, True)
                End If
                Pied_TTC_Net = Pied_TTC_Net - 0.01
                lblTot_TTCNet.ForeColor = Color.Navy
            Else
                lblTot_TTCNet.ForeColor = Color.Black
            End If
        End If
        lblTot_TTCNet.Text = FormatNombre(Pied_TTC_Net)
    End Sub

    ''' <summary>
    ''' A single click opens the editor at once on editable cells, except in the article number
    ''' column.
    ''' </summary>
    Private Sub TabCorp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCorp.Click

        If TabCorp.Row < 1 Or TabCorp.Col < 1 Then
            Exit Sub
        End If
        If CType(TabCorp_Structure(TabCorp.Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then
            Exit Sub
        End If
        If TABCorp_CanEdit(TabCorp.Col, TabCorp.Row) Then
            TabCorp.RowHeight(TabCorp.Row) = TabCorp.RowHeight(TabCorp.Row) + 1
            TabCorp_StartEditing(TabCorp.Row, TabCorp.Col)
        End If

    End Sub
    ''' <summary>
    ''' Double-click opens the editor only in the name or number column, and it does not call
    ''' TABCorp_CanEdit itself.
    ''' </summary>
    Private Sub TabCorp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCorp.DoubleClick

        If TabCorp.Row < 1 Or TabCorp.Col < 1 Then
            Exit Sub
        End If
        If CType(TabCorp_Structure(TabCorp.Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Nom Then
            TabCorp.RowHeight(TabCorp.Row) = TabCorp.RowHeight(TabCorp.Row) + 1
            TabCorp_StartEditing(TabCorp.Row, TabCorp.Col)
        ElseIf CType(TabCorp_Structure(TabCorp.Col), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.ART_Num Then
            TabCorp.RowHeight(TabCorp.Row) = TabCorp.RowHeight(TabCorp.Row) + 1
            TabCorp_StartEditing(TabCorp.Row, TabCorp.Col)
        End If

    End Sub

    Private Sub cmbDEVIS_TVA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDEVIS_TVA.SelectedIndexChanged

        TVA_Forcer()

    End Sub

    ''' <summary>
    ''' Runs only when lines exist and the forced-rate option is checked. It applies the rate chosen
    ''' in the combo to every non-zero-rate line, then recomputes the footer.
    ''' </summary>
    Friend Sub TVA_Forcer()

        If IsNothing(Lignes) Then Exit Sub
        If Not (OptTVAForcer.Checked) Then
            Exit Sub
        End If
        Dim tva As New clsTVA
        Dim r As Integer
        TxTVA_Defaut_dec = tva.GetTaux(CType(cmbDEVIS_TVA.SelectedItem, ClsItem).ID)
        TxTVA_Defaut_str = FormatNombre(TxTVA_Defaut_dec) & " %"
        Dim c As Integer
        Dim TVA_Dec As Decimal = TxTVA_Defaut_dec
        Dim TVA_Str As String = TxTVA_Defaut_str
        Me.Cursor = Cursors.WaitCursor
        TabCorp.BeginInit()
        ' Stops at Rows - 2, so the grid's last row is left unchanged.
        For r = 1 To TabCorp.Rows - 2
            ' Lines at a 0% rate keep that rate.
            If Lignes(r).TxTVA <> 0 Then

                Lignes(r).TxTVA = TVA_Dec

                ' When a rate column is shown, the new rate is written into the cell and
                ' TabCorp_AfterEdit_Raffraichir recomputes the line as if the user had typed it.
                If isColTVA Then

                    For c = 1 To TabCorp_Structure.Count
                        If CType(TabCorp_Structure(c), sTabCorp_Colonne).Type = eTabCorp_TypeColonne.TxTVA Then
                            TabCorp(r, c) = TVA_Str
                            TabCorp_AfterEdit_Raffraichir(r, c, False)
                        End If
                    Next c

                Else

                    Lignes(r).TxTVA = TxTVA_Defaut_dec

                    ' A zero quantity is set to 1 for the discount calculation. The line at 431
                    ' sets it back to 0 when the line's TTC is zero. That check also sets a line
                    ' whose quantity really was 1 to 0 when its TTC is zero.
                    If Lignes(r).Qte = 0 Then Lignes(r).Qte = 1

                    ' Worked case: PUHT 100, Qte 2, MontantHT 180 at 20%. This gives PUTTC 120,
                    ' MontantTTC 216, RemiseHT -20, RemiseTTC -24 and MontantTVA 36.
                    Lignes(r).PUTTC = FaireNombre(Lignes(r).PUHT + ((Lignes(r).PUHT * TVA_Dec) / 100))
                    Lignes(r).MontantTTC = FaireNombre(Lignes(r).MontantHT + ((Lignes(r).MontantHT * TVA_Dec) / 100))

                    Lignes(r).RemiseHT = FaireNombre(Lignes(r).MontantHT - (Lignes(r).PUHT * Lignes(r).Qte))
                    Lignes(r).RemiseTTC = FaireNombre(Lignes(r).RemiseHT + ((Lignes(r).RemiseHT * TVA_Dec) / 100))

                    Lignes(r).MontantTVA = Lignes(r).MontantTTC - Lignes(r).MontantHT

                    Lignes(r).TxTVA = TVA_Dec

                    If Lignes(r).MontantTTC = 0 And Lignes(r).Qte = 1 Then Lignes(r).Qte = 0

                End If

            End If
            TabCorp_AfficherLigne(r, False, False)

        Next r
        ' Row sizing and the footer recalculation run once after all lines are updated, inside
        ' BeginInit/EndInit.
        TabCorp.AutoSizeRows()
        Pied_Calculer()
        TabCorp.EndInit()
        Me.Cursor = Cursors.Default
        tva = Nothing
    End Sub

End Class
