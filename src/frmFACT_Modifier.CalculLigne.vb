' Recomputes one invoice line after a cell of the TabCorp grid has been edited, then redraws that
' row. The column's type, read from TabCorp_Structure, picks a case. Text columns copy the cell
' text, truncated, into Lignes(Row). Price, quantity, amount, discount and rate columns treat the
' edited cell as the new input and derive the line's unit prices, totals, discounts and tax from
' it. Each numeric case has two formula paths chosen by IsDOC_CALC_HT: one built from
' tax-exclusive (HT) values, one from tax-inclusive (TTC) values. The cases set two refresh flags
' that TabCorp_AfficherLigne receives at the end, and On Error Resume Next covers the whole
' method, so a statement that raises an error is skipped and the next one runs.
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel

Partial Public Class frmFACT_Modifier
    Inherits Form

    ''' <summary>
    ''' Row and Col identify the edited cell, and Row also indexes Lignes directly, so grid row n is
    ''' Lignes(n). Raffraichir defaults to True. When a caller passes False, both refresh flags stay
    ''' False, but TabCorp_AfficherLigne is still called for the row.
    ''' </summary>
    Private Sub TabCorp_AfterEdit_Raffraichir(ByVal Row As Integer, ByVal Col As Integer, Optional ByVal Raffraichir As Boolean = True)
        ' ###############################################################################################################
        '   DESCRIPTION :   Remettre à jour la grille et les lignes après la modification d'une cellule
        ' ###############################################################################################################
        On Error Resume Next

        'Déclarations
        Dim PU_HT As Decimal
        Dim Qte As Decimal
        Dim PU_TTC As Decimal
        Dim TxTVA As Decimal
        Dim Montant_HT As Decimal
        Dim Montant_TTC As Decimal
        Dim Montant_Remise_HT As Decimal
        Dim Montant_Remise_TTC As Decimal
        Dim Montant_TVA As Decimal
        Dim Tx_Remise As Decimal
        Dim Txt As String
        Dim Art As clsArt
        ' Both flags start False and are set per case below. TabCorp_AfficherLigne receives them
        ' as its second and third arguments, so a case that leaves them alone, or a call with
        ' Raffraichir False, passes False for both.
        Dim Raffraichir_Montants As Boolean
        Dim Raffraichir_Total As Boolean

        ' Only for grid row 1, this scans the grid's child controls for controls whose exact type
        ' is Label (a subclass would not match) and whose Tag is an sTabCorp_Bouton. It makes
        ' visible the one whose stored Row and Col equal the edited cell. Labels tied to other
        ' cells keep their current visibility.
        If Row = 1 Then
            'TEXTBOX

            Dim TxtLabel As New Label
            Dim sBtn As New sTabCorp_Bouton

            Dim RectBtn As New Rectangle
            Dim iEnum As Integer

            For iEnum = 0 To TabCorp.Controls.Count - 1
                If Not IsNothing(TabCorp.Controls(iEnum)) Then
                    If TabCorp.Controls(iEnum).GetType Is TxtLabel.GetType Then
                        TxtLabel = TabCorp.Controls(iEnum)
                        ' sBtn starts as a new instance only so its type can be compared here; a
                        ' Label whose Tag holds any other type is passed over.
                        If TxtLabel.Tag.GetType Is sBtn.GetType Then
                            sBtn = TxtLabel.Tag
                            RectBtn = TabCorp.GetCellRect(sBtn.Row, sBtn.Col, False)
                            ' This step only shows a label and never hides one.
                            If sBtn.Col = Col And sBtn.Row = Row Then TxtLabel.Visible = True
                        End If
                    End If
                End If
            Next iEnum


        End If

        ' Created on every call but used only by the Qte case, which passes it the line's ART_ID
        ' and the new quantity; it is released after the row is redrawn.
        Art = New clsArt()
        'Raffraichir
        Raffraichir_Montants = False
        Raffraichir_Total = False

        'Curseur
        Me.Cursor = Cursors.WaitCursor

        'TVA par defaut
        If isColTVA = False Then
            ' When isColTVA is False, a line that is neither a subtotal nor an Article line gets
            ' TxTVA_Defaut_dec before the edit is processed, so the calculations below read that
            ' rate from Lignes(Row).TxTVA. Article lines and subtotals keep their stored rate.
            If Lignes(Row).SousTotal = False Then
                If Lignes(Row).Type <> eFact_TypeLigne.Article Then
                    Lignes(Row).TxTVA = TxTVA_Defaut_dec
                End If
            End If
        End If

        ' Dispatches on the type recorded for the edited column in TabCorp_Structure(Col). A
        ' column type with no case here leaves Lignes(Row) untouched and both flags False, and the
        ' row is still redrawn.
        Select Case CType(TabCorp_Structure(Col), sTabCorp_Colonne).Type

            Case eTabCorp_TypeColonne.ART_Nom
                Txt = TabCorp.Item(Row, Col)
                ' Text longer than 255 characters is cut to its first 255 with Mid. Shorter text,
                ' including an empty cell, is stored as it is, and only the total flag is raised.
                If Len(Txt) > 255 Then
                    Txt = Mid(Txt, 1, 255)
                End If
                Lignes(Row).ART_Nom = Txt

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.ART_Num
                ' An article number equal to TabCorp_BeforeEditValue ends the method here: the
                ' line keeps its ART_ID and nothing is redrawn. The cursor is reset first because
                ' Exit Sub skips the reset at the end of the method.
                If TabCorp_BeforeEditValue = TabCorp.Item(Row, Col) Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Txt = TabCorp.Item(Row, Col)
                ' Capped at 50 characters, against 255 for the name and custom columns.
                If Len(Txt) > 50 Then
                    Txt = Mid(Txt, 1, 50)
                End If
                Lignes(Row).ART_Num = Txt
                ' A typed number clears ART_ID to 0, so the line no longer refers to its earlier
                ' article. For an Article line, the Qte case would then call GetPuHT with id 0.
                Lignes(Row).ART_ID = 0
                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                If Raffraichir = True Then Raffraichir_Total = True


            Case eTabCorp_TypeColonne.ColPerso
                Txt = TabCorp.Item(Row, Col)
                ' Same 255-character cap as the article name; the text goes to
                ' Lignes(Row).ColPerso with no further check.
                If Len(Txt) > 255 Then
                    Txt = Mid(Txt, 1, 255)
                End If
                Lignes(Row).ColPerso = Txt

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                If Raffraichir = True Then Raffraichir_Total = True

            ' Edits in hidden columns change no line data and request no refresh, though
            ' TabCorp_AfficherLigne still runs for the row.
            Case eTabCorp_TypeColonne.Hidden

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                If Raffraichir = True Then Raffraichir_Total = False

            Case eTabCorp_TypeColonne.MontantHT
                ' The converted cell is taken as the line's HT total after the discount; both
                ' paths below treat Montant_HT as already discounted.
                Montant_HT = FaireNombre(TabCorp.Item(Row, Col))

                Qte = Lignes(Row).Qte
                ' A zero quantity is replaced by 1 so the divisions by Qte below have a non-zero
                ' divisor. The substitute 1 is written back with the other fields, and the
                ' zero-total check further down may turn it back into 0.
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    ' HT path: the net total is grossed up by the discount, divided into a unit
                    ' price, then rebuilt from that price and the discount, so the stored total is
                    ' what PU_HT × Qte gives. In raw arithmetic, 27 with TxRemise −10 and Qte 3
                    ' gives 27 / 0.9 = 30, PU_HT 10, 10 × 3 = 30, then 30 × 0.9 = 27. TxRemise is
                    ' a signed percentage, and the discount cases below always store it as zero or
                    ' negative.
                    Montant_HT = FormatNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))
                    PU_HT = FormatNombre(Montant_HT / Qte)
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    ' TTC figures come from the rebuilt HT figures: at TxTVA 20, 27 HT gives 32.4
                    ' and PU_HT 10 gives PU_TTC 12.
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    ' In this path the HT discount is the gap between net and gross HT, and the
                    ' TTC discount adds tax to it. In raw arithmetic 27 − 30 = −3, then −3 + (−3 ×
                    ' 20 / 100) = −3.6. With TxRemise 0 the gap, and so both discounts, is 0.
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: the typed HT total is kept and tax is added to it. Unit prices are
                    ' the totals grossed up by the discount and divided by Qte. For HT 27, TxTVA
                    ' 20, TxRemise −10 and Qte 3, that gives TTC 32.4, PU_HT 27 / 0.9 / 3 = 10 and
                    ' PU_TTC 32.4 / 0.9 / 3 = 12.
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre((FaireNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)
                    PU_TTC = FaireNombre((FaireNombre(Montant_TTC / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        ' Discounts are the discounted total minus the undiscounted unit price
                        ' times quantity: 27 − 30 = −3 HT and 32.4 − 36 = −3.6 TTC. With no
                        ' discount rate they are set to exactly 0 instead of being computed.
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                ' Both paths end by writing the same eight fields to Lignes(Row), including the
                ' quantity used in the arithmetic. TxRemise and TxTVA are read here but not
                ' changed.
                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                ' A line left with a zero TTC total and a quantity of 1 is stored with quantity 0.
                ' This hides the substitute 1 on an empty line, and it also resets a real quantity
                ' of 1 when the total is zero.
                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                ' As in the other amount cases, both flags are raised when Raffraichir is True.
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.MontantTTC
                ' The converted cell is taken as the line's TTC total after the discount.
                Montant_TTC = FaireNombre(TabCorp.Item(Row, Col))

                Qte = Lignes(Row).Qte
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    ' HT path: tax is removed first, then the same rebuild as for a typed HT total
                    ' follows. In raw arithmetic, 32.4 at TxTVA 20 gives 27, and with TxRemise −10
                    ' and Qte 3 the rebuild yields PU_HT 10 and 27 HT. The TTC total is then
                    ' recomputed from that HT rather than kept as typed.
                    Montant_HT = FormatNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    Montant_HT = FormatNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))
                    PU_HT = FormatNombre(Montant_HT / Qte)
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))

                    TxTVA = Lignes(Row).TxTVA
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: the typed TTC total is kept and HT is backed out of it (32.4 at
                    ' 20% gives 27). Unit prices and discounts then follow the same formulas as
                    ' the HT-total case.
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre((FaireNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)
                    PU_TTC = FaireNombre((FaireNombre(Montant_TTC / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.MontantTVA
                ' The converted cell is the line's tax amount; the line's base is found by
                ' dividing it by the rate.
                Montant_TVA = FaireNombre(TabCorp.Item(Row, Col))

                Qte = Lignes(Row).Qte
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    ' At a rate of 0 no base can be derived from the tax, so the HT total is set
                    ' to 0 instead of dividing by zero. Otherwise 5.4 at 20% gives 5.4 × 100 / 20
                    ' = 27, the usual rebuild follows, and Montant_TVA is recomputed from the new
                    ' totals rather than kept as typed.
                    If TxTVA = 0 Then Montant_HT = 0 Else Montant_HT = FormatNombre(((Montant_TVA * 100) / TxTVA))
                    Montant_HT = FormatNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))
                    PU_HT = FormatNombre(Montant_HT / Qte)
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: base plus tax gives the total, for example 5.4 × 100 / 20 + 5.4 =
                    ' 32.4. At a rate of 0 the total is 0, and in raw arithmetic every amount
                    ' derived from it is 0 as well.
                    If TxTVA = 0 Then Montant_TTC = 0 Else Montant_TTC = FaireNombre(((Montant_TVA * 100) / TxTVA) + Montant_TVA)
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre((FaireNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)
                    PU_TTC = FaireNombre((FaireNombre(Montant_TTC / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                ' With a zero rate the total is 0, so a line at quantity 1, whether real or
                ' substituted, is stored with quantity 0 here.
                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.NumLigne
                'Le numero de ligne est calculé lors de l'affichage des lignes

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.PuHT
                ' The converted cell is the unit price before tax and before discount.
                PU_HT = FaireNombre(TabCorp.Item(Row, Col))

                Qte = Lignes(Row).Qte
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    Montant_HT = (PU_HT * Qte)
                    PU_HT = FormatNombre(Montant_HT / Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    ' The stored HT total is rebuilt from the unit price and the discount: PU_HT
                    ' 10, Qte 3 and TxRemise −10 give 30, then 27. TTC and the discounts follow
                    ' from it as in the other HT paths.
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: tax is added to the unit price first, and the TTC total is built
                    ' from it with the discount. HT is then backed out of that total, and PU_HT is
                    ' derived from the HT total, so it is stored as derived rather than as typed.
                    ' In raw arithmetic, 10 at 20% gives PU_TTC 12, then 12 × 3 = 36, 36 × 0.9 =
                    ' 32.4, HT 27, and PU_HT 27 / 0.9 / 3 = 10.
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))
                    Montant_TTC = FaireNombre(PU_TTC * Qte)
                    Montant_TTC = FaireNombre(Montant_TTC * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre(((Montant_HT / (1 + (Lignes(Row).TxRemise / 100))) / Qte))

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.PuTTC

                ' The converted cell is the unit price including tax and before discount.
                PU_TTC = FaireNombre(TabCorp.Item(Row, Col))

                Qte = Lignes(Row).Qte
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    ' HT path: tax is removed from the unit price and the rest follows the PuHT
                    ' case, so PU_TTC is then recomputed from the derived PU_HT. In raw
                    ' arithmetic, 12 at 20% gives PU_HT 10, and with Qte 3 and TxRemise −10 that
                    ' gives 27 HT, 32.4 TTC and PU_TTC 12.
                    PU_HT = FormatNombre(PU_TTC / (1 + (TxTVA / 100)))
                    Montant_HT = (PU_HT * Qte)
                    PU_HT = FormatNombre(Montant_HT / Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    TxTVA = Lignes(Row).TxTVA
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: the typed PU_TTC is kept and the totals are built from it, and
                    ' PU_HT is derived from the HT total as in the PuHT case.
                    Montant_TTC = FaireNombre(PU_TTC * Qte)
                    Montant_TTC = FaireNombre(Montant_TTC * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre(((Montant_HT / (1 + (Lignes(Row).TxRemise / 100))) / Qte))

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.Qte
                ' Unlike the other numeric cases, the typed quantity is used as it is: a 0 is not
                ' replaced by 1, and the zero-total quantity reset is not applied afterwards.
                Qte = FaireNombre(TabCorp.Item(Row, Col))

                TxTVA = Lignes(Row).TxTVA

                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    If Lignes(Row).Type = eFact_TypeLigne.Article Then
                        ' Article lines take their unit price from Art.GetPuHT with the line's
                        ' ART_ID and the new quantity, so a quantity change can change the price.
                        ' Other line types keep their stored PU_HT.
                        PU_HT = Art.GetPuHT(Lignes(Row).ART_ID, Qte)
                    Else
                        PU_HT = Lignes(Row).PUHT
                    End If

                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    ' Everything else derives from that PU_HT: 10 × 3 × 0.9 = 27 HT and 32.4 TTC
                    ' at 20%.
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    If Lignes(Row).Type = eFact_TypeLigne.Article Then
                        PU_HT = Art.GetPuHT(Lignes(Row).ART_ID, Qte)
                        ' TTC path: article lines get PU_TTC from the looked-up PU_HT and the
                        ' line's rate, while other lines keep both stored unit prices.
                        PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))
                    Else
                        PU_TTC = Lignes(Row).PUTTC
                        PU_HT = Lignes(Row).PUHT
                    End If

                    ' Totals are rebuilt from PU_TTC, Qte and the discount, and PU_HT is then
                    ' derived from the HT total.
                    Montant_TTC = FaireNombre(PU_TTC * Qte)
                    Montant_TTC = FaireNombre(Montant_TTC * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre(((Montant_HT / (1 + (Lignes(Row).TxRemise / 100))) / Qte))

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.RemiseHT
                ' A discount amount becomes a rate only when the stored unit price is non-zero,
                ' because the rate divides by Qte × PU_HT. Otherwise the line is left unchanged.
                If Lignes(Row).PUHT <> 0 Then

                    Montant_Remise_HT = FaireNombre(TabCorp.Item(Row, Col))
                    ' Discount amounts are kept negative: a positive entry is negated, so typing 3
                    ' or −3 gives the same result.
                    If Montant_Remise_HT > 0 Then Montant_Remise_HT = Montant_Remise_HT * -1

                    Qte = Lignes(Row).Qte
                    If Qte = 0 Then Qte = 1
                    TxTVA = Lignes(Row).TxTVA

                    If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                        PU_HT = Lignes(Row).PUHT
                        ' The rate is the discount as a percentage of the undiscounted HT total,
                        ' forced negative. In raw arithmetic, −3 with Qte 3 and PU_HT 10 gives
                        ' (−300 / 30) × −1 = 10, which is flipped to −10. It is written to
                        ' Lignes(Row).TxRemise before the rebuild because the following lines read
                        ' it back from there.
                        Tx_Remise = ((Montant_Remise_HT * 100) / (Qte * PU_HT)) * -1
                        If (Tx_Remise) > 0 Then Tx_Remise = Tx_Remise * (-1)
                        Lignes(Row).TxRemise = FaireNombre(Tx_Remise)
                        Montant_HT = (PU_HT * Qte)

                        Montant_HT = FormatNombre(PU_HT * Qte)
                        ' From here the HT path matches a typed discount rate: 30 × 0.9 = 27 HT.
                        ' Both discount amounts are then recomputed from the totals rather than
                        ' kept as typed.
                        Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                        Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                        PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                        'Remises
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    Else 'Normal, la facture est calculée sur le TTC
                        PU_TTC = Lignes(Row).PUTTC
                        PU_HT = Lignes(Row).PUHT
                        ' TTC path: the rate is measured against the HT unit price, then applied
                        ' to the TTC price total. PU_TTC 12, Qte 3 and a rate of −10 give 36 × 0.9
                        ' = 32.4 TTC and 27 HT.
                        Tx_Remise = FaireNombre((Montant_Remise_HT * 100) / (Qte * PU_HT)) * -1
                        If (Tx_Remise) > 0 Then Tx_Remise = Tx_Remise * (-1)
                        Lignes(Row).TxRemise = Tx_Remise
                        Montant_TTC = FaireNombre((PU_TTC * Qte) * (1 + (Lignes(Row).TxRemise / 100)))
                        Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                        ' Here the typed HT discount is stored as entered, after the sign flip,
                        ' and only the TTC discount is computed: 32.4 − 36 = −3.6.
                        If Montant_Remise_HT <> 0 Then
                            Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                        Else
                            Montant_Remise_TTC = 0
                        End If

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    End If

                    Lignes(Row).PUHT = PU_HT
                    Lignes(Row).Qte = Qte
                    Lignes(Row).MontantHT = Montant_HT
                    Lignes(Row).MontantTTC = Montant_TTC
                    Lignes(Row).PUTTC = PU_TTC
                    Lignes(Row).RemiseHT = Montant_Remise_HT
                    Lignes(Row).RemiseTTC = Montant_Remise_TTC
                    Lignes(Row).MontantTVA = Montant_TVA

                    If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                End If

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                ' These flags are set outside the PUHT check, so an edit refused on a zero-price
                ' line still requests both refreshes.
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.RemiseTTC
                ' Requires a strictly positive unit price, whereas the HT discount column accepts
                ' any non-zero one; a zero or negative PU_HT leaves the line untouched.
                If Lignes(Row).PUHT > 0 Then

                    TxTVA = Lignes(Row).TxTVA

                    Qte = Lignes(Row).Qte
                    If Qte = 0 Then Qte = 1

                    Montant_Remise_TTC = FaireNombre(TabCorp.Item(Row, Col))
                    ' Forced negative, as for the HT discount.
                    If Montant_Remise_TTC > 0 Then Montant_Remise_TTC = Montant_Remise_TTC * -1

                    If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                        PU_HT = Lignes(Row).PUHT
                        ' HT path: the TTC discount is converted to HT by removing tax, then
                        ' turned into a rate against the HT total. In raw arithmetic, −3.6 at 20%
                        ' gives −3, and with Qte 3 and PU_HT 10 that is a rate of −10. The line is
                        ' then rebuilt as for a typed rate.
                        Montant_Remise_HT = Montant_Remise_TTC / (1 + (TxTVA / 100))
                        Tx_Remise = ((Montant_Remise_HT * 100) / (Qte * PU_HT)) * -1
                        If (Tx_Remise) > 0 Then Tx_Remise = Tx_Remise * (-1)
                        Lignes(Row).TxRemise = FaireNombre(Tx_Remise)
                        Montant_HT = (PU_HT * Qte)

                        Montant_HT = FormatNombre(PU_HT * Qte)
                        Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                        Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                        PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                        'Remises
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    Else 'Normal, la facture est calculée sur le TTC
                        PU_TTC = Lignes(Row).PUTTC
                        PU_HT = Lignes(Row).PUHT
                        ' TTC path: the rate is measured against the TTC price total instead. −3.6
                        ' × 100 / (3 × 12) = −10 is negated to 10 and then forced back to −10.
                        Tx_Remise = FaireNombre((Montant_Remise_TTC * 100) / (Qte * PU_TTC)) * -1
                        If (Tx_Remise) > 0 Then Tx_Remise = Tx_Remise * (-1)
                        Lignes(Row).TxRemise = Tx_Remise
                        ' The TTC total is the undiscounted total plus the typed discount (36 +
                        ' −3.6 = 32.4). So here the typed TTC discount is kept, and the HT
                        ' discount is derived: 27 − 30 = −3.
                        Montant_TTC = (PU_TTC * Qte) + Montant_Remise_TTC
                        Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                        If Montant_Remise_TTC <> 0 Then
                            Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Else
                            Montant_Remise_HT = 0
                        End If

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    End If

                    Lignes(Row).PUHT = PU_HT
                    Lignes(Row).Qte = Qte
                    Lignes(Row).MontantHT = Montant_HT
                    Lignes(Row).MontantTTC = Montant_TTC
                    Lignes(Row).PUTTC = PU_TTC
                    Lignes(Row).RemiseHT = Montant_Remise_HT
                    Lignes(Row).RemiseTTC = Montant_Remise_TTC
                    Lignes(Row).MontantTVA = Montant_TVA

                    If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                End If

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.TxRemise
                ' The rate cell may carry spaces and a percent sign, which are removed before
                ' conversion. A positive rate is stored negative, so "10 %" becomes −10, the same
                ' sign the discount-amount cases write.
                Txt = TabCorp.Item(Row, Col)
                Txt = Replace(Txt, " ", "")
                Txt = Replace(Txt, "%", "")
                Tx_Remise = FaireNombre(Txt)
                If Tx_Remise > 0 Then Tx_Remise = Tx_Remise * -1

                Lignes(Row).TxRemise = Tx_Remise

                Qte = Lignes(Row).Qte
                If Qte = 0 Then Qte = 1
                TxTVA = Lignes(Row).TxTVA

                ' HT path: the stored PU_HT is the fixed point, and the new rate rebuilds totals
                ' and discounts from it. PU_HT 10, Qte 3 and −10 give 27 HT, 32.4 TTC, −3 and
                ' −3.6.
                If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                    PU_HT = Lignes(Row).PUHT
                    Montant_HT = FormatNombre(PU_HT * Qte)
                    Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                    PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                    'Remises
                    Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                    Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                Else 'Normal, la facture est calculée sur le TTC
                    ' TTC path: the stored PU_TTC is the fixed point instead, and PU_HT is derived
                    ' from the resulting HT total.
                    PU_TTC = Lignes(Row).PUTTC
                    Montant_TTC = FaireNombre(PU_TTC * Qte)
                    Montant_TTC = FaireNombre(Montant_TTC * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                    PU_HT = FaireNombre(((Montant_HT / (1 + (Lignes(Row).TxRemise / 100))) / Qte))

                    'Remises
                    If Lignes(Row).TxRemise <> 0 Then
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                    Else
                        Montant_Remise_HT = 0
                        Montant_Remise_TTC = 0
                    End If

                    'Montant TVA
                    Montant_TVA = Montant_TTC - Montant_HT

                End If

                Lignes(Row).PUHT = PU_HT
                Lignes(Row).Qte = Qte
                Lignes(Row).MontantHT = Montant_HT
                Lignes(Row).MontantTTC = Montant_TTC
                Lignes(Row).PUTTC = PU_TTC
                Lignes(Row).RemiseHT = Montant_Remise_HT
                Lignes(Row).RemiseTTC = Montant_Remise_TTC
                Lignes(Row).MontantTVA = Montant_TVA

                If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.TxTVA
                Dim tva As New clsTVA
                ' Choosing the Ajouter entry calls tva.Afficher and, when it returns True,
                ' TVA_Init. The line's rate and amounts are not touched in this branch.
                If TabCorp.Item(Row, Col) = "<Ajouter>" Then
                    If tva.Afficher = True Then TVA_Init()
                Else
                    ' A blank cell is passed to FaireNombre without the OptTVAForcer check that
                    ' non-blank cells go through.
                    If Trim(TabCorp.Item(Row, Col)) = "" Then
                        TxTVA = FaireNombre(Replace(TabCorp.Item(Row, Col), " %", ""))
                    Else
                        ' When OptTVAForcer is checked, any non-blank choice is replaced by
                        ' TxTVA_Defaut_dec, so the line gets the default rate whatever was picked.
                        If OptTVAForcer.Checked = True Then
                            TxTVA = TxTVA_Defaut_dec
                        Else
                            TxTVA = FaireNombre(Replace(TabCorp.Item(Row, Col), " %", ""))
                        End If
                    End If

                    Lignes(Row).TxTVA = TxTVA

                    'Calcul
                    Qte = Lignes(Row).Qte
                    If Qte = 0 Then Qte = 1

                    ' HT path: PU_HT stays fixed and the new rate changes only the tax-inclusive
                    ' figures. PU_HT 10, Qte 3 and −10 give 27 HT, then 32.4 TTC at 20% or 29.16
                    ' at 8%.
                    If IsDOC_CALC_HT = True Then 'La facture est calculée sur le HT
                        Montant_HT = Lignes(Row).MontantHT
                        PU_HT = Lignes(Row).PUHT
                        Montant_HT = FormatNombre(PU_HT * Qte)
                        Montant_HT = FormatNombre(Montant_HT * (1 + (Lignes(Row).TxRemise / 100)))
                        Montant_TTC = FaireNombre(Montant_HT * (1 + (TxTVA / 100)))
                        PU_TTC = FaireNombre(PU_HT * (1 + (TxTVA / 100)))

                        'Remises
                        Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                        Montant_Remise_TTC = FaireNombre(Montant_Remise_HT + ((Montant_Remise_HT * TxTVA) / 100))

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    Else 'Normal, la facture est calculée sur le TTC
                        ' TTC path: the stored TTC total stays fixed and HT is backed out at the
                        ' new rate, so a rate change moves the HT figures instead: 32.4 at 8%
                        ' gives 30 HT.
                        Montant_TTC = Lignes(Row).MontantTTC
                        Montant_HT = FaireNombre(Montant_TTC / (1 + (TxTVA / 100)))
                        PU_HT = FaireNombre((FaireNombre(Montant_HT / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)
                        PU_TTC = FaireNombre((FaireNombre(Montant_TTC / (1 + (Lignes(Row).TxRemise / 100)))) / Qte)

                        'Remises
                        If Lignes(Row).TxRemise <> 0 Then
                            Montant_Remise_HT = FaireNombre(Montant_HT - (PU_HT * Qte))
                            Montant_Remise_TTC = FaireNombre(Montant_TTC - (PU_TTC * Qte))
                        Else
                            Montant_Remise_HT = 0
                            Montant_Remise_TTC = 0
                        End If

                        'Montant TVA
                        Montant_TVA = Montant_TTC - Montant_HT

                    End If

                    Lignes(Row).TxTVA = TxTVA
                    Lignes(Row).PUHT = PU_HT
                    Lignes(Row).Qte = Qte
                    Lignes(Row).MontantHT = Montant_HT
                    Lignes(Row).MontantTTC = Montant_TTC
                    Lignes(Row).PUTTC = PU_TTC
                    Lignes(Row).RemiseHT = Montant_Remise_HT
                    Lignes(Row).RemiseTTC = Montant_Remise_TTC
                    Lignes(Row).MontantTVA = Montant_TVA
                    If Lignes(Row).MontantTTC = 0 And Lignes(Row).Qte = 1 Then Lignes(Row).Qte = 0

                End If
                tva = Nothing
                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = True
                ' A rate change redraws the line's amounts and asks for the invoice total
                ' to be refreshed.
                If Raffraichir = True Then Raffraichir_Total = True

            Case eTabCorp_TypeColonne.Unite
                Txt = TabCorp.Item(Row, Col)
                ' The Ajouter entry calls clsUnite.Afficher and, on True, reloads this column's
                ' combo list from ChargeComboFlex. The line's Unite keeps its previous value.
                If Txt = "<Ajouter>" Then
                    Dim Unite As New clsUnite
                    If Unite.Afficher = True Then
                        Me.TabCorp.ColComboList(Col) = Unite.ChargeComboFlex
                    End If
                    Unite = Nothing
                Else
                    ' Any other entry becomes the line's unit, capped at 50 characters.
                    If Len(Txt) > 50 Then
                        Txt = Mid(Txt, 1, 50)
                    End If
                    Lignes(Row).Unite = Txt

                End If

                'Raffraichir
                If Raffraichir = True Then Raffraichir_Montants = False
                ' A unit change requests neither refresh, like the hidden columns.
                If Raffraichir = True Then Raffraichir_Total = False

        End Select

        'Affichage
        TabCorp_AfficherLigne(Row, Raffraichir_Montants, Raffraichir_Total)

        ' Reached after TabCorp_AfficherLigne has redrawn the row with the chosen flags. Every
        ' case except an unchanged article number gets here, and the wait cursor set earlier is
        ' cleared next.
        Art = Nothing
        'Curseur
        Me.Cursor = Cursors.Default

    End Sub

End Class
