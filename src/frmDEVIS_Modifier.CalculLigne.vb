' Recalculates one quote line after a cell of the TabCorp grid has been edited, then asks
' TabCorp_AfficherLigne to redraw it. The edited column's type picks the branch: text columns are
' copied into Lignes(Row) with a length cap, while the amount, unit price, quantity, discount and
' VAT columns rebuild all eight money fields of the line from the edited value and the line's
' stored quantity, discount rate and VAT rate. IsDOC_CALC_HT chooses between a computation driven
' by the HT unit price and one driven by the TTC unit price. Discount entries are forced negative,
' so the factor (1 + TxRemise / 100) lowers a total. The Raffraichir argument decides whether the
' line and the document totals are redrawn.
Partial Public Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and Col identify the edited cell of TabCorp, and Lignes(Row) holds the line's stored
    ''' values, which are both read and overwritten. When Raffraichir is False both refresh flags
    ''' stay False, so TabCorp_AfficherLigne is still called but is told to redraw neither the line
    ''' nor the totals.
    ''' </summary>
    Private Sub TabCorp_AfterEdit_Raffraichir(ByVal Row As Integer, ByVal Col As Integer, Optional ByVal Raffraichir As Boolean = True)

        ' Any runtime error moves on to the next statement instead of leaving the method, so the
        ' cursor reset at the end is still reached.
        On Error Resume Next
        Dim PuHT_dec As Decimal
        Dim Qte_dec As Decimal
        Dim TotATTC_dec As Decimal                           ' Montant total TTC (avant REMISE Globable)
        Dim TxTVA_dec As Decimal                            ' Txx de TVA
        Dim Montant_HT_dec As Decimal                       ' Montant total HT (avec REMISE et après CUMULE REMISE par Ligne) )        (FIN D'AFFICHAGE)
        Dim TVA_Aff_dec As Decimal                          ' Montant total TVA (avec REMISE et après CUMULE avec REMISE par Ligne) )  (FIN D'AFFICHAGE)
        Dim RemiseHT_dec As Decimal
        Dim RemiseTTC_dec As Decimal
        ' Discount rate in percent; the discount branches always store it as zero or negative.
        Dim TxRemise_dec As Decimal
        Dim Puttc_dec As Decimal
        Dim TabCorp_Bouton As sTabCorp_Bouton
        Dim BoutonRect As Rectangle
        Dim NumCol As Integer
        Dim LabImageFond As Label
        Dim ValeurStr As String
        ' Used only by the quantity branch, to look up an article's HT unit price for the new
        ' quantity; released at the end.
        Dim a As clsArt
        ' Both flags are passed to TabCorp_AfficherLigne: the first asks for the line's cells to
        ' be redrawn, the second for the document totals. Each branch sets them only when
        ' Raffraichir is True.
        Dim Boolean_Raffraichir_Ligne As Boolean
        Dim Boolean_Raffraichir_Global As Boolean

        ' ########################################################################################
        ' ON AFFICHE la CASE de sélection si présente
        ' ########################################################################################
        If Row = 1 Then
            ' For edits on row 1, every Label in TabCorp whose Tag is an sTabCorp_Bouton is
            ' examined. The one whose stored Row and Col match the edited cell is made visible,
            ' and labels for other cells are left as they are.
            LabImageFond = New Label
            TabCorp_Bouton = New sTabCorp_Bouton
            BoutonRect = New Rectangle

            For NumCol = 0 To TabCorp.Controls.Count - 1
                If IsNothing(TabCorp.Controls(NumCol)) = False Then
                    If (TabCorp.Controls(NumCol).GetType Is LabImageFond.GetType()) Then
                        LabImageFond = TabCorp.Controls(NumCol)
                        ' Only labels tagged with an sTabCorp_Bouton are treated as cell buttons;
                        ' other labels in the grid are passed over.
                        If (LabImageFond.Tag.GetType Is TabCorp_Bouton.GetType()) Then
                            TabCorp_Bouton = LabImageFond.Tag
                            BoutonRect = TabCorp.GetCellRect(TabCorp_Bouton.Row, TabCorp_Bouton.Col, False)
                            If (TabCorp_Bouton.Col = Col And TabCorp_Bouton.Row = Row) Then
                                LabImageFond.Visible = True
                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' ########################################################################################
        ' On charge la NOUVELLE VALEUR : PAR RAPPORT A CE QUI ETAIT AVANT L'EDITION
        ' ########################################################################################
        a = New clsArt
        Boolean_Raffraichir_Ligne = False
        Boolean_Raffraichir_Global = False

        ' The wait cursor stays until the end of the method. The early exit for an unchanged
        ' article number restores the cursor itself, because it skips the final reset.
        Me.Cursor = Cursors.WaitCursor
        ' Without a VAT column the user cannot pick a rate, so every line that is neither a
        ' subtotal nor an article gets TxTVA_Defaut_dec before any computation. Article lines keep
        ' the rate they already carry.
        If (isColTVA = False) Then
            If (Lignes(Row).SousTotal = False) Then
                If (Lignes(Row).Type <> eDEVIS_TypeLigne.Article) Then
                    Lignes(Row).TxTVA = TxTVA_Defaut_dec
                End If
            End If
        End If

        ' The edited column's type picks the branch. The amount branches share one shape: parse
        ' the entry, substitute 1 for a zero quantity so the divisions work, compute the eight
        ' money fields in HT or TTC mode, write them to Lignes(Row), then set the refresh flags.
        Select Case (TabCorp_Structure(Col).Type)

            Case eTabCorp_TypeColonne.ART_Nom
                ' The text is cut to 255 characters before it is stored. Only the totals are
                ' flagged for refresh, not the line.
                ValeurStr = CType(TabCorp(Row, Col), String)
                If (Len(ValeurStr) > 255) Then ValeurStr = Mid(ValeurStr, 1, 255)

                Lignes(Row).ART_Nom = ValeurStr

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True
            Case eTabCorp_TypeColonne.ART_Num
                ' On contrôle que la valeur a évolué
                If (TabCorp_BeforeEditValue = TabCorp(Row, Col)) Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ValeurStr = CType(TabCorp(Row, Col), String)
                If (Len(ValeurStr) > 50) Then ValeurStr = Mid(ValeurStr, 1, 50)

                Lignes(Row).ART_Num = ValeurStr
                ' A typed number is not tied to the previously linked article, so ART_ID is reset
                ' to 0. The quantity branch later passes this ART_ID to GetPuHT for article lines.
                Lignes(Row).ART_ID = 0

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.ColPerso
                ' The free column text is capped at 255 characters, like the article name.
                ValeurStr = CType(TabCorp(Row, Col), String)
                If (Len(ValeurStr) > 255) Then ValeurStr = Mid(ValeurStr, 1, 255)

                Lignes(Row).ColPerso = ValeurStr

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            ' Editing a hidden column changes nothing on the line, and neither the line nor the
            ' totals are redrawn.
            Case eTabCorp_TypeColonne.Hidden

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = False

            Case eTabCorp_TypeColonne.MontantHT
                ' The entered HT total already includes the line discount.
                Montant_HT_dec = FaireNombre(TabCorp(Row, Col))
                Qte_dec = Lignes(Row).Qte

                ' A zero quantity is replaced by 1 so the divisions below succeed. The check after
                ' the write-back turns it back to 0 when the line ends with no TTC amount.
                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    ' HT mode works back to the unit price: the total is divided by the discount
                    ' factor to undo the discount, divided by the quantity, then multiplied back.
                    ' Example, before any change by FormatNombre or FaireNombre: entered 27 with
                    ' TxRemise -10, Qte 3 and TxTVA 20 gives 27 / 0.9 = 30, PuHT 10, total 30 ×
                    ' 0.9 = 27, TTC 32.4, PuTTC 12, RemiseHT 27 - 30 = -3, RemiseTTC -3.6 and TVA
                    ' 5.4.
                    Montant_HT_dec = FormatNombre(Montant_HT_dec / (1 + (Lignes(Row).TxRemise / 100)))     ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    PuHT_dec = FormatNombre(Montant_HT_dec / Qte_dec)
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)   'arrondi
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + (Lignes(Row).TxRemise / 100)))     ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + (TxTVA_dec / 100)))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + (TxTVA_dec / 100)))

                    ' The discount amount is the discounted total minus the undiscounted one, so
                    ' it comes out negative for a discount. Its TTC form adds VAT at the line
                    ' rate.
                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre((RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100))

                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec

                Else
                    ' TTC mode keeps the entered HT total and adds VAT to get the TTC total. Both
                    ' unit prices come from undoing the discount and dividing by the quantity.
                    ' With the same numbers, 27 gives TTC 32.4, PuHT 10 and PuTTC 12.
                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + (TxTVA_dec / 100)))     'TTC Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    PuHT_dec = FaireNombre(FaireNombre(Montant_HT_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)
                    Puttc_dec = FaireNombre(FaireNombre(TotATTC_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)

                    ' With a zero rate, the discount amounts are set to zero directly instead of
                    ' being taken as a difference of computed values.
                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If


                ' All the money fields are overwritten together so the line stays consistent. Qte
                ' receives the quantity actually used, which may be the substituted 1.
                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                ' A line whose TTC total is zero and whose quantity is 1 is given quantity 0. This
                ' undoes the earlier substitution for an empty quantity, and it applies just the
                ' same when 1 was the real quantity.
                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.MontantTTC
                ' The entered TTC total includes both VAT and the line discount.
                TotATTC_dec = FaireNombre(TabCorp(Row, Col))
                Qte_dec = Lignes(Row).Qte

                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    ' HT mode strips VAT first and then continues as for an entered HT total. For
                    ' example, 32.4 at 20 % VAT gives 27, then 30 and PuHT 10 with Qte 3 and
                    ' TxRemise -10, ending with the same fields as that branch.
                    Montant_HT_dec = FormatNombre(TotATTC_dec / (1 + TxTVA_dec / 100))          ' TTC Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    Montant_HT_dec = FormatNombre(Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100))    ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    PuHT_dec = FormatNombre(Montant_HT_dec / Qte_dec)
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)   'arrondi
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))    ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TxTVA_dec = Lignes(Row).TxTVA
                    ' TTC and PuTTC are recomputed from the rebuilt HT figures rather than kept as
                    ' entered.
                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                Else
                    ' TTC mode keeps the entered TTC total and gets the HT total by removing VAT.
                    ' The unit prices come from undoing the discount and dividing by the quantity.
                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + (TxTVA_dec / 100)))
                    PuHT_dec = FaireNombre(FaireNombre(Montant_HT_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)
                    Puttc_dec = FaireNombre(FaireNombre(TotATTC_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)

                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.MontantTVA
                ' The entered VAT amount is turned into a base by dividing by the rate. A zero
                ' rate cannot give a base, so the total is set to zero and the rest of the line
                ' follows from that.
                TVA_Aff_dec = FaireNombre(TabCorp(Row, Col))
                Qte_dec = Lignes(Row).Qte

                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    If (TxTVA_dec = Decimal.Zero) Then
                        Montant_HT_dec = Decimal.Zero
                    Else
                        ' Example: VAT 5.4 at 20 % gives 5.4 × 100 / 20 = 27 HT. After that the
                        ' steps match those of the HT-total branch.
                        Montant_HT_dec = FormatNombre(TVA_Aff_dec * 100 / TxTVA_dec)
                    End If

                    Montant_HT_dec = FormatNombre(Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100))    ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    PuHT_dec = FormatNombre(Montant_HT_dec / Qte_dec)
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)   'arrondi
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))    ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TxTVA_dec = Lignes(Row).TxTVA
                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                Else
                    If (TxTVA_dec = Decimal.Zero) Then
                        TotATTC_dec = Decimal.Zero
                    Else
                        ' TTC mode rebuilds the TTC total as base plus VAT: 5.4 × 100 / 20 + 5.4 =
                        ' 32.4. It then proceeds as for an entered TTC total.
                        TotATTC_dec = FaireNombre(((TVA_Aff_dec * 100) / TxTVA_dec) + TVA_Aff_dec)    'TTC Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    End If

                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + (TxTVA_dec / 100)))
                    PuHT_dec = FaireNombre(FaireNombre(Montant_HT_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)
                    Puttc_dec = FaireNombre(FaireNombre(TotATTC_dec / (1 + (Lignes(Row).TxRemise / 100))) / Qte_dec)

                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            ' A line-number edit stores nothing; only the totals are redrawn.
            Case eTabCorp_TypeColonne.NumLigne

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.PuHT
                ' The entered unit price excludes both VAT and the discount.
                PuHT_dec = FaireNombre(TabCorp(Row, Col))
                Qte_dec = Lignes(Row).Qte

                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    ' HT mode rebuilds the total from the unit price passed through FormatNombre
                    ' and then applies the discount factor. PuHT 10, Qte 3 and TxRemise -10 give
                    ' 27 HT and, at 20 % VAT, 32.4 TTC.
                    Montant_HT_dec = PuHT_dec * Qte_dec
                    PuHT_dec = FormatNombre(Montant_HT_dec / Qte_dec)
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TxTVA_dec = Lignes(Row).TxTVA
                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                Else
                    ' TTC mode goes through the TTC unit price. PuTTC comes from PuHT and the
                    ' rate, the TTC total includes the discount, and the HT total comes from the
                    ' TTC total. PuHT is then recomputed from that HT total rather than kept as
                    ' entered.
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))
                    TotATTC_dec = FaireNombre(Puttc_dec * Qte_dec)
                    TotATTC_dec = FaireNombre(TotATTC_dec * (1 + Lignes(Row).TxRemise / 100))
                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))
                    PuHT_dec = FaireNombre((Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)
                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.PuTTC
                ' The entered unit price includes VAT but not the discount.
                Puttc_dec = FaireNombre(TabCorp(Row, Col))
                Qte_dec = Lignes(Row).Qte

                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    ' HT mode converts it to an HT unit price first (12 at 20 % gives 10). The
                    ' total is then built as in the PuHT branch.
                    PuHT_dec = FormatNombre(Puttc_dec / (1 + TxTVA_dec / 100))
                    Montant_HT_dec = PuHT_dec * Qte_dec
                    PuHT_dec = FormatNombre(Montant_HT_dec / Qte_dec)
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + (Lignes(Row).TxRemise / 100)))
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TxTVA_dec = Lignes(Row).TxTVA
                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                Else
                    ' TTC mode keeps the entered PuTTC. The total is PuTTC × Qte × the discount
                    ' factor, the HT total comes from the TTC total, and PuHT comes from the HT
                    ' total.
                    TotATTC_dec = FaireNombre(Puttc_dec * Qte_dec)
                    TotATTC_dec = FaireNombre(TotATTC_dec * (1 + Lignes(Row).TxRemise / 100))
                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))
                    PuHT_dec = FaireNombre((Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)

                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.Qte

                'prio : code identique à PxTTC
                Qte_dec = FaireNombre(TabCorp(Row, Col))

                TxTVA_dec = Lignes(Row).TxTVA
                If (IsDOC_CALC_HT = True) Then
                    ' For article lines, the HT unit price is fetched again through GetPuHT with
                    ' the line's ART_ID and the new quantity. Other lines keep their stored PUHT.
                    If (Lignes(Row).Type = eDEVIS_TypeLigne.Article) Then
                        PuHT_dec = a.GetPuHT(Lignes(Row).ART_ID, Qte_dec)  'On prend le PuHT en fonction de la quantité car les prix peuvent varier
                    Else
                        PuHT_dec = Lignes(Row).PUHT
                    End If

                    ' Example: PuHT 10, new Qte 5, TxRemise -10 and TxTVA 20 give 50, then 45 HT,
                    ' 54 TTC, PuTTC 12, RemiseHT -5, RemiseTTC -6 and TVA 9.
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)   'arrondi
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec

                Else
                    ' In TTC mode, article lines derive PuTTC from the fetched PuHT, while other
                    ' lines keep their stored PUTTC and PUHT. The totals then follow from PuTTC as
                    ' in the PuTTC branch.
                    If (Lignes(Row).Type = eDEVIS_TypeLigne.Article) Then
                        PuHT_dec = a.GetPuHT(Lignes(Row).ART_ID, Qte_dec)  'On prend le PuHT en fonction de la quantité car les prix peuvent varier

                        Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))
                    Else
                        Puttc_dec = Lignes(Row).PUTTC
                        PuHT_dec = Lignes(Row).PUHT

                    End If

                    TotATTC_dec = FaireNombre(Puttc_dec * Qte_dec)
                    TotATTC_dec = FaireNombre(TotATTC_dec * (1 + Lignes(Row).TxRemise / 100))

                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))

                    PuHT_dec = FaireNombre((Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)

                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.RemiseHT
                ' SI PU HT donc si ARTICLE ou si NON IMPORTE si dans la LIGNE TAMPON
                If (Lignes(Row).PUHT <> Decimal.Zero) Then


                    RemiseHT_dec = FaireNombre(TabCorp(Row, Col))                       '  RemiseHT_dec : AVEC REMISE
                    ' A positive entry is made negative, so entering 6 or -6 both mean a discount
                    ' of 6.
                    If (RemiseHT_dec > Decimal.Zero) Then RemiseHT_dec = RemiseHT_dec * -1   'On affiche POSITIF mais c'est TOUJOURS une REMISE !!!!
                    Qte_dec = Lignes(Row).Qte
                    If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One
                    TxTVA_dec = Lignes(Row).TxTVA
                    If (IsDOC_CALC_HT = True) Then
                        PuHT_dec = Lignes(Row).PUHT
                        ' The amount is turned into a rate of the undiscounted total and forced
                        ' negative. Example: -6 on PuHT 10 × Qte 3 gives -600 / 30 = -20, which
                        ' times -1 is 20 and is then forced to -20. The HT total becomes 30 × 0.8
                        ' = 24, and RemiseHT is recomputed as 24 - 30 = -6.
                        TxRemise_dec = ((RemiseHT_dec * 100) / (Qte_dec * PuHT_dec)) * -1   'si NOMBRE NEG  car remise alors que ces nombres sont positifs 
                        If (TxRemise_dec > Decimal.Zero) Then TxRemise_dec = TxRemise_dec * -1
                        Lignes(Row).TxRemise = FaireNombre(TxRemise_dec)
                        Montant_HT_dec = PuHT_dec * Qte_dec
                        Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                        Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                        TxTVA_dec = Lignes(Row).TxTVA
                        TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                        Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                        RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                        RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    Else
                        ' TTC mode keeps both stored unit prices and computes the rate the same
                        ' way from the HT figures. The TTC total is rebuilt from PuTTC, and
                        ' RemiseHT is stored as entered (negated) rather than recomputed.
                        Puttc_dec = Lignes(Row).PUTTC
                        PuHT_dec = Lignes(Row).PUHT

                        TxRemise_dec = (FaireNombre((RemiseHT_dec * 100) / (Qte_dec * PuHT_dec))) * -1   'si NOMBRE NEG  car remise alors que ces nombres sont positifs 
                        If (TxRemise_dec > Decimal.Zero) Then TxRemise_dec = TxRemise_dec * -1
                        Lignes(Row).TxRemise = TxRemise_dec

                        ' The TTC total is PuTTC × Qte scaled by the new rate. For example, 12 × 3
                        ' × 0.8 = 28.8 at a rate of -20.
                        TotATTC_dec = FaireNombre((Puttc_dec * Qte_dec) * (1 + Lignes(Row).TxRemise / 100))
                        Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))

                        ' A zero entry gives a zero TTC discount directly.
                        If (RemiseHT_dec <> Decimal.Zero) Then
                            RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                        Else
                            RemiseTTC_dec = Decimal.Zero
                        End If
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    End If

                    Lignes(Row).PUHT = PuHT_dec
                    Lignes(Row).Qte = Qte_dec
                    Lignes(Row).MontantHT = Montant_HT_dec
                    Lignes(Row).MontantTTC = TotATTC_dec
                    Lignes(Row).PUTTC = Puttc_dec
                    Lignes(Row).RemiseHT = RemiseHT_dec
                    Lignes(Row).RemiseTTC = RemiseTTC_dec
                    Lignes(Row).MontantTVA = TVA_Aff_dec

                    If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero
                End If

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.RemiseTTC
                ' SI PU ttc donc si ARTICLE ou si NON IMPORTE si dans la LIGNE TAMPON
                If (Lignes(Row).PUHT > Decimal.Zero) Then

                    TxTVA_dec = Lignes(Row).TxTVA
                    Qte_dec = Lignes(Row).Qte
                    If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                    RemiseTTC_dec = FaireNombre(TabCorp(Row, Col))
                    If (RemiseTTC_dec > Decimal.Zero) Then RemiseTTC_dec = RemiseTTC_dec * -1   'On affiche POSITIF mais c'est TOUJOURS une REMISE !!!!
                    If (IsDOC_CALC_HT = True) Then
                        PuHT_dec = Lignes(Row).PUHT
                        ' HT mode converts the TTC discount to HT by removing VAT and then
                        ' proceeds as the RemiseHT branch does. For example, -7.2 at 20 % gives -6
                        ' HT, a rate of -20 on 30, an HT total of 24 and a TTC total of 28.8.
                        RemiseHT_dec = RemiseTTC_dec / (1 + (TxTVA_dec / 100))
                        TxRemise_dec = ((RemiseHT_dec * 100) / (Qte_dec * PuHT_dec)) * -1   'si NOMBRE NEG  car remise alors que ces nombres sont positifs 
                        If (TxRemise_dec > Decimal.Zero) Then TxRemise_dec = TxRemise_dec * -1  'si NOMBRE POSITIF car remise alors que ces nombres doivent être negatifs 
                        Lignes(Row).TxRemise = FaireNombre(TxRemise_dec)
                        Montant_HT_dec = PuHT_dec * Qte_dec
                        Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                        Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                        TxTVA_dec = Lignes(Row).TxTVA
                        TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                        Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                        RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                        RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    Else
                        Puttc_dec = Lignes(Row).PUTTC
                        PuHT_dec = Lignes(Row).PUHT

                        ' TTC mode takes the rate against the undiscounted TTC total PuTTC × Qte.
                        ' Example: PuTTC 12, Qte 3 and a discount of -7.2 give -720 / 36 = -20,
                        ' which is stored as -20.
                        TxRemise_dec = (FaireNombre((RemiseTTC_dec * 100) / (Qte_dec * Puttc_dec))) * -1   'si NOMBRE NEG  car remise alors que ces nombres sont positifs 
                        If (TxRemise_dec > Decimal.Zero) Then TxRemise_dec = TxRemise_dec * -1
                        Lignes(Row).TxRemise = TxRemise_dec

                        ' The TTC total here is the plain sum of the undiscounted TTC total and
                        ' the entered discount (36 - 7.2 = 28.8), not a product with the rate.
                        TotATTC_dec = (Puttc_dec * Qte_dec) + RemiseTTC_dec
                        Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))
                        ' RemiseHT is the HT total minus PuHT × Qte, for example 24 - 30 = -6. It
                        ' is zero when no discount was entered.
                        If (RemiseTTC_dec <> Decimal.Zero) Then
                            RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        Else
                            RemiseHT_dec = Decimal.Zero
                        End If
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    End If

                    Lignes(Row).PUHT = PuHT_dec
                    Lignes(Row).Qte = Qte_dec
                    Lignes(Row).MontantHT = Montant_HT_dec
                    Lignes(Row).MontantTTC = TotATTC_dec
                    Lignes(Row).PUTTC = Puttc_dec
                    Lignes(Row).RemiseHT = RemiseHT_dec
                    Lignes(Row).RemiseTTC = RemiseTTC_dec
                    Lignes(Row).MontantTVA = TVA_Aff_dec
                    If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero


                End If

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.TxRemise
                ' Spaces and the percent sign are removed before parsing, so "15 %" reads as 15,
                ' which is then stored as -15.
                ValeurStr = CType(TabCorp(Row, Col), String)
                ValeurStr = Replace(ValeurStr, " ", "")
                ValeurStr = Replace(ValeurStr, "%", "")
                TxRemise_dec = FaireNombre(ValeurStr)
                If (TxRemise_dec > Decimal.Zero) Then TxRemise_dec = TxRemise_dec * -1   'si NOMBRE NEG  car remise alors que ces nombres sont positifs 
                Lignes(Row).TxRemise = TxRemise_dec

                Qte_dec = Lignes(Row).Qte
                If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One
                TxTVA_dec = Lignes(Row).TxTVA
                ' HT mode recomputes from the stored PUHT. For example, 10 × 3 = 30, times 0.85 =
                ' 25.5 HT, which gives 30.6 TTC, RemiseHT -4.5 and RemiseTTC -5.4 at 20 % VAT.
                If (IsDOC_CALC_HT = True) Then
                    PuHT_dec = Lignes(Row).PUHT
                    Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                    Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                    TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                    Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                    RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                    RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                Else
                    ' TTC mode recomputes from the stored PUTTC. HT comes from the TTC total, and
                    ' PUHT comes from the HT total.
                    Puttc_dec = Lignes(Row).PUTTC

                    TotATTC_dec = FaireNombre(Puttc_dec * Qte_dec)
                    TotATTC_dec = FaireNombre(TotATTC_dec * (1 + Lignes(Row).TxRemise / 100))

                    Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))

                    PuHT_dec = FaireNombre((Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)
                    If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                        RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                        RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                    Else
                        RemiseHT_dec = Decimal.Zero
                        RemiseTTC_dec = Decimal.Zero
                    End If
                    TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                End If

                Lignes(Row).PUHT = PuHT_dec
                Lignes(Row).Qte = Qte_dec
                Lignes(Row).MontantHT = Montant_HT_dec
                Lignes(Row).MontantTTC = TotATTC_dec
                Lignes(Row).PUTTC = Puttc_dec
                Lignes(Row).RemiseHT = RemiseHT_dec
                Lignes(Row).RemiseTTC = RemiseTTC_dec
                Lignes(Row).MontantTVA = TVA_Aff_dec
                If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True


            ' Choosing the "<Ajouter>" entry opens the VAT dialog, and the rate list is reloaded
            ' through TVA_Init when the dialog returns True. The line itself is not changed in
            ' that case.
            Case eTabCorp_TypeColonne.TxTVA
                Dim TVA As clsTVA
                TVA = New clsTVA

                If (TabCorp(Row, Col) = "<Ajouter>") Then
                    If (TVA.Afficher()) Then TVA_Init()
                Else
                    ' A blank cell is parsed as typed. A non-blank cell is replaced by
                    ' TxTVA_Defaut_dec when OptTVAForcer is checked.
                    If (Trim(TabCorp(Row, Col)) = "") Then
                        TxTVA_dec = FaireNombre(Replace(TabCorp(Row, Col), " %", ""))
                    Else
                        If (OptTVAForcer.Checked) Then
                            TxTVA_dec = TxTVA_Defaut_dec
                        Else
                            TxTVA_dec = FaireNombre(Replace(TabCorp(Row, Col), " %", ""))
                        End If
                    End If

                    ' The rate is stored before the recomputation and stored again with the other
                    ' results.
                    Lignes(Row).TxTVA = TxTVA_dec

                    Qte_dec = Lignes(Row).Qte

                    If (Qte_dec = Decimal.Zero) Then Qte_dec = Decimal.One

                    ' HT mode keeps the unit price and recomputes the totals with the new rate.
                    ' The stored MontantHT read first is replaced by PUHT × Qte with the discount
                    ' applied.
                    If (IsDOC_CALC_HT = True) Then
                        Montant_HT_dec = Lignes(Row).MontantHT
                        PuHT_dec = Lignes(Row).PUHT

                        Montant_HT_dec = FormatNombre(PuHT_dec * Qte_dec)
                        Montant_HT_dec = FormatNombre(Montant_HT_dec * (1 + Lignes(Row).TxRemise / 100))  ' HT Hors Remise unitaire ( on enlève la remise globale pour PxT )

                        TotATTC_dec = FaireNombre(Montant_HT_dec * (1 + TxTVA_dec / 100))
                        Puttc_dec = FaireNombre(PuHT_dec * (1 + TxTVA_dec / 100))

                        RemiseHT_dec = FaireNombre(Montant_HT_dec - (PuHT_dec * Qte_dec))
                        RemiseTTC_dec = FaireNombre(RemiseHT_dec + RemiseHT_dec * TxTVA_dec / 100)
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    Else
                        ' TTC mode keeps the stored TTC total and splits it with the new rate, so
                        ' the HT figures change. For example, TTC 120 gives 100 HT at 20 %, and
                        ' 109.09... at 10 % before FaireNombre.
                        TotATTC_dec = Lignes(Row).MontantTTC
                        Montant_HT_dec = FaireNombre(TotATTC_dec / (1 + TxTVA_dec / 100))
                        PuHT_dec = FaireNombre(FaireNombre(Montant_HT_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)
                        Puttc_dec = FaireNombre(FaireNombre(TotATTC_dec / (1 + Lignes(Row).TxRemise / 100)) / Qte_dec)

                        If (Lignes(Row).TxRemise <> Decimal.Zero) Then
                            RemiseHT_dec = FaireNombre(Montant_HT_dec - ((PuHT_dec * Qte_dec)))
                            RemiseTTC_dec = FaireNombre(TotATTC_dec - ((Puttc_dec * Qte_dec)))
                        Else
                            RemiseHT_dec = Decimal.Zero
                            RemiseTTC_dec = Decimal.Zero
                        End If
                        TVA_Aff_dec = TotATTC_dec - Montant_HT_dec
                    End If

                    Lignes(Row).TxTVA = TxTVA_dec
                    Lignes(Row).PUHT = PuHT_dec
                    Lignes(Row).Qte = Qte_dec
                    Lignes(Row).MontantHT = Montant_HT_dec
                    Lignes(Row).MontantTTC = TotATTC_dec
                    Lignes(Row).PUTTC = Puttc_dec
                    Lignes(Row).RemiseHT = RemiseHT_dec
                    Lignes(Row).RemiseTTC = RemiseTTC_dec
                    Lignes(Row).MontantTVA = TVA_Aff_dec

                    If (Lignes(Row).MontantTTC = Decimal.Zero And Lignes(Row).Qte = Decimal.One) Then Lignes(Row).Qte = Decimal.Zero

                End If
                TVA = Nothing

                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = True
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = True

            Case eTabCorp_TypeColonne.Unite
                ' The "<Ajouter>" entry opens the unit dialog and, if it returns True, reloads
                ' this column's drop-down from ChargeComboFlex. Any other value is capped at 50
                ' characters and stored.
                ValeurStr = CType(TabCorp(Row, Col), String)
                If (ValeurStr = "<Ajouter>") Then
                    Dim Unite As clsUnite
                    Unite = New clsUnite
                    If (Unite.Afficher()) Then TabCorp.ColComboList(Col) = Unite.ChargeComboFlex
                    Unite = Nothing
                Else
                    If (Len(ValeurStr) > 50) Then ValeurStr = Mid(ValeurStr, 1, 50)
                    Lignes(Row).Unite = ValeurStr
                End If

                ' A unit change redraws neither the line nor the totals.
                If (Raffraichir = True) Then Boolean_Raffraichir_Ligne = False
                If (Raffraichir = True) Then Boolean_Raffraichir_Global = False

        End Select

        ' ########################################################################################
        ' ON MET A JOUR LE AFFICHAGE
        ' ########################################################################################

        TabCorp_AfficherLigne(Row, Boolean_Raffraichir_Ligne, Boolean_Raffraichir_Global)

        ' ########################################################################################
        ' ON FINIT
        ' ########################################################################################
        a = Nothing
        ' The row has been redrawn by TabCorp_AfficherLigne according to the two flags. This reset
        ' of the cursor set at the start is reached on every path except the unchanged article
        ' number.
        Me.Cursor = Cursors.Default

    End Sub

End Class
