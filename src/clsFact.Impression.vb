' Draws one page of the current invoice each time the printer raises its page event. It paginates
' the detail table and, after the last row, adds a closing block: client comment, VAT table,
' totals grid, payment mode and legal text. Each call first measures that closing block to know
' how much height it needs. It then draws the header, client address, references, remark and page
' footer, and then either the table rows (step 1) or the closing block (step 2). Class-level
' counters for page, step, next detail row and subtotal sums carry progress from one call to the
' next. A page break jumps straight to the cleanup label and keeps those counters, while a
' finished document resets them.
Imports System.IO
Imports System.Net.Mail
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System.Drawing.Printing

Partial Public Class clsFact

    ''' <summary>
    ''' Expects FactureEnCours to be loaded. Before the first page it expects Print_Page,
    ''' Print_Etape and Print_iDetail to be 1 and both subtotal sums to be 0, which is the state
    ''' FinDocument leaves behind. Setting e.HasMorePages to True makes the print framework call
    ''' this handler again for the next page. All positions are millimetres once PageUnit is set
    ''' below.
    ''' </summary>
    Protected Sub Printer_PrintPage(sender As Object, e As PrintPageEventArgs) Handles Printer.PrintPage
        ' ColTopAjust collects the height of the VAT table and ColTopAjoute the height of the
        ' totals grid, so the two can be compared when the space for the closing block is
        ' reserved.
        Dim ColTopAjust As Single = 0
        Dim ColTopAjoute As Single = 0
        Dim Hauteur As Single
        ' ColTop is the running vertical position on the page. Most layout steps read it, advance
        ' it or reset it, so the order of the blocks below matters.
        Dim ColTop As Single = Print_TopMargin
        Dim ColTop_TabCorp As Single = 0
        Dim LigneCarac As Single = 0
        Dim ColTopImprimerLigne_Libelle_Top As Single = 0
        Dim correct_chg_ligne As Single = 0
        Dim i As Integer
        Dim PrintText As String = ""
        Dim PageHeight As Single = Print_PageHeight - Print_BottomMargin
        ' Extra spacing from configuration. It is added once to each table row height and is also
        ' the offset of every cell's text below the row's top edge.
        Dim Print_Marge_Espace As Single = FaireNombre(GetConfigValeur("FACT_PRINT_ESPACE"))
        ' Pied_Y1 is the total height reserved at the bottom of the table area for the closing
        ' block. It is built up from the comment, VAT table, totals grid, payment line and legal
        ' text before anything is drawn.
        Dim Pied_Y1 As Single = 0
        Dim PrintFont As Font = Nothing
        Dim Resized_Height As Single = 0
        Dim Resized_Width As Single = 0
        Dim ColTopImprimerLigne_Hauteur As Single = 0
        Dim iColonne As sPrint_Colonne

        Dim cnx As ClsDatabase
        Dim cnx_str As String = ""
        cnx = New ClsDatabase(cnx_str)

        'ENTETE
        Dim strFontname_defaut As String
        Dim strFontSize_defaut As String
        Dim strFontColor_defaut As String
        Dim blnFontBold_defaut As Boolean
        Dim blnFontItalic_defaut As Boolean

        'TABCORP LIBELLE
        Dim strFontname_TabCorp As String
        Dim strFontSize_TabCorp As String
        Dim strFontColor_TabCorp As String = ""
        Dim strFontColorLibelleB_TabCorp As String
        Dim blnFontBold_TabCorp As Boolean
        Dim blnFontItalic_TabCorp As Boolean
        Dim strBackColor_TabCorp As String

        'LEGAL
        Dim strFontname_Legal As String
        Dim strFontSize_Legal As String
        Dim strFontColor_Legal As String
        Dim blnFontBold_Legal As Boolean
        Dim blnFontItalic_Legal As Boolean

        ' Suffix added to the final total. It stays empty unless configuration asks for the
        ' currency sign; when it does, it is a space followed by the sign.
        Dim Print_TabCorp_Larg_Monnaie As String = ""

        Dim FooterHeight As Single = 20
        Dim FooterText As String = ""
        Print_TabCorp_Larg_Monnaie = ""
        ' Wait cursor for the whole page render. The last line of the method restores it on both
        ' exit paths.
        Cursor.Current = Cursors.WaitCursor
        ColTop = Print_TopMargin
        ' From here on every numeric position and size is in millimetres, including fixed values
        ' such as 30, 40, 47, 50, 105, 110 and 112 used below.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        'ECHELLE
        Dim Print_Largeur_Echelle As Decimal = CInt(GetConfigValeur("DOC_IMAGE_PRINT_LARGEUR")) / 100

        'Page suivante
        Dim Print_PageSuivante As Boolean = IntToBool(GetConfigValeur("DOC_LOGO_PAGE_SUITE"))

        ' Controls whether the VAT table is reserved and drawn, and which total lines appear and
        ' with which labels.
        Dim Print_TVA_IS As Boolean = IntToBool(GetConfigValeur("IMPRIMER_TVA_IS"))

        Dim ImageEntetePath As String

        If GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE_SHOW") = "1" Then
            Print_TabCorp_Larg_Monnaie = " " & GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE")
        End If

        strFontname_defaut = GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME")
        strFontSize_defaut = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE")))
        strFontColor_defaut = GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR")
        blnFontBold_defaut = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD") = "1", True, False)
        blnFontItalic_defaut = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC") = "1", True, False)
        ' The four branches cover every bold/italic combination, so PrintFont is always assigned.
        ' The same pattern is used for every other font below. The size comes in as a string and
        ' is converted implicitly when passed to the Font constructor.
        If blnFontBold_defaut And blnFontItalic_defaut Then
            PrintFont = New Font(strFontname_defaut, strFontSize_defaut, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_defaut And blnFontItalic_defaut Then
            PrintFont = New Font(strFontname_defaut, strFontSize_defaut, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_defaut And Not blnFontItalic_defaut Then
            PrintFont = New Font(strFontname_defaut, strFontSize_defaut, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf blnFontBold_defaut And Not blnFontItalic_defaut Then
            PrintFont = New Font(strFontname_defaut, strFontSize_defaut, FontStyle.Bold, GraphicsUnit.Point)
        End If

        'Les libellés
        Dim PrintFontB As Font = Nothing


        ' This label font and back colour serve the table column headers, the VAT table caption
        ' row and the labels of the total boxes, so changing them restyles all three.
        strFontname_TabCorp = GetConfigValeur("CONFIG_MP_ENTETE_FONTNAME")
        strFontSize_TabCorp = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_ENTETE_FONTSIZE")))
        strFontColorLibelleB_TabCorp = GetConfigValeur("CONFIG_MP_ENTETE_FONTCOLOR")
        blnFontBold_TabCorp = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTBOLD") = "1", True, False)
        blnFontItalic_TabCorp = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTITALIC") = "1", True, False)
        strBackColor_TabCorp = GetConfigValeur("CONFIG_MP_ENTETE_BACKCOLOR")

        If blnFontBold_TabCorp And blnFontItalic_TabCorp Then
            PrintFontB = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_TabCorp And blnFontItalic_TabCorp Then
            PrintFontB = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
            PrintFontB = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
            PrintFontB = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold, GraphicsUnit.Point)
        End If

        '----------
        Dim HauteurComm As Single
        Dim HauteurCommentaire As Single
        ' Reservation starts with a 5 mm margin. A client comment adds its wrapped height at full
        ' printable width plus 7 mm, a little more than the 2 mm box padding and 5 mm gap used
        ' when it is drawn.
        HauteurComm = 5
        Pied_Y1 = HauteurComm
        HauteurCommentaire = 0
        If FactureEnCours.Commentaire_Client <> "" Then

            HauteurCommentaire = GetImprimerLigne_Hauteur(FormatFACT_Commentaire_Libelle(FactureEnCours.Commentaire_Client, FactureEnCours), PrintFont, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)
            HauteurCommentaire += 7
        End If
        Pied_Y1 += HauteurCommentaire

        ' The VAT table is a fixed 60 mm wide, split into cells of 25, 10 and 25 mm (the 25/60,
        ' 10/60, 25/60 fractions used when drawing). The totals grid starts 2 mm to its right.
        Const Print_TVA_Largeur As Single = 60
        Dim Print_TVA() As sPrint_TVA = {}
        Dim Print_TVA_COUNT As Integer = 0
        If Print_TVA_IS Then
            ' Row 0 of Print_TVA holds the column captions, so data rows start at index 1 and
            ' Print_TVA_COUNT is both the number of data rows and the last index.
            ReDim Preserve Print_TVA(Print_TVA_COUNT)
            Print_TVA(0).BaseHT = "Base HT"
            Print_TVA(0).Taux = "Taux"
            Print_TVA(0).Montant = "Montant"
            Dim iFact_TVA As sFact_TVA
            For i = 1 To FactureEnCours.Fact_TVA.Count
                iFact_TVA = FactureEnCours.Fact_TVA.Item(i)
                ' VAT lines with a zero amount are skipped, so an invoice whose lines are all
                ' zero-rated gets a table with only the caption row.
                If iFact_TVA.FACT_TVA_Montant <> 0 Then
                    Print_TVA_COUNT += 1
                    ReDim Preserve Print_TVA(Print_TVA_COUNT)
                    Print_TVA(Print_TVA_COUNT).BaseHT = FormatNombre(iFact_TVA.Fact_TVA_Base)
                    Print_TVA(Print_TVA_COUNT).Taux = FormatNombre(iFact_TVA.Fact_TVA_TxTva)
                    Print_TVA(Print_TVA_COUNT).Montant = FormatNombre(iFact_TVA.FACT_TVA_Montant)
                    Print_TVA(Print_TVA_COUNT).Hauteur = 0
                End If
            Next

            'Dimension des lignes
            For i = 0 To Print_TVA_COUNT
                ' Each cell is measured at the width it will be drawn in, and the row keeps its
                ' tallest cell. Rows are summed with 2 mm per data row: a 5 mm caption and two 4
                ' mm rows give 5 + 6 + 6 = 17 mm.
                Hauteur = GetImprimerLigne_Hauteur(Print_TVA(i).BaseHT, IIf(i = 0, PrintFontB, PrintFont), Printer_Alignement.Droite, e, 25)
                If Hauteur > Print_TVA(i).Hauteur Then
                    Print_TVA(i).Hauteur = Hauteur
                End If
                Hauteur = GetImprimerLigne_Hauteur(Print_TVA(i).Taux, IIf(i = 0, PrintFontB, PrintFont), Printer_Alignement.Droite, e, 10)
                If Hauteur > Print_TVA(i).Hauteur Then
                    Print_TVA(i).Hauteur = Hauteur
                End If
                Hauteur = GetImprimerLigne_Hauteur(Print_TVA(i).Montant, IIf(i = 0, PrintFontB, PrintFont), Printer_Alignement.Droite, e, 25)
                If Hauteur > Print_TVA(i).Hauteur Then
                    Print_TVA(i).Hauteur = Hauteur
                End If
                ColTopAjust += Print_TVA(i).Hauteur
                If i > 0 Then
                    ColTopAjust += 2
                End If
            Next i

            ' The VAT table height is added to the reservation for now. The totals-grid comparison
            ' further down may replace the whole figure.
            Pied_Y1 += ColTopAjust
        End If


        'Pied TOT
        Dim Print_TOT() As sPrint_TOT = {}
        Dim Print_TOT_COUNT As Integer = 0

        For i = 1 To FactureEnCours.Fact_Pied.Count
            Dim iFact_Pied As sFact_Pied = FactureEnCours.Fact_Pied.Item(i)
            ' The gross HT total is always listed when VAT is shown. Without VAT it appears as
            ' "Total Brut" only when the very next footer entry is a DETAILHT line with a non-zero
            ' amount.
            If iFact_Pied.Fact_Pied_Type = "TOTALHTBRUT" Then
                If Print_TVA_IS Then
                    Print_TOT_COUNT += 1
                    ReDim Preserve Print_TOT(Print_TOT_COUNT)
                    Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                    Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                    Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type
                    Print_TOT(Print_TOT_COUNT).Hauteur = 0
                Else
                    ' AndAlso stops the look-ahead from reading past the last footer entry when
                    ' the gross total comes last. The footer collection is 1-based, so Item(i + 1)
                    ' exists only while i < Count.
                    If i < FactureEnCours.Fact_Pied.Count AndAlso FactureEnCours.Fact_Pied.Item(i + 1).Fact_Pied_Type = "DETAILHT" Then
                        If FactureEnCours.Fact_Pied.Item(i + 1).Fact_Pied_Montant <> 0 Then
                            Print_TOT_COUNT += 1
                            ReDim Preserve Print_TOT(Print_TOT_COUNT)
                            Print_TOT(Print_TOT_COUNT).Libelle = "Total Brut" & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                            Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                            Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type

                            Print_TOT(Print_TOT_COUNT).Hauteur = 0
                        End If
                    End If
                End If
            ElseIf iFact_Pied.Fact_Pied_Type = "TOTALTVA" Then
                ' The VAT total is dropped entirely when the VAT table is not printed.
                If Print_TVA_IS Then
                    Print_TOT_COUNT += 1
                    ReDim Preserve Print_TOT(Print_TOT_COUNT)
                    Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                    Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                    Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type
                    Print_TOT(Print_TOT_COUNT).Hauteur = 0
                End If
            ElseIf iFact_Pied.Fact_Pied_Type = "TOTALTTCBRUT" Then
                ' The gross TTC total is always listed. Without VAT it carries the fixed label
                ' "Total Net" instead of its stored label. The two split heights are zeroed here;
                ' all heights are measured in the next loop anyway.
                Print_TOT_COUNT += 1

                ReDim Preserve Print_TOT(Print_TOT_COUNT)
                If Print_TVA_IS Then
                    Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                Else
                    Print_TOT(Print_TOT_COUNT).Libelle = "Total Net" & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                End If
                Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type
                Print_TOT(Print_TOT_COUNT).HauteurLibelle = 0
                Print_TOT(Print_TOT_COUNT).HauteurMontant = 0
            ElseIf iFact_Pied.Fact_Pied_Type = "TOTALTTCNET" Then
                ' The net TTC total is always listed and is the only amount that gets the currency
                ' suffix.
                Print_TOT_COUNT += 1
                ReDim Preserve Print_TOT(Print_TOT_COUNT)
                Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant) & Print_TabCorp_Larg_Monnaie
                Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type
                Print_TOT(Print_TOT_COUNT).HauteurLibelle = 0
                Print_TOT(Print_TOT_COUNT).HauteurMontant = 0
            ElseIf iFact_Pied.Fact_Pied_Montant <> 0 Then
                If iFact_Pied.Fact_Pied_Type = "TOTALHTNET" Then
                    ' The length check keeps the first entry from reading an empty array. The net
                    ' HT total is then shown only with VAT, and only right after a listed DETAILHT
                    ' entry.
                    If Print_TOT.Length > Print_TOT_COUNT Then
                        If Print_TOT(Print_TOT_COUNT).Type = "DETAILHT" Then
                            If Print_TVA_IS Then
                                Print_TOT_COUNT += 1
                                ReDim Preserve Print_TOT(Print_TOT_COUNT)
                                Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                                Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                                Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type

                                Print_TOT(Print_TOT_COUNT).Hauteur = 0
                            End If
                        End If
                    End If
                Else
                    ' Any other non-zero footer line, DETAILHT included, is listed with its own
                    ' label and percentage.
                    Print_TOT_COUNT += 1
                    ReDim Preserve Print_TOT(Print_TOT_COUNT)
                    Print_TOT(Print_TOT_COUNT).Libelle = iFact_Pied.Fact_Pied_Libelle & IIf(iFact_Pied.Fact_Pied_Pourcentage <> 0, " (" & FormatNombre(iFact_Pied.Fact_Pied_Pourcentage) & " %)", "")
                    Print_TOT(Print_TOT_COUNT).Montant = FormatNombre(iFact_Pied.Fact_Pied_Montant)
                    Print_TOT(Print_TOT_COUNT).Type = iFact_Pied.Fact_Pied_Type
                    Print_TOT(Print_TOT_COUNT).Hauteur = 0
                    If iFact_Pied.Fact_Pied_Type = "TOTALTTCNET" Then
                        Print_TOT(Print_TOT_COUNT).Montant &= Print_TabCorp_Larg_Monnaie
                    End If
                End If
            End If

        Next

        For i = 1 To Print_TOT_COUNT
            'Dimension des lignes
            Hauteur = GetImprimerLigne_Hauteur(Print_TOT(i).Libelle, PrintFontB, Printer_Alignement.Center, e, 30)
            Print_TOT(i).HauteurLibelle = Hauteur
            Hauteur = GetImprimerLigne_Hauteur(Print_TOT(i).Montant, PrintFont, Printer_Alignement.Droite, e, 30)
            Print_TOT(i).HauteurMontant = Hauteur
            Print_TOT(i).HauteurMontant += 2
            Print_TOT(i).Hauteur = Print_TOT(i).HauteurMontant + Print_TOT(i).HauteurLibelle
            ' Totals are laid out four per grid row. At every fourth entry, the tallest of the
            ' four supplies Hauteur, HauteurLibelle and HauteurMontant, which are then copied to
            ' the other three. This keeps boxes in one grid row aligned. For example, heights 9,
            ' 12, 9, 10 all become 12.
            If i Mod 4 = 0 Then
                If Print_TOT(i).Hauteur < Print_TOT(i - 1).Hauteur Then
                    Print_TOT(i).Hauteur = Print_TOT(i - 1).Hauteur
                    Print_TOT(i).HauteurMontant = Print_TOT(i - 1).HauteurMontant
                    Print_TOT(i).HauteurLibelle = Print_TOT(i - 1).HauteurLibelle
                End If
                If Print_TOT(i).Hauteur < Print_TOT(i - 2).Hauteur Then
                    Print_TOT(i).Hauteur = Print_TOT(i - 2).Hauteur
                    Print_TOT(i).HauteurMontant = Print_TOT(i - 2).HauteurMontant
                    Print_TOT(i).HauteurLibelle = Print_TOT(i - 2).HauteurLibelle
                End If
                If Print_TOT(i).Hauteur < Print_TOT(i - 3).Hauteur Then
                    Print_TOT(i).Hauteur = Print_TOT(i - 3).Hauteur
                    Print_TOT(i).HauteurLibelle = Print_TOT(i - 3).HauteurLibelle
                    Print_TOT(i).HauteurMontant = Print_TOT(i - 3).HauteurMontant
                End If
                Print_TOT(i - 1).Hauteur = Print_TOT(i).Hauteur
                Print_TOT(i - 2).Hauteur = Print_TOT(i).Hauteur
                Print_TOT(i - 3).Hauteur = Print_TOT(i).Hauteur

                Print_TOT(i - 1).HauteurLibelle = Print_TOT(i).HauteurLibelle
                Print_TOT(i - 2).HauteurLibelle = Print_TOT(i).HauteurLibelle
                Print_TOT(i - 3).HauteurLibelle = Print_TOT(i).HauteurLibelle

                Print_TOT(i - 1).HauteurMontant = Print_TOT(i).HauteurMontant
                Print_TOT(i - 2).HauteurMontant = Print_TOT(i).HauteurMontant
                Print_TOT(i - 3).HauteurMontant = Print_TOT(i).HauteurMontant

                ' Each complete grid row adds its unified height plus a 5 mm gap to the grid
                ' total.
                ColTopAjoute += Print_TOT(i).Hauteur + 5
            End If
        Next
        Dim HauteurReste As Single = 0
        ' Entries left over after the last full group of four start at Count − Count Mod 4 + 1.
        ' With 6 totals that is entries 5 and 6. With 8 totals the range is 9 to 8 and the loop
        ' does not run.
        For i = Print_TOT_COUNT - (Print_TOT_COUNT Mod 4) + 1 To Print_TOT_COUNT
            If Print_TOT(i).Hauteur > HauteurReste Then
                HauteurReste = Print_TOT(i).Hauteur
            End If
        Next
        ' A partial last row adds its tallest entry plus 5 mm. A count that divides by four adds
        ' nothing more here.
        If Print_TOT_COUNT Mod 4 <> 0 Then
            ColTopAjoute += HauteurReste + 5
        End If

        ' The totals grid sits to the right of the VAT table, so only the taller of the two
        ' counts. The condition reduces to "VAT table height < totals grid height". When it holds,
        ' the reservation is rebuilt from the totals grid, the comment and the 5 mm margin.
        If Pied_Y1 < ColTopAjoute + HauteurCommentaire + HauteurComm Then
            Pied_Y1 = ColTopAjoute + HauteurCommentaire + HauteurComm
        End If


        Dim cnxmReglement As New clsmReglement
        Dim cnxReglement As New clsRegl
        Dim PrintFontC As Font = Nothing
        ' The payment line starts with the payment mode name looked up from the invoice's payment
        ' id. The due-date text is appended only when configuration asks for it.
        Dim Print_Reglement As String = "Mode de règlement : " & cnxmReglement.GetmReglement(FactureEnCours.mREGLEMENT_ID)

        If GetConfigValeur("REGL_SHOW_FACT_ECHEANCE") = "1" Then
            Print_Reglement &= cnxReglement.GetREGL_Echeances_Libelle(FactureEnCours.Fact_ID, clsRegl.eReglDet_Document_Type.CLT_Facture)
        End If
        Dim Hauteur_Reglement As Single

        ' A newline and a dash are added only for measuring, which reserves one extra text line
        ' below the payment mode.
        Hauteur_Reglement = GetImprimerLigne_Hauteur(Print_Reglement & vbNewLine & "-", PrintFont, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)


        '=== Légal =========================================================================
        strFontname_Legal = GetConfigValeur("CONFIG_MP_LEGAL_FONTNAME")
        strFontSize_Legal = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_LEGAL_FONTSIZE")))
        strFontColor_Legal = GetConfigValeur("CONFIG_MP_LEGAL_FONTCOLOR")
        blnFontBold_Legal = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTBOLD") = "1", True, False)
        blnFontItalic_Legal = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTITALIC") = "1", True, False)


        If blnFontBold_Legal And blnFontItalic_Legal Then
            PrintFontC = New Font(strFontname_Legal, strFontSize_Legal, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_Legal And blnFontItalic_Legal Then
            PrintFontC = New Font(strFontname_Legal, strFontSize_Legal, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_Legal And Not blnFontItalic_Legal Then
            PrintFontC = New Font(strFontname_Legal, strFontSize_Legal, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf blnFontBold_Legal And Not blnFontItalic_Legal Then
            PrintFontC = New Font(strFontname_Legal, strFontSize_Legal, FontStyle.Bold, GraphicsUnit.Point)
        End If

        ' Legal information is measured with its own font and the same extra line, and added to
        ' the payment height. Together they are the last part of the reservation.
        Hauteur_Reglement += GetImprimerLigne_Hauteur(FormatFACT_Commentaire_Libelle(FactureEnCours.Info_Legale, FactureEnCours) & vbNewLine & "-", PrintFontC, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)

        Pied_Y1 += Hauteur_Reglement


        'RAJOUT PARTIE REFERENCE

        If Print_PageSuivante Or Print_Page = 1 Then
            'LE DOCUMENT
            Select Case GetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE")
                ' This Select runs only on page 1 or when the header repeats on every page. Type 1
                ' prints the company name in 16 pt bold and the address in 12 pt, both from
                ' configuration.
                Case "1"
' Cases 2 and 4 jump here to fall back to the plain text header.
EnteteTexte:
                    Dim PrintFontLibel As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 16, FontStyle.Bold)
                    Dim PrintFontLibel2 As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 12, FontStyle.Regular)
                    ' Both lines are passed the same ColTop. The address ends up below the name
                    ' only because the layout depends on ImprimerLigne leaving ColTop below what
                    ' it drew, so keep the order.
                    ImprimerLigne(GetConfigValeur("SOC_RAISONSOCIALE"), PrintFontLibel, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth, Print_PageHeight, "0;0;0")
                    PrintText = GetConfigValeur("SOC_ADRESSE") & vbNewLine
                    PrintText &= GetConfigValeur("SOC_CP") & " " & GetConfigValeur("SOC_VILLE")
                    ImprimerLigne(PrintText, PrintFontLibel2, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth, Print_PageHeight, "0;0;0")
                    PrintFontLibel2.Dispose()
                    PrintFontLibel2 = Nothing
                    PrintFontLibel.Dispose()
                    PrintFontLibel = Nothing
                Case "2"
                    ' Type 2 only moves ColTop down to the configured top margin when printing on
                    ' a printer and draws nothing there. Any other output method falls back to the
                    ' text header.
                    If Print_Methode = ModImprimer.ePrint_Methode.Imprimante Then
                        ColTop = GetConfigValeur("CONFIG_MP_MARGE_HAUT_MM")
                    Else
                        GoTo EnteteTexte
                    End If
                Case "3"
                    ' Type 3 draws a configured image from the shared Logo folder across the top.
                    ' A missing file draws nothing and leaves ColTop unchanged, since
                    ' Resized_Height stays 0.
                    ImageEntetePath = SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE")
                    Resized_Height = 0
                    Resized_Width = 0
                    If System.IO.File.Exists(ImageEntetePath) Then
                        'Une image, redimensionnée en 30mm de hauteur maxi
                        Dim i_img As Image
                        i_img = Image.FromFile(ImageEntetePath)
                        Resized_Height = 30
                        ' Width follows the image's aspect ratio at 30 mm high; a 400×200 px image
                        ' becomes 60×30 mm. If that exceeds the printable width, both sides shrink
                        ' by the same ratio: 300 mm wide into 190 mm gives 190×19 mm.
                        Resized_Width = i_img.Size.Width * Resized_Height / i_img.Size.Height
                        If Resized_Width > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                            Resized_Height = Resized_Height * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Resized_Width
                            Resized_Width = Print_PageWidth - Print_RightMargin - Print_LeftMargin

                        End If
                        Dim rect As New Rectangle(Print_LeftMargin, ColTop, Resized_Width, Resized_Height)
                        e.Graphics.DrawImage(i_img, rect)
                        rect = Nothing
                        i_img.Dispose()
                    End If
                    ColTop += Resized_Height
                Case "4"
                    ' Type 4 puts the image at the left and the company text to its right. A
                    ' missing image falls back to the text header.
                    Resized_Height = 0
                    Resized_Width = 0
                    ImageEntetePath = SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE")
                    If System.IO.File.Exists(ImageEntetePath) Then
                        Dim PrintFontLibel As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 16, FontStyle.Bold)
                        Dim PrintFontLibel2 As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 12, FontStyle.Regular)
                        Dim SOC_NUM As String = ""
                        SOC_NUM = GetConfigValeur("SOC_RAISONSOCIALE")
                        Dim SOC_COORD As String = GetConfigValeur("SOC_ADRESSE") & vbNewLine & GetConfigValeur("SOC_CP") & " " & GetConfigValeur("SOC_VILLE")
                        ' The image height is set to the combined height of the name and address
                        ' text, so the logo and the text block are the same height.
                        Resized_Height = GetImprimerLigne_Hauteur(SOC_NUM, PrintFontLibel, Printer_Alignement.Gauche, e, Print_PageWidth)
                        Resized_Height += GetImprimerLigne_Hauteur(SOC_COORD, PrintFontLibel2, Printer_Alignement.Gauche, e, Print_PageWidth)
                        Dim i_img As Image
                        i_img = Image.FromFile(ImageEntetePath)
                        Resized_Width = i_img.Size.Width * Resized_Height / i_img.Size.Height
                        ' The logo is capped at half the page width minus both margins. Its height
                        ' shrinks in proportion when this cap applies.
                        If Resized_Width > (Print_PageWidth / 2) - Print_RightMargin - Print_LeftMargin Then
                            Resized_Height = Resized_Height * ((Print_PageWidth / 2) - Print_RightMargin - Print_LeftMargin) / Resized_Width
                            Resized_Width = (Print_PageWidth / 2) - Print_RightMargin - Print_LeftMargin
                        End If
                        e.Graphics.DrawImage(i_img, Print_LeftMargin, ColTop, Resized_Width, Resized_Height)
                        ' LigneCarac records the bottom of the logo, so ColTop is pushed below it
                        ' when the text beside it ends higher.
                        LigneCarac = ColTop + Resized_Height
                        ' The text is shifted right by the logo width plus 5 mm and narrowed by
                        ' the same amount.
                        ImprimerLigne(SOC_NUM, PrintFontLibel, Printer_Alignement.Gauche, e, Print_LeftMargin + Resized_Width + 5, ColTop, Print_PageWidth - Resized_Width - 5, Print_PageHeight, "0;0;0")
                        ImprimerLigne(SOC_COORD, PrintFontLibel2, Printer_Alignement.Gauche, e, Print_LeftMargin + Resized_Width + 5, ColTop, Print_PageWidth - Resized_Width - 5, Print_PageHeight, "0;0;0")
                        PrintFontLibel2.Dispose()
                        PrintFontLibel2 = Nothing
                        PrintFontLibel.Dispose()
                        PrintFontLibel = Nothing
                        i_img.Dispose()
                        i_img = Nothing
                    Else
                        GoTo EnteteTexte
                    End If
                    If ColTop < LigneCarac Then
                        ColTop = LigneCarac
                    End If
            End Select

            Dim PrintFontTitre As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 14, FontStyle.Bold)
            Dim FactureLibelleHauteur As Single
            ' The title is measured at full page width in 14 pt bold before it is drawn, so it can
            ' be centred in the band above the 50 mm line.
            FactureLibelleHauteur = GetImprimerLigne_Hauteur(FactureEnCours.FACT_Libelle, PrintFontTitre, Printer_Alignement.Gauche, e, Print_PageWidth)
            ColTopImprimerLigne_Libelle_Top = ColTop
            ' When the header ended above 50 mm, the title is moved to the middle of what remains.
            ' With ColTop 20 and a 6 mm title: 20 + (50 − 20 − 6) / 2 = 32.
            If ColTop < 50 Then
                ColTop += (50 - ColTop - FactureLibelleHauteur) / 2
            End If
            ImprimerLigne(FactureEnCours.FACT_Libelle, PrintFontTitre, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth, 10, "0;0;0")
            ' LigneCarac becomes the title position plus 5 mm. The references use it if it ends up
            ' below 50 mm.
            LigneCarac = ColTop + 5
            PrintFontTitre.Dispose()

            ' The client block never starts above 47 mm. The saved top,
            ' ColTopImprimerLigne_Libelle_Top, is the top of the address box.
            If ColTopImprimerLigne_Libelle_Top < 47 Then
                ColTopImprimerLigne_Libelle_Top = 47
                ColTop = 47
            End If

            '________________________________________ Client_______________________________

            Dim PrintFontAdresse As Font = Nothing
            strFontname_TabCorp = GetConfigValeur("CONFIG_MP_ADRESSE_FONTNAME")
            strFontSize_TabCorp = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_ADRESSE_FONTSIZE")))
            strFontColor_TabCorp = GetConfigValeur("CONFIG_MP_ADRESSE_FONTCOLOR")
            blnFontBold_TabCorp = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTBOLD") = "1", True, False)
            blnFontItalic_TabCorp = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTITALIC") = "1", True, False)

            If blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                PrintFontAdresse = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
            ElseIf Not blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                PrintFontAdresse = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Italic, GraphicsUnit.Point)
            ElseIf Not blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                PrintFontAdresse = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Regular, GraphicsUnit.Point)
            ElseIf blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                PrintFontAdresse = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold, GraphicsUnit.Point)
            End If
            ' Client name and address go in the right column, from x = 112 mm to the right margin.
            ' Both use the address font and colour from configuration.
            ImprimerLigne(FactureEnCours.Client_Nom, PrintFontAdresse, Printer_Alignement.Gauche, e, 112, ColTop, Print_PageWidth - 112 - Print_RightMargin, Print_PageWidth - ColTop, strFontColor_TabCorp)
            ImprimerLigne(FactureEnCours.Client_Adresse, PrintFontAdresse, Printer_Alignement.Gauche, e, 112, ColTop, Print_PageWidth - 112 - Print_RightMargin, Print_PageWidth - ColTop, strFontColor_TabCorp)
            PrintFontAdresse.Dispose()
            ' The address box is at least 40 mm tall. A shorter address pushes ColTop down to 40
            ' mm below the box top. A taller one gets its content height plus 4 mm. The optional
            ' border starts at x = 110 mm, 2 mm above the text.
            If ColTop - ColTopImprimerLigne_Libelle_Top < 40 Then
                ColTop = ColTopImprimerLigne_Libelle_Top + 40
                If GetConfigValeur("CONFIG_MP_ADRESSE_BORDURE") = "1" Then
                    Dim NewRect As Rectangle = New Rectangle(110, ColTopImprimerLigne_Libelle_Top - 2, Print_PageWidth - 110 - Print_RightMargin, ColTop - ColTopImprimerLigne_Libelle_Top)
                    e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), NewRect)
                End If
            Else
                If GetConfigValeur("CONFIG_MP_ADRESSE_BORDURE") = "1" Then
                    Dim NewRect As Rectangle = New Rectangle(110, ColTopImprimerLigne_Libelle_Top - 2, Print_PageWidth - 110 - Print_RightMargin, ColTop - ColTopImprimerLigne_Libelle_Top + 4)
                    e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), NewRect)
                End If
            End If
            ColTop += 2

            ' ColTop_TabCorp keeps the bottom of the client block, so the table cannot start above
            ' it even when the references end higher.
            ColTop_TabCorp = ColTop

            ' The references in the left column start at 50 mm when the client block started at or
            ' above that line.
            If ColTopImprimerLigne_Libelle_Top <= 50 Then
                ColTopImprimerLigne_Libelle_Top = 50
                ColTop = 50
            End If
        End If

        '________________________________________ REFERENCE_______________________________

        If LigneCarac > 50 Then
            ' A header that ends below 50 mm (logo bottom or title + 5 mm) pushes the references
            ' down to that line instead.
            ColTopImprimerLigne_Libelle_Top = LigneCarac
            ColTop = LigneCarac
        End If

        Dim PrintFontRef As Font = Nothing
        strFontname_TabCorp = GetConfigValeur("CONFIG_MP_REFERENCE_FONTNAME")
        strFontSize_TabCorp = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_REFERENCE_FONTSIZE")))
        strFontColor_TabCorp = GetConfigValeur("CONFIG_MP_REFERENCE_FONTCOLOR")
        blnFontBold_TabCorp = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTBOLD") = "1", True, False)
        blnFontItalic_TabCorp = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTITALIC") = "1", True, False)


        If blnFontBold_TabCorp And blnFontItalic_TabCorp Then
            PrintFontRef = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_TabCorp And blnFontItalic_TabCorp Then
            PrintFontRef = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Not blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
            PrintFontRef = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
            PrintFontRef = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold, GraphicsUnit.Point)
        End If

        ' Each reference is printed as "label : value". Fact_Ref_Type picks the value: 1 invoice
        ' number, 2 date, 3 client number, 4, 5 and any unknown type the stored value, 6 month, 7
        ' quarter, 8 year, 9 half-year, 10 label only, 11 project type.
        For i = 1 To FactureEnCours.Fact_Ref.Count
            Dim cFact_Ref As sFact_Reference = FactureEnCours.Fact_Ref.Item(i)
            Select Case cFact_Ref.Fact_Ref_Type

                Case 1
                    ' The document kind passed to FormatCompoLibelle is Facture when Fact_Type is
                    ' 0 and Avoir for any other value. The label and value are both formatted with
                    ' the invoice date.
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(FactureEnCours.Fact_Num, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 2
                    'LIBELLE + DATE
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(ModDate.FormatDate(FactureEnCours.Fact_Date), IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 3
                    'libellé + Numero client
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(FactureEnCours.Client_Num, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 4
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(cFact_Ref.Fact_Ref_Valeur, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 5
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(cFact_Ref.Fact_Ref_Valeur, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 6
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    'mois
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(ModDate.FormatMois(FactureEnCours.Fact_Date), IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 7
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    'trimestre
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(ModDate.FormatTrimestre(FactureEnCours.Fact_Date), IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 8
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    'annee
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(ModDate.FormatAnnee(FactureEnCours.Fact_Date), IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 9
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    'semestre
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(ModDate.FormatSemestreLong(FactureEnCours.Fact_Date), IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 10
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                Case 11
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    ' A project type id of −1 leaves only "label : " with no value.
                    If Not FactureEnCours.PROJET_TYPE_ID = -1 Then
                        PrintText = PrintText & FactureEnCours.PROJET_TYPE_Nom
                    End If
                Case Else
                    PrintText = FormatCompoLibelle(cFact_Ref.Fact_Ref_Libelle, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
                    PrintText = PrintText & " : "
                    PrintText = PrintText & FormatCompoLibelle(cFact_Ref.Fact_Ref_Valeur, IIf(FactureEnCours.Fact_Type = 0, ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), FactureEnCours.Fact_Date)
            End Select
            ' References use the width from the left margin to x = 105 mm, which keeps them clear
            ' of the client box starting at 110 mm.
            ImprimerLigne(PrintText, PrintFontRef, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, 105 - Print_LeftMargin, Print_PageWidth - ColTop, strFontColor_TabCorp)
        Next

        PrintFontRef.Dispose()

        ' The table starts below whichever is lower, the references or the client block, plus a 5
        ' mm gap. When the header was skipped, ColTop_TabCorp is 0 and only the references count.
        If ColTop < ColTop_TabCorp Then
            ColTop = ColTop_TabCorp
        End If
        ColTop += 5

        'REMARQUE
        If Print_Page = 1 Then
            ' The free remark appears only on page 1, at full printable width, in its own
            ' configured font, followed by a 5 mm gap.
            If FactureEnCours.Fact_Remarque <> "" Then
                Dim PrintFontREMARQUE As Font = Nothing
                strFontname_TabCorp = GetConfigValeur("CONFIG_MP_REMARQUE_FONTNAME")
                strFontSize_TabCorp = CStr(FaireNombre(GetConfigValeur("CONFIG_MP_REMARQUE_FONTSIZE")))
                strFontColor_TabCorp = GetConfigValeur("CONFIG_MP_REMARQUE_FONTCOLOR")
                blnFontBold_TabCorp = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTBOLD") = "1", True, False)
                blnFontItalic_TabCorp = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTITALIC") = "1", True, False)


                If blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                    PrintFontREMARQUE = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Not blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                    PrintFontREMARQUE = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Not blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                    PrintFontREMARQUE = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                    PrintFontREMARQUE = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold, GraphicsUnit.Point)
                End If
                ImprimerLigne(FactureEnCours.Fact_Remarque, PrintFontREMARQUE, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin - Print_LeftMargin, Print_PageWidth - ColTop, strFontColor_TabCorp)
                PrintFontREMARQUE.Dispose()
                ColTop = ColTop + 5
            End If
        End If

        ' Each footer box width starts at 10 mm and grows by the width of the logo drawn on that
        ' side. The footer text is centred in the space between the two.
        Dim FooterBoxWidth1, FooterBoxWidth2 As Single
        FooterBoxWidth1 = 10
        FooterBoxWidth2 = 10
        FooterText = GetPiedFact()

        ' The optional bottom-left logo is 20 mm high with its width following the aspect ratio,
        ' and shrinks if wider than the printable width. It sits against the left and bottom
        ' margins.
        ImageEntetePath = SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASGauche_IMAGE")
        If System.IO.File.Exists(ImageEntetePath) Then
            Dim i_img As Image
            i_img = Image.FromFile(ImageEntetePath)
            Resized_Height = Int(FooterHeight)
            Resized_Width = i_img.Size.Width * Resized_Height / i_img.Size.Height
            If Resized_Width > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                Resized_Height = Resized_Height * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Resized_Width
                Resized_Width = Print_PageWidth - Print_RightMargin - Print_LeftMargin

            End If
            Dim rect As New Rectangle(Print_LeftMargin, Print_PageHeight - Print_BottomMargin - Resized_Height, Resized_Width, Resized_Height)
            e.Graphics.DrawImage(i_img, rect)
            rect = Nothing
            FooterBoxWidth1 = FooterBoxWidth1 + Resized_Width
            i_img.Dispose()
        End If

        ImageEntetePath = SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASDroite_IMAGE")
        If System.IO.File.Exists(ImageEntetePath) Then
            Dim i_img As Image
            i_img = Image.FromFile(ImageEntetePath)
            Resized_Height = Int(FooterHeight)
            Resized_Width = i_img.Size.Width * Resized_Height / i_img.Size.Height
            If Resized_Width > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                Resized_Height = Resized_Height * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Resized_Width
                Resized_Width = Print_PageWidth - Print_RightMargin - Print_LeftMargin

            End If
            ' The optional bottom-right logo is sized the same way and sits against the right and
            ' bottom margins.
            Dim rect As New Rectangle(Print_PageWidth - Print_RightMargin - Resized_Width, Print_PageHeight - Print_BottomMargin - Resized_Height, Resized_Width, Resized_Height)
            e.Graphics.DrawImage(i_img, rect)
            rect = Nothing
            FooterBoxWidth2 = FooterBoxWidth2 + Resized_Width
            i_img.Dispose()
        End If

        Dim PrintFontFooter As New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 9, FontStyle.Regular)
        ' Footer text is measured at the width between the two logo boxes minus 4 mm.
        FooterHeight = GetImprimerLigne_Hauteur(FooterText, PrintFontFooter, Printer_Alignement.Center, e, Print_PageWidth - FooterBoxWidth2 - FooterBoxWidth1 - 4)
        If FooterHeight < 20 Then
            ' Text shorter than 20 mm is lifted by half the gap so it sits centred in the 20 mm
            ' band. Text 8 mm high gets 14 mm and is drawn 14 mm above the bottom margin, ending 6
            ' mm above it.
            FooterHeight += (20 - FooterHeight) / 2
        End If
        ImprimerLigne(FooterText, PrintFontFooter, Printer_Alignement.Center, e, FooterBoxWidth1 + 2, Print_PageHeight - FooterHeight - Print_BottomMargin, Print_PageWidth - FooterBoxWidth2 - FooterBoxWidth1 - 2, FooterHeight, "0;0;0")


        ' After drawing, FooterHeight becomes the no-go zone for the table: at least 20 mm plus a
        ' 5 mm gap. Every page-break test below uses it.
        If FooterHeight < 20 Then
            FooterHeight = 20
        End If
        FooterHeight += 5

        'Les labels
        Dim Print_Colonne() As sPrint_Colonne = {}

        ' When set, a separator line is drawn under every table row and filler row.
        Dim Print_TabCorp_Deplacement As Boolean = IIf(GetConfigValeur("CONFIG_MP_POINTILLE") = "1", True, False)

        Dim stylePointillet As System.Drawing.Pen
        ' On a printer the separator is a dotted grey line. Other output gets a solid light-grey
        ' line.
        If Print_Methode = ModImprimer.ePrint_Methode.Imprimante Then
            stylePointillet = New Pen(System.Drawing.Color.Gray, 0.1F)
            stylePointillet.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Else
            stylePointillet = New Pen(System.Drawing.Color.LightGray, 0.1F)
        End If

        ' Step 1 draws the detail table. It always leaves through a GoTo: to FinImpression on a
        ' page break, to ETAPE2 when the closing block fits, or to FinDocument when it never can.
        If Print_Etape = 1 Then

            Dim Print_Corp_Height As Single = 0
            Dim Print_Corp_Pourcent As Decimal = 0
            ' Adds up the width percentages of columns that are not printed, so their share can go
            ' to the HT amount column and the printed columns still fill the row.
            cnx.SQL = "SELECT SUM(TAILLE) AS RES "
            cnx.SQL &= "FROM defENTETE "
            cnx.SQL &= "WHERE IMPRIMER=0 "
            cnx.Reader()
            If cnx.Reader_Next Then
                If Not IsDBNull(cnx.dbRead("RES")) Then
                    Print_Corp_Pourcent = cnx.dbRead("RES")
                End If
            End If
            cnx.Reader_Close()

            cnx.SQL = "SELECT LIBELLE, TYPE, TAILLE "
            cnx.SQL &= "FROM defENTETE "
            cnx.SQL &= "WHERE IMPRIMER=1 "
            cnx.SQL &= "ORDER BY ORDRE ASC"
            cnx.Reader()
            While cnx.Reader_Next()
                iColonne.Libelle = cnx.Read("LIBELLE")
                'Calcul largeur
                iColonne.Taille_Pourcent = cnx.Read("TAILLE")
                ' Column type 3 absorbs the hidden columns' percentage. This only works if exactly
                ' one printed column has that type.
                If cnx.Read("TYPE") = 3 Then 'MontantHT --> prend en compte les colonnes suivantes donc + taille suivante
                    iColonne.Taille_Pourcent += Print_Corp_Pourcent
                End If
                ' Width = printable width × percentage / 100, rounded to whole millimetres. With
                ' 190 mm and 15 %, 28.5 becomes 28 (Math.Round rounds halves to even).
                iColonne.Largeur_Print = (Print_PageWidth - Print_LeftMargin - Print_RightMargin) * iColonne.Taille_Pourcent / 100
                iColonne.Largeur_Print = Math.Round(iColonne.Largeur_Print, 0)

                ' Columns are placed end to end from the left margin, in the ORDRE of the query.
                ' Each column starts at the right edge of the previous one.
                If Print_Colonne.Length = 0 Then
                    iColonne.X1_Print = Print_LeftMargin
                Else
                    iColonne.X1_Print = Print_Colonne(Print_Colonne.Length - 1).X2_Print
                End If
                iColonne.X2_Print = iColonne.Largeur_Print + iColonne.X1_Print
                iColonne.Type = cnx.Read("TYPE")

                'MODIF 2007-11-27 ALIGNEMENT SELON TYPE
                Select Case iColonne.Type

                    Case eTabCorp_TypeColonne.NumLigne
                        iColonne.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.ART_Num
                        iColonne.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.ART_Nom
                        iColonne.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.Qte
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.Unite
                        iColonne.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.PuHT
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.PuTTC
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.RemiseHT
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.RemiseTTC
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.TxTVA
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantTVA
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantHT
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantTTC
                        iColonne.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.ColPerso
                        iColonne.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.TxRemise
                        iColonne.Alignement = eAlignement.Droite

                End Select

                'Dimension des lignes
                Hauteur = GetImprimerLigne_Hauteur(iColonne.Libelle, PrintFontB, Printer_Alignement.Center, e, iColonne.Largeur_Print)
                If Hauteur > Print_Corp_Height Then
                    Print_Corp_Height = Hauteur
                End If

                'Ajout
                ReDim Preserve Print_Colonne(Print_Colonne.Length)
                Print_Colonne(Print_Colonne.Length - 1) = iColonne
            End While
            cnx.Reader_Close()
            ' The last column is stretched to the right margin, which absorbs the gaps left by
            ' rounding each width.
            iColonne = Print_Colonne(Print_Colonne.Length - 1)
            iColonne.X2_Print = Print_PageWidth - Print_RightMargin
            iColonne.Largeur_Print = iColonne.X2_Print - iColonne.X1_Print
            Print_Colonne(Print_Colonne.Length - 1) = iColonne

            ' Every caption cell starts from the same saved top, because printing a caption may
            ' move ColTop. The row then ends at that top plus the header height.
            correct_chg_ligne = ColTop
            For i = 0 To Print_Colonne.Length - 1
                iColonne = Print_Colonne(i)
                ColTop = correct_chg_ligne
                e.Graphics.FillRectangle(New SolidBrush(GetColorFromBD(strBackColor_TabCorp)), New Rectangle(iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_Corp_Height))
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_Corp_Height))
                ImprimerLigne(iColonne.Libelle, PrintFontB, Printer_Alignement.Center, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_Corp_Height, strFontColorLibelleB_TabCorp)
            Next
            ColTop = correct_chg_ligne + Print_Corp_Height
            Dim PrintFontDetail As Font = Nothing


            ' Only the first page starts at row 1. Later pages continue from the row saved when
            ' the previous page broke.
            If Print_Page = 1 Then
                Print_iDetail = 1
            End If


            While Print_iDetail <= FactureEnCours.Fact_Detail.Count
                Dim iFact_Detail As sFact_Detail
                iFact_Detail = FactureEnCours.Fact_Detail.Item(Print_iDetail)


                correct_chg_ligne = ColTop
                'ON CALCULE LA HAUTEUR DE LA LIGNE
                strFontname_TabCorp = iFact_Detail.Police_Nom
                strFontSize_TabCorp = iFact_Detail.Police_Taille
                strFontColor_TabCorp = GetDBFromColor(iFact_Detail.Police_Couleur)
                blnFontBold_TabCorp = IIf(iFact_Detail.Police_Bold = "1", True, False)
                blnFontItalic_TabCorp = IIf(iFact_Detail.Police_Italic = "1", True, False)
                If PrintFontDetail IsNot Nothing Then PrintFontDetail.Dispose()

                If blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                    PrintFontDetail = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Not blnFontBold_TabCorp And blnFontItalic_TabCorp Then
                    PrintFontDetail = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf Not blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                    PrintFontDetail = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf blnFontBold_TabCorp And Not blnFontItalic_TabCorp Then
                    PrintFontDetail = New Font(strFontname_TabCorp, strFontSize_TabCorp, FontStyle.Bold, GraphicsUnit.Point)
                End If
                ' First pass: measure every cell of the row without drawing, so the page break can
                ' be decided before any part of the row is printed.
                Print_Corp_Height = 0

                For i = 0 To Print_Colonne.Length - 1
                    iColonne = Print_Colonne(i)
                    Select Case iColonne.Type
                        Case eTabCorp_TypeColonne.ART_Nom
                            'MODIF 2007-11-26 PROBLEME DE TAILLE : REDIMENSIONNER L'IMAGE
                            If iFact_Detail.Type = 2 Then
                                If IO.File.Exists(SharedPath & "\Images\" & iFact_Detail.ART_Libelle) Then
                                    Dim i_img As Image
                                    Dim largImg As Single
                                    Dim hautImg As Single
                                    i_img = Image.FromFile(SharedPath & "\Images\" & iFact_Detail.ART_Libelle)

                                    ' Physical size in mm = pixels / dpi × 25.4. A 600 px wide
                                    ' image at 300 dpi is 50.8 mm wide.
                                    largImg = ((i_img.Size.Width / i_img.HorizontalResolution) * 25.4)
                                    hautImg = ((i_img.Size.Height / i_img.VerticalResolution) * 25.4)
                                    '2008-12-14 PROBLEME LARGEUR SUPERIEURE
                                    If largImg > iColonne.Largeur_Print * Print_Largeur_Echelle Then
                                        hautImg = (hautImg * iColonne.Largeur_Print / largImg)
                                        largImg = iColonne.Largeur_Print
                                        largImg *= Print_Largeur_Echelle
                                        hautImg *= Print_Largeur_Echelle
                                    End If
                                    ' An image taller than the column width is then capped at
                                    ' column width × scale in height, and its width is reduced in
                                    ' the same ratio.
                                    If hautImg > iColonne.Largeur_Print Then
                                        largImg = (iColonne.Largeur_Print * Print_Largeur_Echelle * largImg) / hautImg
                                        hautImg = iColonne.Largeur_Print * Print_Largeur_Echelle
                                    End If
                                    Hauteur = hautImg
                                    i_img.Dispose()
                                End If
                            Else
                                ' An empty designation is measured and printed as a single space,
                                ' so it still takes one line of height.
                                If iFact_Detail.ART_Libelle = "" Then

                                    PrintText = " "
                                Else
                                    PrintText = iFact_Detail.ART_Libelle
                                End If
                                Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFontDetail, Printer_Alignement.Gauche, e, iColonne.Largeur_Print)
                            End If
                        Case eTabCorp_TypeColonne.ART_Num
                            Hauteur = GetImprimerLigne_Hauteur(iFact_Detail.ART_Reference, PrintFont, Printer_Alignement.Gauche, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.ColPerso
                            Hauteur = GetImprimerLigne_Hauteur(iFact_Detail.ColPerso, PrintFont, Printer_Alignement.Gauche, e, iColonne.Largeur_Print)
                        ' Hidden columns are neither measured nor drawn.
                        Case eTabCorp_TypeColonne.Hidden
                            'Non affiché dans le corp'

                        Case eTabCorp_TypeColonne.MontantHT
                            ' A subtotal row shows the running sum instead of its own amount. The
                            ' measured value is the sum before this row is added.
                            If iFact_Detail.IsSousTotal = 0 Then
                                PrintText = AfficherCelluleNumerique(iFact_Detail.MontantHT, iFact_Detail.Type, "")
                                Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                            Else
                                PrintText = FormatNombre(Print_MontantHT_Inter)
                                Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFontDetail, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                            End If
                        Case eTabCorp_TypeColonne.MontantTTC
                            If iFact_Detail.IsSousTotal = 0 Then
                                PrintText = AfficherCelluleNumerique(iFact_Detail.MontantTTC, iFact_Detail.Type, "")
                                Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFontDetail, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                            Else
                                PrintText = FormatNombre(Print_MontantTTC_Inter)
                                Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                            End If
                        Case eTabCorp_TypeColonne.MontantTVA
                            PrintText = AfficherCelluleNumerique(iFact_Detail.MontantTVA, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.NumLigne
                            Hauteur = GetImprimerLigne_Hauteur(CStr(iFact_Detail.NumLigne), PrintFont, Printer_Alignement.Gauche, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.PuHT
                            PrintText = AfficherCelluleNumerique(iFact_Detail.PuHT, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.PuTTC
                            PrintText = AfficherCelluleNumerique(iFact_Detail.PuTTC, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.Qte
                            PrintText = AfficherCelluleNumerique(iFact_Detail.Qte, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.RemiseHT
                            PrintText = AfficherCelluleNumerique(iFact_Detail.RemiseHT, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.RemiseTTC
                            PrintText = AfficherCelluleNumerique(iFact_Detail.RemiseTTC, iFact_Detail.Type, "")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.TxRemise
                            PrintText = AfficherCelluleNumerique(iFact_Detail.txRemise, eFact_TypeLigne.Texte, " %")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.TxTVA
                            PrintText = AfficherCelluleNumerique(iFact_Detail.TxTVA, iFact_Detail.Type, " %")
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.Largeur_Print)
                        Case eTabCorp_TypeColonne.Unite
                            PrintText = iFact_Detail.Unite_Libelle
                            Hauteur = GetImprimerLigne_Hauteur(PrintText, PrintFont, Printer_Alignement.Gauche, e, iColonne.Largeur_Print)

                    End Select
                    ' The row height grows only when a cell is taller than the current height, and
                    ' it is then set to that cell plus the spacing. With spacing 1: cells of 5 and
                    ' 5.5 mm give 6 mm, and a 6.5 mm cell would give 7.5 mm.
                    If Print_Corp_Height < Hauteur Then
                        Print_Corp_Height = Hauteur + Print_Marge_Espace
                    End If
                    ' If the row would reach the footer zone, a closing line is drawn and the page
                    ' ends before anything of the row is printed. Print_iDetail is left unchanged,
                    ' so the same row opens the next page in step 1.
                    If ColTop + Print_Corp_Height >= Print_PageHeight - FooterHeight - Print_BottomMargin Then
                        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, correct_chg_ligne, Print_PageWidth - Print_RightMargin, correct_chg_ligne)
                        PrintFontDetail.Dispose()
                        e.HasMorePages = True
                        Print_Page += 1
                        Print_Etape = 1

                        GoTo FinImpression
                    End If
                Next


                correct_chg_ligne = ColTop

                'MODIF 2008-09-08 Montant TTC et HT null en cas de ST
                Print_MontantTTC_Inter += iFact_Detail.MontantTTC
                Print_MontantHT_Inter += iFact_Detail.MontantHT

                For i = 0 To Print_Colonne.Length - 1
                    iColonne = Print_Colonne(i)
                    ' Second pass: every cell starts at the row top plus the spacing, whatever the
                    ' previous cell did to ColTop.
                    ColTop = correct_chg_ligne + Print_Marge_Espace
                    Select Case iColonne.Type
                        Case eTabCorp_TypeColonne.ART_Nom
                            'MODIF 2007-11-26 PROBLEME DE TAILLE : REDIMENSIONNER L'IMAGE
                            If iFact_Detail.Type = 2 Then
                                If IO.File.Exists(SharedPath & "\Images\" & iFact_Detail.ART_Libelle) Then
                                    Dim i_img As Image
                                    Dim largImg As Single
                                    Dim hautImg As Single
                                    i_img = Image.FromFile(SharedPath & "\Images\" & iFact_Detail.ART_Libelle)

                                    largImg = ((i_img.Size.Width / i_img.HorizontalResolution) * 25.4)
                                    hautImg = ((i_img.Size.Height / i_img.VerticalResolution) * 25.4)
                                    '2008-12-14 PROBLEME LARGEUR SUPERIEURE
                                    If largImg > iColonne.Largeur_Print * Print_Largeur_Echelle Then
                                        hautImg = (hautImg * iColonne.Largeur_Print / largImg)
                                        largImg = iColonne.Largeur_Print
                                        largImg *= Print_Largeur_Echelle
                                        hautImg *= Print_Largeur_Echelle
                                    End If
                                    If hautImg > iColonne.Largeur_Print Then
                                        largImg = (iColonne.Largeur_Print * Print_Largeur_Echelle * largImg) / hautImg
                                        hautImg = iColonne.Largeur_Print * Print_Largeur_Echelle
                                    End If
                                    ' The image is centred in the cell both horizontally and
                                    ' vertically. The offsets use integer division after CLng.
                                    e.Graphics.DrawImage(i_img, New Rectangle(iColonne.X1_Print + CLng(iColonne.X2_Print - iColonne.X1_Print - largImg) \ 2, ColTop + CLng(Print_Corp_Height - hautImg) \ 2, largImg, hautImg))
                                    i_img.Dispose()
                                End If
                            Else
                                If iFact_Detail.ART_Libelle = "" Then

                                    PrintText = " "
                                Else
                                    PrintText = iFact_Detail.ART_Libelle
                                End If
                                ' Designation text and subtotal cells use the row's own font and
                                ' colour. All other cells use the default font and colour.
                                ImprimerLigne(PrintText, PrintFontDetail, Printer_Alignement.Gauche, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_TabCorp)
                            End If
                        Case eTabCorp_TypeColonne.ART_Num
                            ImprimerLigne(iFact_Detail.ART_Reference, PrintFont, Printer_Alignement.Gauche, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.ColPerso
                            ImprimerLigne(iFact_Detail.ColPerso, PrintFont, Printer_Alignement.Gauche, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.Hidden
                            'RIEN DU TOUT
                        Case eTabCorp_TypeColonne.MontantHT
                            If iFact_Detail.IsSousTotal = 0 Then
                                PrintText = AfficherCelluleNumerique(iFact_Detail.MontantHT, iFact_Detail.Type, "")
                                ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                            Else
                                ' A subtotal row prints the accumulated HT sum and then resets it.
                                ' The next subtotal covers only the rows after this one, across
                                ' page breaks too, since the sums are kept at class level.
                                PrintText = FormatNombre(Print_MontantHT_Inter)
                                Print_MontantHT_Inter = 0
                                ImprimerLigne(PrintText, PrintFontDetail, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_TabCorp)
                            End If
                        Case eTabCorp_TypeColonne.MontantTTC
                            If iFact_Detail.IsSousTotal = 0 Then
                                PrintText = AfficherCelluleNumerique(iFact_Detail.MontantTTC, iFact_Detail.Type, "")
                                ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                            Else
                                PrintText = FormatNombre(Print_MontantTTC_Inter)
                                Print_MontantTTC_Inter = 0
                                ImprimerLigne(PrintText, PrintFontDetail, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_TabCorp)
                            End If
                        Case eTabCorp_TypeColonne.MontantTVA
                            PrintText = AfficherCelluleNumerique(iFact_Detail.MontantTVA, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.NumLigne
                            ImprimerLigne(CStr(iFact_Detail.NumLigne), PrintFont, Printer_Alignement.Gauche, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.PuHT
                            PrintText = AfficherCelluleNumerique(iFact_Detail.PuHT, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.PuTTC
                            PrintText = AfficherCelluleNumerique(iFact_Detail.PuTTC, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.Qte
                            PrintText = AfficherCelluleNumerique(iFact_Detail.Qte, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.RemiseHT
                            PrintText = AfficherCelluleNumerique(iFact_Detail.RemiseHT, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.RemiseTTC
                            PrintText = AfficherCelluleNumerique(iFact_Detail.RemiseTTC, iFact_Detail.Type, "")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.TxRemise
                            PrintText = AfficherCelluleNumerique(iFact_Detail.txRemise, eFact_TypeLigne.Texte, " %")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.TxTVA
                            PrintText = AfficherCelluleNumerique(iFact_Detail.TxTVA, iFact_Detail.Type, " %")
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Droite, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)
                        Case eTabCorp_TypeColonne.Unite
                            PrintText = iFact_Detail.Unite_Libelle
                            ImprimerLigne(PrintText, PrintFont, Printer_Alignement.Gauche, e, iColonne.X1_Print, ColTop, iColonne.Largeur_Print, Print_PageHeight, strFontColor_defaut)

                    End Select
                    'Barre Verticale
                    Using penBarre As New Pen(System.Drawing.Color.Black, 0.1F)
                        ' Each column's left and right edges are drawn for the full row height
                        ' plus spacing. Together they form the table's vertical grid.
                        e.Graphics.DrawLine(penBarre, iColonne.X1_Print, correct_chg_ligne, iColonne.X1_Print, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace)
                        e.Graphics.DrawLine(penBarre, iColonne.X2_Print, correct_chg_ligne, iColonne.X2_Print, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace)
                    End Using
                Next

                ' After the last detail row, the rest of the table area is filled with empty ruled
                ' rows one text line tall. The closing block then follows below.
                If FactureEnCours.Fact_Detail.Count = Print_iDetail Then
                    ColTopImprimerLigne_Hauteur = GetImprimerLigne_Hauteur("AAApp", PrintFont, Printer_Alignement.Gauche, e, Print_PageWidth)
                    ColTopImprimerLigne_Hauteur += Print_Marge_Espace
                    ' If the last row itself reached the footer zone, the page ends here. The next
                    ' page skips the table and goes straight to step 2.
                    If ColTop + Print_Corp_Height >= Print_PageHeight - FooterHeight - Print_BottomMargin Then
                        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace, Print_PageWidth - Print_RightMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace)
                        e.HasMorePages = True

                        PrintFontDetail.Dispose()
                        Print_iDetail += 1
                        Print_Page += 1
                        Print_Etape = 2

                        GoTo FinImpression
                    End If
                    If Print_TabCorp_Deplacement Then
                        e.Graphics.DrawLine(stylePointillet, Print_LeftMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace, Print_PageWidth - Print_RightMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace)
                    End If
                    ColTop = correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace
' Reached by falling through after the last row, and by GoTo from the end of the row loop on a
' continuation page whose rows have all been printed.
RAJOUTPIED:
                    If PrintFontDetail IsNot Nothing Then PrintFontDetail.Dispose()
                    ColTopImprimerLigne_Hauteur = GetImprimerLigne_Hauteur("AAApp", PrintFont, Printer_Alignement.Gauche, e, Print_PageWidth)
                    ColTopImprimerLigne_Hauteur += Print_Marge_Espace
                    ' The closing block does not fit below the table on this page. Filler rows run
                    ' down to the footer zone and the page breaks with step still 1. Because
                    ' Print_iDetail is then past the last row, the next page draws only the header
                    ' row and returns here.
                    If ColTop >= Print_PageHeight - FooterHeight - Print_BottomMargin - Pied_Y1 Then
                        While ColTop <= Print_PageHeight - FooterHeight - Print_BottomMargin
                            If ColTop + ColTopImprimerLigne_Hauteur >= Print_PageHeight - FooterHeight - Print_BottomMargin Then
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin, ColTop)
                                e.HasMorePages = True

                                Print_iDetail += 1
                                Print_Page += 1

                                GoTo FinImpression
                            End If
                            If Print_TabCorp_Deplacement Then
                                e.Graphics.DrawLine(stylePointillet, Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin, ColTop)
                            End If
                            For i = 0 To Print_Colonne.Length - 1
                                iColonne = Print_Colonne(i)
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), iColonne.X1_Print, ColTop, iColonne.X1_Print, ColTop + ColTopImprimerLigne_Hauteur)
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), iColonne.X2_Print, ColTop, iColonne.X2_Print, ColTop + ColTopImprimerLigne_Hauteur)
                            Next
                            ColTop += ColTopImprimerLigne_Hauteur
                        End While
                    Else
                        ' The closing block fits. Filler rows stop where the reserved height
                        ' begins, a line closes the table, the step moves to 2, and drawing
                        ' continues at ETAPE2 3 mm lower.
                        While ColTop <= Print_PageHeight - FooterHeight - Print_BottomMargin - Pied_Y1
                            If ColTop + ColTopImprimerLigne_Hauteur >= Print_PageHeight - FooterHeight - Print_BottomMargin - Pied_Y1 Then
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin, ColTop)
                                Print_Etape += 1
                                Print_iDetail += 1
                                ColTop += 3
                                GoTo ETAPE2
                            End If
                            If Print_TabCorp_Deplacement Then
                                e.Graphics.DrawLine(stylePointillet, Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin, ColTop)
                            End If
                            For i = 0 To Print_Colonne.Length - 1
                                iColonne = Print_Colonne(i)
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), iColonne.X1_Print, ColTop, iColonne.X1_Print, ColTop + ColTopImprimerLigne_Hauteur)
                                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), iColonne.X2_Print, ColTop, iColonne.X2_Print, ColTop + ColTopImprimerLigne_Hauteur)
                            Next
                            ColTop += ColTopImprimerLigne_Hauteur
                        End While
                    End If
                Else
                    ' Between rows, only the optional separator is drawn. The row's bottom edge
                    ' comes from the next row or from the filler rows.
                    If Print_TabCorp_Deplacement Then
                        e.Graphics.DrawLine(stylePointillet, Print_LeftMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace, Print_PageWidth - Print_RightMargin, correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace)
                    End If
                End If
                ColTop = correct_chg_ligne + Print_Corp_Height + Print_Marge_Espace

                Print_iDetail += 1
            End While
            ' On a continuation page, a table that already reaches into the reserved height means
            ' the closing block cannot fit even on a fresh page. The user is warned and printing
            ' stops.
            If ColTop >= Print_PageHeight - FooterHeight - Print_BottomMargin - Pied_Y1 Then
                MsgBox("Erreur : Votre pied de page est trop important pour tenir sur une page !" & vbCrLf & "Veuillez diminuer vos commentaires ou informations légales !", MsgBoxStyle.Exclamation)
                e.HasMorePages = False
                GoTo FinDocument
            End If
            GoTo RAJOUTPIED

        End If
        '__________________________ETAPE 2 POUR LE PIED DE PAGE__________________
ETAPE2:
        ' Step 2 draws the closing block at the current ColTop. It is reached on the same page
        ' through the jump above, or on a new page where step 1 is skipped.
        If Print_Etape = 2 Then

            Dim ColTopComm As Single = 0
            Dim ColTopTVAD As Single = 0
            Dim ColTopTOTadd As Single = 0
            Dim ColTopTOT As Single = 0
            Dim X1TOT As Single = 0
            Dim X2TOT As Single = 0
            Dim Y1LigneTot As Single = 0
            ColTopComm = ColTop
            'COMMENTAIRE
            If FactureEnCours.Commentaire_Client <> "" Then
                Dim Texte_Comm As Single = 0
                ' The client comment is boxed at full printable width, 2 mm taller than its text,
                ' followed by a 5 mm gap.
                Texte_Comm = GetImprimerLigne_Hauteur(FormatFACT_Commentaire_Libelle(FactureEnCours.Commentaire_Client, FactureEnCours), PrintFont, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)
                Texte_Comm += 2
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin - Print_LeftMargin, Texte_Comm))
                ImprimerLigne(FormatFACT_Commentaire_Libelle(FactureEnCours.Commentaire_Client, FactureEnCours), PrintFont, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth - Print_RightMargin - Print_LeftMargin, Print_PageWidth, strFontColor_defaut)
                ColTop += 5
            End If


            'LA LEGALE
            ColTopTVAD = ColTop
            ColTopTOTadd = ColTopTVAD
            'TABLEAU TVA
            If Print_TVA_IS Then
                ' The caption row is filled over the whole 60 mm and bordered cell by cell at 25,
                ' 10 and 25 mm.
                e.Graphics.FillRectangle(New SolidBrush(GetColorFromBD(strBackColor_TabCorp)), New Rectangle(Print_LeftMargin, ColTopTOTadd, Print_TVA_Largeur, Print_TVA(0).Hauteur))
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(Print_LeftMargin, ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(0).Hauteur))
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(Print_LeftMargin + (Print_TVA_Largeur * 25 / 60), ColTopTOTadd, Print_TVA_Largeur * 10 / 60, Print_TVA(0).Hauteur))
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60), ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(0).Hauteur))
                ImprimerLigne(Print_TVA(0).BaseHT, PrintFontB, Printer_Alignement.Center, e, Print_LeftMargin, ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(0).Hauteur, strFontColorLibelleB_TabCorp)
                ' The top is reset before each caption, so all three share one line whatever
                ' ImprimerLigne does to the position.
                ColTopTOTadd = ColTopTVAD
                ImprimerLigne(Print_TVA(0).Taux, PrintFontB, Printer_Alignement.Center, e, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60), ColTopTOTadd, Print_TVA_Largeur * 10 / 60, Print_TVA(0).Hauteur, strFontColorLibelleB_TabCorp)
                ColTopTOTadd = ColTopTVAD
                ImprimerLigne(Print_TVA(0).Montant, PrintFontB, Printer_Alignement.Center, e, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60), ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(0).Hauteur, strFontColorLibelleB_TabCorp)
                ColTopTOTadd = ColTopTVAD + Print_TVA(0).Hauteur
                Y1LigneTot = ColTopTOTadd
                ' Data rows are printed 1 mm below their top line. Each row's vertical borders,
                ' and its step down, use the caption row's height plus 2 mm rather than the row's
                ' own height.
                For i = 1 To Print_TVA_COUNT
                    ColTopTOTadd = Y1LigneTot + 1
                    ImprimerLigne(Print_TVA(i).BaseHT, PrintFont, Printer_Alignement.Droite, e, Print_LeftMargin, ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(i).Hauteur, strFontColor_defaut)
                    ColTopTOTadd = Y1LigneTot + 1
                    ImprimerLigne(Print_TVA(i).Taux, PrintFont, Printer_Alignement.Droite, e, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60), ColTopTOTadd, Print_TVA_Largeur * 10 / 60, Print_TVA(i).Hauteur, strFontColor_defaut)
                    ColTopTOTadd = Y1LigneTot + 1
                    ImprimerLigne(Print_TVA(i).Montant, PrintFont, Printer_Alignement.Droite, e, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60), ColTopTOTadd, Print_TVA_Largeur * 25 / 60, Print_TVA(i).Hauteur, strFontColor_defaut)
                    e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, Y1LigneTot, Print_LeftMargin, Y1LigneTot + Print_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin + (Print_TVA_Largeur * 25 / 60), Y1LigneTot, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60), Y1LigneTot + Print_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60), Y1LigneTot, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60), Y1LigneTot + Print_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60) + (Print_TVA_Largeur * 25 / 60), Y1LigneTot, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60) + (Print_TVA_Largeur * 25 / 60), Y1LigneTot + Print_TVA(0).Hauteur + 2)
                    Y1LigneTot = Y1LigneTot + Print_TVA(0).Hauteur + 2
                    ' Only after the last VAT row is a horizontal line drawn, closing the table at
                    ' the bottom.
                    If i = Print_TVA_COUNT Then
                        e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), Print_LeftMargin, Y1LigneTot, Print_LeftMargin + (Print_TVA_Largeur * 25 / 60) + (Print_TVA_Largeur * 10 / 60) + (Print_TVA_Largeur * 25 / 60), Y1LigneTot)
                    End If
                Next
            End If
            'TABLEAU TOTAUX
            ColTopTOT = ColTopTVAD
            ' The totals grid starts at the same height as the VAT table, to its right.
            Y1LigneTot = ColTopTOT
            For i = 1 To Print_TOT_COUNT
                ' Slot positions from the left margin: 62, 94, 126 and 158 mm (4 × 24 equals 3 ×
                ' 32). Each box is 30 mm wide with 2 mm gaps; the fourth slot runs to the right
                ' margin.
                Select Case (i Mod 4)
                    Case 0
                        X1TOT = Print_LeftMargin + Print_TVA_Largeur + 2 + 4 * 24
                        X2TOT = Print_PageWidth - Print_RightMargin
                    Case 3
                        X1TOT = Print_LeftMargin + Print_TVA_Largeur + 2 + 2 * 32
                        X2TOT = X1TOT + 30
                        ' The last total, in any slot, is stretched to the right margin.
                        If i = Print_TOT_COUNT Then
                            X2TOT = Print_PageWidth - Print_RightMargin
                        End If
                    Case 2
                        X1TOT = Print_LeftMargin + Print_TVA_Largeur + 2 + 1 * 32
                        X2TOT = X1TOT + 30
                        If i = Print_TOT_COUNT Then
                            X2TOT = Print_PageWidth - Print_RightMargin
                        End If
                    Case 1
                        X1TOT = Print_LeftMargin + Print_TVA_Largeur + 2 + 0 * 32
                        X2TOT = X1TOT + 30
                        If i = Print_TOT_COUNT Then
                            X2TOT = Print_PageWidth - Print_RightMargin
                        End If
                End Select
                ColTopTOT = Y1LigneTot
                ' Each box is a shaded, bordered label cell above an amount area. The amount area
                ' is closed by side lines and a bottom line, and its text is printed 1 mm below
                ' the label.
                e.Graphics.FillRectangle(New SolidBrush(GetColorFromBD(strBackColor_TabCorp)), New Rectangle(X1TOT, ColTopTOT, X2TOT - X1TOT, Print_TOT(i).HauteurLibelle))
                e.Graphics.DrawRectangle(New Pen(System.Drawing.Color.Black, 0.1F), New Rectangle(X1TOT, ColTopTOT, X2TOT - X1TOT, Print_TOT(i).HauteurLibelle))
                ImprimerLigne(Print_TOT(i).Libelle, PrintFontB, Printer_Alignement.Center, e, X1TOT, ColTopTOT, X2TOT - X1TOT, Print_TOT(i).HauteurLibelle, strFontColorLibelleB_TabCorp)
                ColTopTOT = Y1LigneTot + Print_TOT(i).HauteurLibelle
                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), X1TOT, ColTopTOT, X1TOT, ColTopTOT + Print_TOT(i).HauteurMontant)
                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), X2TOT, ColTopTOT, X2TOT, ColTopTOT + Print_TOT(i).HauteurMontant)
                e.Graphics.DrawLine(New Pen(System.Drawing.Color.Black, 0.1F), X1TOT, ColTopTOT + Print_TOT(i).HauteurMontant, X2TOT, ColTopTOT + Print_TOT(i).HauteurMontant)
                ColTopTOT = Y1LigneTot + Print_TOT(i).HauteurLibelle + 1
                ImprimerLigne(Print_TOT(i).Montant, PrintFont, Printer_Alignement.Droite, e, X1TOT, ColTopTOT, X2TOT - X1TOT, Print_TOT(i).HauteurMontant, strFontColor_defaut)
                ' After the fourth box in a grid row, the next grid row starts lower by the
                ' unified height plus 5 mm, matching the reservation made earlier.
                If i Mod 4 = 0 Then
                    Y1LigneTot = Y1LigneTot + Print_TOT(i).Hauteur + 5
                    ColTopTOT = Y1LigneTot
                End If
            Next
            ' The payment text starts 2 mm below whichever of the VAT table or the totals grid
            ' reached further down.
            If ColTopTOTadd > ColTopTOT Then
                ColTop = ColTopTOTadd
            Else
                ColTop = ColTopTOT
            End If
            ColTop += 2
            ' Payment mode and legal information are printed one after the other at full printable
            ' width, each in its own font and colour.
            ImprimerLigne(Print_Reglement, PrintFont, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth - Print_LeftMargin - Print_RightMargin, Print_PageHeight, strFontColor_defaut)
            ImprimerLigne(FormatFACT_Commentaire_Libelle(FactureEnCours.Info_Legale, FactureEnCours), PrintFontC, Printer_Alignement.Gauche, e, Print_LeftMargin, ColTop, Print_PageWidth - Print_LeftMargin - Print_RightMargin, Print_PageHeight, strFontColor_Legal)

        End If


        ' Reached after the closing block is drawn. The table step leaves only by GoTo, so it
        ' never falls through to here. Resetting page, row, step and subtotal sums lets
        ' the next print run start again from the first page.
FinDocument:
        e.HasMorePages = False
        Print_Page = 1
        Print_iDetail = 1
        Print_Etape = 1

        Print_MontantTTC_Inter = 0
        Print_MontantHT_Inter = 0
' Page breaks land here directly and keep the counters as they are. Only a finished or
' abandoned document passes through the reset above.
FinImpression:
        ' The fonts, pen and connection created for this page are released on both exits. The
        ' per-row detail font is disposed inside step 1.
        PrintFont.Dispose()
        PrintFontB.Dispose()
        PrintFontC.Dispose()
        PrintFontFooter.Dispose()
        stylePointillet.Dispose()
        cnx.Dispose()
        cnx = Nothing
        Cursor.Current = Cursors.Default
    End Sub

End Class
