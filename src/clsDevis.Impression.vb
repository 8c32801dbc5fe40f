' Draws one page of a quote or order each time the printer's PrintPage event fires, working in
' millimetres on the page. On each call the handler first measures every part of the closing
' section: the customer comment, the VAT table, the totals grid, and the payment and legal text.
' It then draws the header, the reference lines, the bottom logos and footer text, the column
' table of detail rows, and finally the closing section itself. Progress across pages is kept in
' fields outside the method: Print_Page, Print_iDetail (next detail row), Print_Etape (1 while the
' table is still printing, 2 when only the closing section remains) and the running subtotals
' Print_MontantHT_Inter and Print_MontantTTC_Inter. A page break sets e.HasMorePages and jumps to
' FIN_IMPRESSION with those fields kept, and only a finished document resets them for the next
' print run.
Imports System.IO
Imports System.Drawing.Printing
Imports <xmlns:w="http://schemas.microsoft.com/office/word/2003/wordml">

Partial Public Class clsDevis


    ''' <summary>
    ''' Every local is rebuilt on each call, so fonts, footer heights, the VAT rows and the totals
    ''' grid are recomputed for every page. Only the Print_ fields remember where the previous page
    ''' stopped. Layout settings come from GetConfigValeur, the document data from DevisEnCours, and
    ''' the table columns from the defENTETE table.
    ''' </summary>
    Protected Sub Printer_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
        Dim V As Single
        ' Col is a structure filled field by field and then stored in tPrint_Colonne. Reading it
        ' back from the array and writing it again is how a stored column gets changed.
        Dim Col As sPrint_Colonne
        ' HLigne_Col first holds the height of the column title row, the tallest title measured.
        ' Inside the detail loop it is reset to hold the height of the current detail row.
        Dim HLigne_Col As Single

        ' Y is the running vertical position in millimetres. ImprimerLigne moves the Y it is given
        ' down by what it drew. That is why successive calls at the same Y stack lines one below
        ' another, and why some code saves Y and restores it between calls.
        Dim Y As Single = Print_TopMargin
        ' Haut_Y_Client first records the bottom of the client address block, so the reference
        ' lines can never end above it. Inside the detail loop it is reused as the top edge of the
        ' row being drawn.
        Dim Haut_Y_Client As Single = 0
        ' Haut_Y_Reference becomes the position 5 mm below the document title, where the reference
        ' lines start. It stays 0 when the header is not drawn on this page, so the references
        ' then start wherever Y already is.
        Dim Haut_Y_Reference As Single = 0
        Dim Haut_Y_Libelle As Single = 0
        Dim I As Integer
        Dim Str As String = ""
        Dim YMax As Single = Print_PageHeight - Print_BottomMargin
        ' MargeCol is extra spacing in millimetres added to every detail row's height and used as
        ' the offset from a row's top edge to its text.
        Dim MargeCol As Single = FaireNombre(GetConfigValeur("DEVIS_PRINT_ESPACE"))

        Dim ObjFontName As String
        Dim ObjFontSize As String
        Dim ObjFontColor As String
        Dim ObjFontBold As Boolean
        Dim ObjFontItalic As Boolean

        Dim PrintDetail_Font As Font = Nothing

        Dim FontColor As String
        Dim DB As New ClsDatabase("")
        ' The pen width is given in page units. Once PageUnit is set to millimetres, every border
        ' and separator is 0.1 mm thick.
        Dim TraitPen As New Pen(Color.Black, 0.1)

        'Piedpage Normal
        Dim PiedPageFontAmplitude As Single = 20

        ' The wait cursor is set back to the default at FIN_IMPRESSION. That label is passed both
        ' on page breaks and on the last page, so the cursor is restored either way.
        Cursor.Current = Cursors.WaitCursor


        Y = Print_TopMargin

        'Mode A4 par defaut !!!
        e.Graphics.PageUnit = GraphicsUnit.Millimeter


        Dim DocImageLogoCoef As Decimal
        ' Converts the configured percentage into a fraction, for example 80 into 0.8. This
        ' fraction caps how much of the label column's width an image inside a detail row may
        ' take.
        DocImageLogoCoef = CInt(GetConfigValeur("DOC_IMAGE_PRINT_LARGEUR")) / 100

        Dim ShowLogoSuite As Boolean
        Dim ShowTVA_IS As Boolean
        ShowLogoSuite = IntToBool(GetConfigValeur("DOC_LOGO_PAGE_SUITE"))
        ' ShowTVA_IS controls three things: whether the VAT breakdown table is built and drawn,
        ' whether the gross HT and VAT totals appear, and whether the gross TTC total is shown
        ' under its own label or as "Total Net".
        ShowTVA_IS = IntToBool(GetConfigValeur("IMPRIMER_TVA_IS"))

        'Est ce qu'il faut affichez la monaie
        Dim Monaie As String = ""
        ' The currency sign, with a leading space, is only ever appended to the TOTALTTCNET amount
        ' in the totals grid.
        If GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE_SHOW") = "1" Then
            Monaie = " " & GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE")
        End If


        'Font par defaut

        ObjFontName = GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME")
        ' FaireNombre normalises the configured size text before CSng turns it into the point size
        ' used by the Font constructor.
        ObjFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE"))
        FontColor = GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR")
        ObjFontBold = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD") = "1", True, False)
        ObjFontItalic = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC") = "1", True, False)
        ' The four branches cover every bold and italic combination, so the font is always
        ' created. The same pattern builds the header, legal, address, reference, remark and
        ' per-row fonts further down.
        If ObjFontBold = True And ObjFontItalic = True Then
            PrintDetail_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = True Then
            PrintDetail_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = False Then
            PrintDetail_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
        ElseIf ObjFontBold = True And ObjFontItalic = False Then
            PrintDetail_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
        End If


        Dim PrintEntete_Font As Font = Nothing
        Dim PrintEntete_FontColor As String


        ObjFontName = GetConfigValeur("CONFIG_MP_ENTETE_FONTNAME")
        ObjFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_ENTETE_FONTSIZE"))
        PrintEntete_FontColor = GetConfigValeur("CONFIG_MP_ENTETE_FONTCOLOR")
        ObjFontBold = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTBOLD") = "1", True, False)
        ObjFontItalic = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTITALIC") = "1", True, False)
        Dim ObjBackColor As String
        ObjBackColor = GetConfigValeur("CONFIG_MP_ENTETE_BACKCOLOR")
        ' FondBrush fills the column title cells, the VAT table header and every total label cell,
        ' so all the header-styled cells share the configured background colour.
        Dim FondBrush As New SolidBrush(GetColorFromBD(ObjBackColor))

        If ObjFontBold = True And ObjFontItalic = True Then
            PrintEntete_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = True Then
            PrintEntete_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = False Then
            PrintEntete_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
        ElseIf ObjFontBold = True And ObjFontItalic = False Then
            PrintEntete_Font = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
        End If
        'Calcul de la hauteur des libelles
        Dim HPied_Marge As Single = 5
        ' HPied_Libelle adds up the full height the closing section needs below the detail table.
        ' It starts from a 5 mm margin, and the comment, the VAT table or totals grid, and the
        ' payment and legal text are added to it.
        Dim HPied_Libelle As Single = HPied_Marge
        Dim HPied_Autres As Single

        'Calcul de la hauteur des libelles du Pied de page
        Dim HPied_Commentaire As Single = 0

        ' The comment is measured across the printable width with the detail font. The 7 mm added
        ' on top matches the drawing step: the comment box is 2 mm taller than the text, and Y
        ' then moves 5 mm further.
        If DevisEnCours.Commentaire_Client <> "" Then
            HPied_Commentaire = GetImprimerLigne_Hauteur(FormatDEVIS_Commentaire_Libelle(DevisEnCours.Commentaire_Client, DevisEnCours), PrintDetail_Font, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)
            HPied_Commentaire += 7
        End If

        'calculer la Hauteur du Pied + le commentaire. 
        HPied_Libelle += HPied_Commentaire

        'calculer la Hauteur de la TVA
        'obtenir le tableau des lignes de TV
        Dim tPrint_TVA() As sPrint_TVA
        ' ReDim with -1 gives an empty array. Index 0 is then filled with the column captions, and
        ' the rates with a non-zero amount follow at indexes 1 to tPrint_TVA_count.
        ReDim tPrint_TVA(-1)
        Dim tPrint_TVA_count As Integer = 0
        Dim HPied_LignesTVA As Single

        ' The VAT table is only built when VAT printing is enabled. When it is off, tPrint_TVA
        ' stays empty and HPied_LignesTVA stays 0, so the footer height does not count it.
        If ShowTVA_IS = True Then
            'Imprimer HT
            ReDim Preserve tPrint_TVA(tPrint_TVA_count)
            tPrint_TVA(0).BaseHT = "Base HT"
            tPrint_TVA(0).Taux = "Taux"
            tPrint_TVA(0).Montant = "Montant"
            ' Devis_TVA is read from index 1 up to Count, one entry per VAT rate on the document.
            For I = 1 To DevisEnCours.Devis_TVA.Count
                Dim Curr_TVA As sDevis_TVA


                Curr_TVA = DevisEnCours.Devis_TVA(I)
                ' Rates whose VAT amount is zero get no row, so the table only lists rates that
                ' actually contribute tax.
                If Curr_TVA.DEVIS_TVA_Montant <> 0 Then
                    tPrint_TVA_count = tPrint_TVA_count + 1
                    ReDim Preserve tPrint_TVA(tPrint_TVA_count)
                    tPrint_TVA(tPrint_TVA_count).BaseHT = FormatNombre(Curr_TVA.Devis_TVA_Base)
                    tPrint_TVA(tPrint_TVA_count).Taux = FormatNombre(Curr_TVA.Devis_TVA_TxTva)
                    tPrint_TVA(tPrint_TVA_count).Montant = FormatNombre(Curr_TVA.DEVIS_TVA_Montant)
                    tPrint_TVA(tPrint_TVA_count).Hauteur = 0
                End If
            Next I
            'Calculer les hauteurs
            For I = 0 To tPrint_TVA_count

                ' The widths 25, 10 and 25 mm are the cell widths used when the table is drawn, so
                ' each measured height matches the wrapped text drawn later. Row 0 is measured in
                ' the header font and the data rows in the detail font.
                V = GetImprimerLigne_Hauteur(tPrint_TVA(I).BaseHT, IIf(I = 0, PrintEntete_Font, PrintDetail_Font), Printer_Alignement.Droite, e, 25)
                If V > tPrint_TVA(I).Hauteur Then
                    tPrint_TVA(I).Hauteur = V
                End If
                V = GetImprimerLigne_Hauteur(tPrint_TVA(I).Taux, IIf(I = 0, PrintEntete_Font, PrintDetail_Font), Printer_Alignement.Droite, e, 10)
                If V > tPrint_TVA(I).Hauteur Then
                    tPrint_TVA(I).Hauteur = V
                End If
                V = GetImprimerLigne_Hauteur(tPrint_TVA(I).Montant, IIf(I = 0, PrintEntete_Font, PrintDetail_Font), Printer_Alignement.Droite, e, 25)
                If V > tPrint_TVA(I).Hauteur Then
                    tPrint_TVA(I).Hauteur = V
                End If
                ' The table height is each row's tallest cell plus 2 mm per data row. For example,
                ' a 5 mm caption row and two 4 mm rate rows give 5 + (4 + 2) + (4 + 2) = 17 mm.
                HPied_LignesTVA = HPied_LignesTVA + tPrint_TVA(I).Hauteur
                If I > 0 Then HPied_LignesTVA = HPied_LignesTVA + 2
            Next
            HPied_Libelle += HPied_LignesTVA
        End If


        'calculer la Hauteur des autres données
        Dim tPrint_TOT() As sPrint_TOT
        ' The totals list keeps index 0 unused. Entries sit at indexes 1 to tPrint_TOT_count,
        ' which later lets the grid treat I Mod 4 as the position inside a row of four cells.
        ReDim tPrint_TOT(-1)
        Dim tPrint_TOT_count As Integer = 0

        ' The footer entries are read in their stored order, and the order matters: the
        ' TOTALHTBRUT case looks at the entry after it, and TOTALHTNET looks at the last entry
        ' already kept.
        For I = 1 To DevisEnCours.Devis_Pied.Count
            Dim Curr_Primer As sDevis_Pied
            Curr_Primer = DevisEnCours.Devis_Pied(I)

            ' The gross HT total appears under its own label when VAT is shown. Without VAT it
            ' appears, labelled "Total Brut", only when the very next entry is a DETAILHT line
            ' with a non-zero amount.
            If Curr_Primer.Devis_Pied_Type = "TOTALHTBRUT" Then
                If ShowTVA_IS Then
                    tPrint_TOT_count = tPrint_TOT_count + 1
                    ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                    ' Each label gets its percentage in brackets when one is set. For example, a
                    ' label with 10 becomes that label followed by " (10 %)" after FormatNombre; a
                    ' zero percentage adds nothing.
                    tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                    tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                    tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                    tPrint_TOT(tPrint_TOT_count).Hauteur = 0
                Else
                    ' AndAlso stops the look-ahead from reading past the last footer entry when
                    ' TOTALHTBRUT is the final one.
                    If I < DevisEnCours.Devis_Pied.Count AndAlso DevisEnCours.Devis_Pied(I + 1).Devis_Pied_Type = "DETAILHT" Then
                        If DevisEnCours.Devis_Pied(I + 1).Devis_Pied_Montant <> 0 Then
                            tPrint_TOT_count = tPrint_TOT_count + 1
                            ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                            tPrint_TOT(tPrint_TOT_count).Libelle = "Total Brut" & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                            tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                            tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                            tPrint_TOT(tPrint_TOT_count).Hauteur = 0
                        End If
                    End If
                End If
            ElseIf Curr_Primer.Devis_Pied_Type = "TOTALTVA" Then
                ' The total VAT amount is added only when VAT printing is on.
                If ShowTVA_IS Then
                    tPrint_TOT_count = tPrint_TOT_count + 1
                    ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                    tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                    tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                    tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                    tPrint_TOT(tPrint_TOT_count).Hauteur = 0
                End If
            ElseIf Curr_Primer.Devis_Pied_Type = "TOTALTTCBRUT" Then
                ' The gross TTC total is always kept, even when its amount is zero. Without VAT
                ' its label is replaced by "Total Net".
                tPrint_TOT_count = tPrint_TOT_count + 1
                ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                If ShowTVA_IS Then
                    tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                Else
                    tPrint_TOT(tPrint_TOT_count).Libelle = "Total Net" & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                End If
                tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                tPrint_TOT(tPrint_TOT_count).HauteurLibelle = 0
                tPrint_TOT(tPrint_TOT_count).HauteurMontant = 0
            ElseIf Curr_Primer.Devis_Pied_Type = "TOTALTTCNET" Then
                ' The net TTC total is always kept and is the only amount that carries the
                ' currency sign.
                tPrint_TOT_count = tPrint_TOT_count + 1
                ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant) & Monaie
                tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                tPrint_TOT(tPrint_TOT_count).HauteurLibelle = 0
                tPrint_TOT(tPrint_TOT_count).HauteurMontant = 0
            ElseIf Curr_Primer.Devis_Pied_Montant <> 0 Then
                If Curr_Primer.Devis_Pied_Type = "TOTALHTNET" Then
                    ' The Length check guards the read of the last kept entry. With nothing kept
                    ' yet, the array is still empty and index 0 does not exist.
                    If tPrint_TOT.Length > tPrint_TOT_count Then
                        ' The net HT total is shown only right after a kept DETAILHT entry and
                        ' only when VAT is printed. It then closes a group of HT details.
                        If tPrint_TOT(tPrint_TOT_count).Type = "DETAILHT" Then
                            If ShowTVA_IS Then
                                tPrint_TOT_count = tPrint_TOT_count + 1
                                ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                                tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                                tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                                tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                                tPrint_TOT(tPrint_TOT_count).Hauteur = 0
                            End If
                        End If
                    End If

                Else
                    ' Remaining non-zero entries, such as DETAILHT lines, are copied with their
                    ' label, percentage and formatted amount.
                    tPrint_TOT_count = tPrint_TOT_count + 1
                    ReDim Preserve tPrint_TOT(tPrint_TOT_count)
                    tPrint_TOT(tPrint_TOT_count).Libelle = Curr_Primer.Devis_Pied_Libelle & IIf(Curr_Primer.Devis_Pied_Pourcentage <> 0, " (" & FormatNombre(Curr_Primer.Devis_Pied_Pourcentage) & " %)", "")
                    tPrint_TOT(tPrint_TOT_count).Montant = FormatNombre(Curr_Primer.Devis_Pied_Montant)
                    tPrint_TOT(tPrint_TOT_count).Type = Curr_Primer.Devis_Pied_Type
                    tPrint_TOT(tPrint_TOT_count).Hauteur = 0
                    If Curr_Primer.Devis_Pied_Type = "TOTALTTCNET" Then
                        tPrint_TOT(tPrint_TOT_count).Montant &= Monaie
                    End If
                End If

            End If
        Next

        'Calculer la hauteur Totale

        For I = 1 To tPrint_TOT_count
            'hauteur des cellules
            V = GetImprimerLigne_Hauteur(tPrint_TOT(I).Libelle, PrintEntete_Font, Printer_Alignement.Center, e, 30)
            tPrint_TOT(I).HauteurLibelle = V
            V = GetImprimerLigne_Hauteur(tPrint_TOT(I).Montant, PrintDetail_Font, Printer_Alignement.Droite, e, 30)
            tPrint_TOT(I).HauteurMontant = V
            tPrint_TOT(I).HauteurMontant += 2
            tPrint_TOT(I).Hauteur = tPrint_TOT(I).HauteurMontant + tPrint_TOT(I).HauteurLibelle
            ' When a row of four cells is complete, the tallest of the four is copied to all of
            ' them, along with its label and amount heights. For example, heights 12, 16, 12 and
            ' 12 all become 16, so the cells in one grid row line up.
            If I Mod 4 = 0 Then
                If tPrint_TOT(I).Hauteur < tPrint_TOT(I - 1).Hauteur Then
                    tPrint_TOT(I).Hauteur = tPrint_TOT(I - 1).Hauteur
                    tPrint_TOT(I).HauteurMontant = tPrint_TOT(I - 1).HauteurMontant
                    tPrint_TOT(I).HauteurLibelle = tPrint_TOT(I - 1).HauteurLibelle
                End If
                If tPrint_TOT(I).Hauteur < tPrint_TOT(I - 2).Hauteur Then
                    tPrint_TOT(I).Hauteur = tPrint_TOT(I - 2).Hauteur
                    tPrint_TOT(I).HauteurMontant = tPrint_TOT(I - 2).HauteurMontant
                    tPrint_TOT(I).HauteurLibelle = tPrint_TOT(I - 2).HauteurLibelle
                End If
                If tPrint_TOT(I).Hauteur < tPrint_TOT(I - 3).Hauteur Then
                    tPrint_TOT(I).Hauteur = tPrint_TOT(I - 3).Hauteur
                    tPrint_TOT(I).HauteurLibelle = tPrint_TOT(I - 3).HauteurLibelle
                    tPrint_TOT(I).HauteurMontant = tPrint_TOT(I - 3).HauteurMontant
                End If

                tPrint_TOT(I - 1).Hauteur = tPrint_TOT(I).Hauteur
                tPrint_TOT(I - 2).Hauteur = tPrint_TOT(I).Hauteur
                tPrint_TOT(I - 3).Hauteur = tPrint_TOT(I).Hauteur

                tPrint_TOT(I - 1).HauteurLibelle = tPrint_TOT(I).HauteurLibelle
                tPrint_TOT(I - 2).HauteurLibelle = tPrint_TOT(I).HauteurLibelle
                tPrint_TOT(I - 3).HauteurLibelle = tPrint_TOT(I).HauteurLibelle

                tPrint_TOT(I - 1).HauteurMontant = tPrint_TOT(I).HauteurMontant
                tPrint_TOT(I - 2).HauteurMontant = tPrint_TOT(I).HauteurMontant
                tPrint_TOT(I - 3).HauteurMontant = tPrint_TOT(I).HauteurMontant
                ' Each complete row of four adds its common height plus 5 mm of spacing to the
                ' grid height.
                HPied_Autres += tPrint_TOT(I).Hauteur + 5
            End If

        Next
        ' A last row with fewer than four cells counts only its own tallest cell. With 6 totals,
        ' indexes 5 and 6 are scanned from 6 - 2 + 1 = 5, and their height plus 5 mm is added.
        If tPrint_TOT_count Mod 4 <> 0 Then
            Dim HDerniereLigne As Single = 0
            For I = tPrint_TOT_count - (tPrint_TOT_count Mod 4) + 1 To tPrint_TOT_count
                If tPrint_TOT(I).Hauteur > HDerniereLigne Then HDerniereLigne = tPrint_TOT(I).Hauteur
            Next
            HPied_Autres += HDerniereLigne + 5
        End If

        ' The VAT table and the totals grid sit side by side, so the larger of the two decides.
        ' For example, margin 5 + comment 12 + VAT 17 = 34, while a grid of 32 gives 32 + 12 + 5 =
        ' 49, so 49 mm is reserved.
        If HPied_Libelle < HPied_Autres + HPied_Commentaire + HPied_Marge Then
            HPied_Libelle = HPied_Autres + HPied_Commentaire + HPied_Marge
        End If

        'Ajouter le Texte pour le Mode de règlement 
        Dim GR As New clsmReglement
        Dim Re As New clsRegl
        ' The payment line combines the fixed caption with the payment mode name that
        ' GetmReglement returns for the document's mREGLEMENT_ID.
        Dim FooterReglement As String = "Mode de règlement : " & GR.GetmReglement(DevisEnCours.mREGLEMENT_ID)

        If GetConfigValeur("REGL_SHOW_DEVIS_ECHEANCE") = "1" Then
            ' With the deadline setting on, the deadline text for this document is appended to the
            ' same payment line.
            FooterReglement &= Re.GetREGL_Echeances_Libelle(DevisEnCours.Devis_ID, clsRegl.eReglDet_Document_Type.CLT_Devis)
        End If
        Dim FooterNbrLignes As Single
        ' The payment text is measured with one extra line of "-" so the reserved height leaves a
        ' spare line below the text.
        FooterNbrLignes = GetImprimerLigne_Hauteur(FooterReglement & vbCrLf & "-", PrintDetail_Font, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)

        Dim Legal_Font_Name As String
        Dim Legal_Font_Size As String
        Dim Legal_Font_Couleur As String
        Dim Legal_Font_Bold As Boolean
        Dim Legal_Font_Italic As Boolean

        Dim Legal_Font As Font = Nothing


        Legal_Font_Name = GetConfigValeur("CONFIG_MP_LEGAL_FONTNAME")
        Legal_Font_Size = FaireNombre(GetConfigValeur("CONFIG_MP_LEGAL_FONTSIZE"))
        Legal_Font_Couleur = GetConfigValeur("CONFIG_MP_LEGAL_FONTCOLOR")
        Legal_Font_Bold = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTBOLD") = "1", True, False)
        Legal_Font_Italic = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTITALIC") = "1", True, False)


        If Legal_Font_Bold = True And Legal_Font_Italic = True Then
            Legal_Font = New Font(Legal_Font_Name, CSng(Legal_Font_Size), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Legal_Font_Bold = False And Legal_Font_Italic = True Then
            Legal_Font = New Font(Legal_Font_Name, CSng(Legal_Font_Size), FontStyle.Italic, GraphicsUnit.Point)
        ElseIf Legal_Font_Bold = False And Legal_Font_Italic = False Then
            Legal_Font = New Font(Legal_Font_Name, CSng(Legal_Font_Size), FontStyle.Regular, GraphicsUnit.Point)
        ElseIf Legal_Font_Bold = True And Legal_Font_Italic = False Then
            Legal_Font = New Font(Legal_Font_Name, CSng(Legal_Font_Size), FontStyle.Bold, GraphicsUnit.Point)
        End If

        ' The legal information gets the same extra line. It is measured with its own configured
        ' font, which is also the font used to draw it at the end.
        FooterNbrLignes += GetImprimerLigne_Hauteur(FormatDEVIS_Commentaire_Libelle(DevisEnCours.Info_Legale, DevisEnCours) & vbCrLf & "-", Legal_Font, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)

        ' From here on HPied_Libelle is final. The detail table uses it to decide where filler
        ' rows stop and whether the closing section still fits on the page.
        HPied_Libelle += FooterNbrLignes
        '***************************************************************************************
        ' HEADER
        '***************************************************************************************
        If ShowLogoSuite = True Or Print_Page = 1 Then

            Dim MargeHaut As String = GetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE")
            ' Header type 2 leaves a blank top area of the configured height on the printer
            ' and falls back to type 1 otherwise. Type 1 is the company name and address as
            ' text. Type 3 is a full-width image. Type 4 is a logo with the text to its right.
            ' Any other value prints nothing.
            Select Case MargeHaut
                Case "2"
                    If (Print_Methode = ePrint_Methode.Imprimante) Then
                        ' Type 2 on a printer only moves Y down to the configured millimetre
                        ' height, leaving that band blank. Any other print method goes to the text
                        ' block instead.
                        Y = CSng(GetConfigValeur("CONFIG_MP_MARGE_HAUT_MM"))
                    Else
                        GoTo SOC_HEADER_LINE
                    End If

                Case "1"
                    'bloc de text raison sociale + adresse 
SOC_HEADER_LINE:
                    Dim SOC_HEADER_LINE_1_Font As Font
                    Dim SOC_HEADER_LINE_2_Font As Font
                    ' The company name is drawn 16 pt bold and the address block 12 pt regular,
                    ' both in the default detail font family, whatever the header font settings
                    ' are.
                    SOC_HEADER_LINE_1_Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 16.0!, FontStyle.Bold)
                    SOC_HEADER_LINE_2_Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 12.0!, FontStyle.Regular)

                    Dim SOC_HEADER_LINE_1 As String
                    Dim SOC_HEADER_LINE_2 As String
                    SOC_HEADER_LINE_1 = GetConfigValeur("SOC_RAISONSOCIALE")
                    ' Both calls start at the same Y. The address lands under the company name
                    ' because the first call moves Y down.
                    ImprimerLigne(SOC_HEADER_LINE_1, SOC_HEADER_LINE_1_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, Print_PageWidth, Print_PageHeight)
                    SOC_HEADER_LINE_2 = GetConfigValeur("SOC_ADRESSE") & vbCrLf
                    SOC_HEADER_LINE_2 &= GetConfigValeur("SOC_CP") & " " & GetConfigValeur("SOC_VILLE")
                    ImprimerLigne(SOC_HEADER_LINE_2, SOC_HEADER_LINE_2_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, Print_PageWidth, Print_PageHeight)

                    ' These fonts are created per page, so they are disposed as soon as the header
                    ' text is drawn.
                    SOC_HEADER_LINE_2_Font.Dispose()
                    SOC_HEADER_LINE_2_Font = Nothing
                    SOC_HEADER_LINE_1_Font.Dispose()
                    SOC_HEADER_LINE_1_Font = Nothing

                Case "3"
                    'Image Ent
                    Dim Logo_Entete_Hauteur As Single = 0
                    Dim Logo_Entete_Largeur As Single = 0
                    ' The header image is looked up under SharedPath in the Logo folder. If the
                    ' file is missing, nothing is drawn and Y does not move.
                    If File.Exists(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE")) Then

                        Dim EnteteImg As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))
                        Dim ImgRect As Rectangle

                        ' The image is drawn 30 mm tall with its aspect ratio kept, and is shrunk
                        ' if too wide. For example, 600 by 200 pixels gives 90 mm wide. 1200 by
                        ' 100 gives 360 mm; with 190 mm printable, the height becomes 30 × 190 /
                        ' 360 ≈ 15.8 mm and the width 190 mm.
                        Logo_Entete_Hauteur = 30
                        Logo_Entete_Largeur = EnteteImg.Size.Width * Logo_Entete_Hauteur / EnteteImg.Size.Height
                        If Logo_Entete_Largeur > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                            Logo_Entete_Hauteur = Logo_Entete_Hauteur * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Logo_Entete_Largeur
                            Logo_Entete_Largeur = Print_PageWidth - Print_RightMargin - Print_LeftMargin
                        End If
                        ' Rectangle takes integer coordinates, so the millimetre position and size
                        ' are rounded to whole millimetres when the image is drawn.
                        ImgRect = New Rectangle(Print_LeftMargin, Y, Logo_Entete_Largeur, Logo_Entete_Hauteur)
                        e.Graphics.DrawImage(EnteteImg, ImgRect)
                        ImgRect = Nothing
                        EnteteImg.Dispose()

                    End If
                    Y += Logo_Entete_Hauteur


                Case "4"

                    'Logo à gauche et Adresse à droite
                    Dim Logo_Entete_Hauteur As Single = 0
                    Dim Logo_Entete_Largeur As Single = 0
                    If File.Exists(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE")) Then


                        Dim SOC_HEADER_LINE_1_Font As Font
                        Dim SOC_HEADER_LINE_2_Font As Font
                        Dim SOC_HEADER_LINE_1 As String
                        Dim SOC_HEADER_LINE_2 As String
                        SOC_HEADER_LINE_1_Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 16.0!, FontStyle.Bold)
                        SOC_HEADER_LINE_2_Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 12.0!, FontStyle.Regular)
                        SOC_HEADER_LINE_1 = GetConfigValeur("SOC_RAISONSOCIALE")
                        SOC_HEADER_LINE_2 = GetConfigValeur("SOC_ADRESSE") & vbCrLf
                        SOC_HEADER_LINE_2 &= GetConfigValeur("SOC_CP") & " " & GetConfigValeur("SOC_VILLE")
                        ' In type 4 the logo height equals the combined height of the company name
                        ' and address text, so the logo and the text beside it end up about the
                        ' same height.
                        Logo_Entete_Hauteur = GetImprimerLigne_Hauteur(SOC_HEADER_LINE_1, SOC_HEADER_LINE_1_Font, Printer_Alignement.Gauche, e, Print_PageWidth)
                        Logo_Entete_Hauteur += GetImprimerLigne_Hauteur(SOC_HEADER_LINE_2, SOC_HEADER_LINE_2_Font, Printer_Alignement.Gauche, e, Print_PageWidth)

                        Dim Logo_Image As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))

                        ' The logo width follows its aspect ratio and is capped at half the page
                        ' width minus both margins. For example, 16 mm of text and a 400 by 200
                        ' pixel logo give 32 mm wide, well under the cap of 105 − 20 = 85 mm on a
                        ' 210 mm page.
                        Logo_Entete_Largeur = Logo_Image.Size.Width * Logo_Entete_Hauteur / Logo_Image.Size.Height
                        If Logo_Entete_Largeur > Print_PageWidth / 2 - Print_RightMargin - Print_LeftMargin Then
                            Logo_Entete_Hauteur = Logo_Entete_Hauteur * (Print_PageWidth / 2 - Print_RightMargin - Print_LeftMargin) / Logo_Entete_Largeur
                            Logo_Entete_Largeur = Print_PageWidth / 2 - Print_RightMargin - Print_LeftMargin
                        End If
                        e.Graphics.DrawImage(Logo_Image, Print_LeftMargin, Y, Logo_Entete_Largeur, Logo_Entete_Hauteur)

                        ' V keeps the bottom of the logo, so Y can later be pushed below whichever
                        ' ends lower, the logo or the text.
                        V = Y + Logo_Entete_Hauteur

                        ' The text starts 5 mm to the right of the logo. Both calls share Y, so
                        ' the address follows the company name.
                        ImprimerLigne(SOC_HEADER_LINE_1, SOC_HEADER_LINE_1_Font, Printer_Alignement.Gauche, e, Print_LeftMargin + Logo_Entete_Largeur + 5, Y, Print_PageWidth - Logo_Entete_Largeur - 5, Print_PageHeight)
                        ImprimerLigne(SOC_HEADER_LINE_2, SOC_HEADER_LINE_2_Font, Printer_Alignement.Gauche, e, Print_LeftMargin + Logo_Entete_Largeur + 5, Y, Print_PageWidth - Logo_Entete_Largeur - 5, Print_PageHeight)

                        SOC_HEADER_LINE_2_Font.Dispose()
                        SOC_HEADER_LINE_2_Font = Nothing
                        SOC_HEADER_LINE_1_Font.Dispose()
                        SOC_HEADER_LINE_1_Font = Nothing

                        Logo_Image.Dispose()
                        Logo_Image = Nothing

                    Else
                        'Revenir à la version 2
                        GoTo SOC_HEADER_LINE
                    End If


                    ' After type 4, Y sits below the taller of the logo and the text block.
                    If Y < V Then Y = V
            End Select

            Dim SOC_HEADER_LINE_Type_Font As Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 14.0!, FontStyle.Bold)
            Dim HDEVIS_Libelle As Single
            ' The title is measured first so it can be centred vertically in the top 50 mm band.
            HDEVIS_Libelle = GetImprimerLigne_Hauteur(DevisEnCours.DEVIS_Libelle, SOC_HEADER_LINE_Type_Font, Printer_Alignement.Gauche, e, Print_PageWidth)
            V = Y

            ' When the header ends above 50 mm, the title is centred in the space left. For
            ' example, Y = 30 and a 6 mm title give 30 + (50 − 30 − 6) / 2 = 37.
            If Y < 50 Then Y = Y + (50 - Y - HDEVIS_Libelle) / 2

            ImprimerLigne(DevisEnCours.DEVIS_Libelle, SOC_HEADER_LINE_Type_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, Print_PageWidth, 10)

            ' The reference lines start 5 mm below the title, on the left side of the page.
            Haut_Y_Reference = Y + 5

            SOC_HEADER_LINE_Type_Font.Dispose()

            ' V and Y are lowered to at least 47 mm, where the client address block begins.
            If V < 47 Then
                V = 47
                Y = 47
            End If
            Dim ClientFont As Font = Nothing

            ObjFontName = GetConfigValeur("CONFIG_MP_ADRESSE_FONTNAME")
            ObjFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_ADRESSE_FONTSIZE"))
            ObjFontColor = GetConfigValeur("CONFIG_MP_ADRESSE_FONTCOLOR")
            ObjFontBold = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTBOLD") = "1", True, False)
            ObjFontItalic = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTITALIC") = "1", True, False)
            If ObjFontBold = True And ObjFontItalic = True Then
                ClientFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
            ElseIf ObjFontBold = False And ObjFontItalic = True Then
                ClientFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
            ElseIf ObjFontBold = False And ObjFontItalic = False Then
                ClientFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
            ElseIf ObjFontBold = True And ObjFontItalic = False Then
                ClientFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
            End If

            ' The client name and address go in a right-hand block starting 112 mm from the page's
            ' left edge and running to the right margin. The address follows the name through the
            ' shared Y.
            ImprimerLigne(DevisEnCours.Client_Nom, ClientFont, Printer_Alignement.Gauche, e, 112, Y, Print_PageWidth - 112 - Print_RightMargin, Print_PageWidth - Y, ObjFontColor)
            ImprimerLigne(DevisEnCours.Client_Adresse, ClientFont, Printer_Alignement.Gauche, e, 112, Y, Print_PageWidth - 112 - Print_RightMargin, Print_PageWidth - Y, ObjFontColor)

            ClientFont.Dispose()

            'Cadre adresse
            If Y - V < 40 Then
                Y = V + 40
                If GetConfigValeur("CONFIG_MP_ADRESSE_BORDURE") = "1" Then
                    Dim r As New Rectangle(110, V - 2, Print_PageWidth - 110 - Print_RightMargin, Y - V)
                    e.Graphics.DrawRectangle(TraitPen, r)
                End If

            Else
                If GetConfigValeur("CONFIG_MP_ADRESSE_BORDURE") = "1" Then
                    Dim r As New Rectangle(110, V - 2, Print_PageWidth - 110 - Print_RightMargin, Y - V + 4)
                    e.Graphics.DrawRectangle(TraitPen, r)
                End If
            End If

            Y = Y + 2
            ' Haut_Y_Client records where the address block ends, 2 mm below the frame, so the
            ' references can be lined up with it afterwards.
            Haut_Y_Client = Y
            If V <= 50 Then
                V = 50
                Y = 50
            End If

        End If

        ' When the title sits low enough, the references start 5 mm under it rather than at the
        ' address top, which keeps them from overlapping the title.
        If Haut_Y_Reference > 50 Then
            V = Haut_Y_Reference
            Y = Haut_Y_Reference
        End If


        '**********************************************************************************************************
        'Partie Supp
        '**********************************************************************************************************
        Dim ReferenceFont As Font = Nothing

        ObjFontName = GetConfigValeur("CONFIG_MP_REFERENCE_FONTNAME")
        ObjFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_REFERENCE_FONTSIZE"))
        ObjFontColor = GetConfigValeur("CONFIG_MP_REFERENCE_FONTCOLOR")
        ObjFontBold = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTBOLD") = "1", True, False)
        ObjFontItalic = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTITALIC") = "1", True, False)
        If ObjFontBold = True And ObjFontItalic = True Then
            ReferenceFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = True Then
            ReferenceFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
        ElseIf ObjFontBold = False And ObjFontItalic = False Then
            ReferenceFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
        ElseIf ObjFontBold = True And ObjFontItalic = False Then
            ReferenceFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
        End If

        ' Each reference line pairs a label with a value, joined by " : ". Both are passed through
        ' FormatCompoLibelle with the document kind (Devis or Commande, from Devis_Type) and the
        ' document date. The reference type decides which document field becomes the value.
        For I = 1 To DevisEnCours.Devis_Ref.Count
            Dim Curr_Ref As sDevis_Reference


            Curr_Ref = DevisEnCours.Devis_Ref(I)
            Select Case Curr_Ref.Devis_Ref_Type
                Case 1
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(DevisEnCours.Devis_Num, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 2
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(FormatDate(DevisEnCours.Devis_Date), IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 3
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(DevisEnCours.Client_Num, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 4
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(Curr_Ref.Devis_Ref_Valeur, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 5
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(Curr_Ref.Devis_Ref_Valeur, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                'Ajout de la Date en Mois 
                Case 6
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(FormatMois(DevisEnCours.Devis_Date), IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                'Ajout de la Date en Trimestre
                Case 7
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(FormatTrimestre(DevisEnCours.Devis_Date), IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 8
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(FormatAnnee(DevisEnCours.Devis_Date), IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                'Ajout de la Date en Semestre
                Case 9
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(FormatSemestreLong(DevisEnCours.Devis_Date), IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 10
                    ' Type 10 prints only the formatted label, with no separator and no value.
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                Case 11
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    ' When PROJET_TYPE_ID is -1, the line keeps the label and " : " with nothing
                    ' after it. Otherwise the project type name is appended as it is, without
                    ' FormatCompoLibelle.
                    If DevisEnCours.PROJET_TYPE_ID <> -1 Then
                        Str &= DevisEnCours.PROJET_TYPE_Nom
                    End If
                Case Else
                    Str = FormatCompoLibelle(Curr_Ref.Devis_Ref_Libelle, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
                    Str &= " : "
                    Str &= FormatCompoLibelle(Curr_Ref.Devis_Ref_Valeur, IIf(DevisEnCours.Devis_Type = sDevis.eDevis_Type.Devis, CompoDocument.Devis, CompoDocument.Commande), DevisEnCours.Devis_Date)
            End Select
            ' References occupy a left column ending 105 mm from the page's left edge, clear of
            ' the address block, which starts at 110 mm. Each call moves Y down one reference.
            ImprimerLigne(Str, ReferenceFont, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, 105 - Print_LeftMargin, Print_PageWidth - Y, ObjFontColor)
        Next
        ReferenceFont.Dispose()
        ' Whichever ends lower, the reference column or the address block, sets where the page
        ' body starts, plus 5 mm.
        If Y < Haut_Y_Client Then
            Y = Haut_Y_Client
        End If
        Y = Y + 5
        '------------------------------------------------------------------------------------
        'Entete REMARQUE Page 1
        '------------------------------------------------------------------------------------
        If Print_Page = 1 Then
            ' The remark is drawn across the printable width only on the first page and only when
            ' it is not empty, followed by 5 mm of space.
            If DevisEnCours.Devis_Remarque <> "" Then
                Dim RemarqueFont As Font = Nothing

                ObjFontName = GetConfigValeur("CONFIG_MP_REMARQUE_FONTNAME")
                ObjFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_REMARQUE_FONTSIZE"))
                ObjFontColor = GetConfigValeur("CONFIG_MP_REMARQUE_FONTCOLOR")
                ObjFontBold = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTBOLD") = "1", True, False)
                ObjFontItalic = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTITALIC") = "1", True, False)


                If ObjFontBold = True And ObjFontItalic = True Then
                    RemarqueFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf ObjFontBold = False And ObjFontItalic = True Then
                    RemarqueFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
                ElseIf ObjFontBold = False And ObjFontItalic = False Then
                    RemarqueFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
                ElseIf ObjFontBold = True And ObjFontItalic = False Then
                    RemarqueFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
                End If


                ImprimerLigne(DevisEnCours.Devis_Remarque, RemarqueFont, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin - Print_LeftMargin, Print_PageWidth - Y, ObjFontColor)
                RemarqueFont.Dispose()
                Y = Y + 5
            End If
        End If



        '**********************************************************************************************************
        '**********************************************************************************************************


        Dim PPLgD As Single = 10
        ' PPLgG and PPLgD are the left and right space taken by the bottom logos plus 10 mm each.
        ' The footer text is centred between them.
        Dim PPLgG As Single = 10


        '------------------------------------------------------------------------------------
        'Calcul de  - (hauteur des logos -  sur une seul ligne - Gauche et Droite)
        '------------------------------------------------------------------------------------
        Str = GetPiedFact()

        ' The bottom-left image comes from the logo folder under SharedPath. If the file is
        ' missing, its width stays 0 and only the 10 mm reserve remains.
        Dim Logo_Entete_Hauteur_BasGauche As Single = 0
        Dim Logo_Entete_Largeur_BasGauche As Single = 0
        If File.Exists(SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASGauche_IMAGE")) Then

            Dim EnteteImg As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASGauche_IMAGE"))
            Dim ImgRect As Rectangle

            ' Bottom logos are 20 mm tall, the starting value of PiedPageFontAmplitude, and are
            ' shrunk only if wider than the printable width.
            Logo_Entete_Hauteur_BasGauche = Int(PiedPageFontAmplitude)
            Logo_Entete_Largeur_BasGauche = EnteteImg.Size.Width * Logo_Entete_Hauteur_BasGauche / EnteteImg.Size.Height
            If Logo_Entete_Largeur_BasGauche > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                Logo_Entete_Hauteur_BasGauche = Logo_Entete_Hauteur_BasGauche * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Logo_Entete_Largeur_BasGauche
                Logo_Entete_Largeur_BasGauche = Print_PageWidth - Print_RightMargin - Print_LeftMargin
            End If

            ' The image's bottom edge sits on the bottom margin, and it is placed at the left
            ' margin.
            ImgRect = New Rectangle(Print_LeftMargin, Print_PageHeight - Print_BottomMargin - Logo_Entete_Hauteur_BasGauche, Logo_Entete_Largeur_BasGauche, Logo_Entete_Hauteur_BasGauche)
            e.Graphics.DrawImage(EnteteImg, ImgRect)
            ImgRect = Nothing
            ' The logo width widens the left reserve, so the footer text does not run under the
            ' image.
            PPLgG += Logo_Entete_Largeur_BasGauche
            EnteteImg.Dispose()
        End If

        Dim Logo_Entete_Hauteur_BasDroite As Single = 0
        Dim Logo_Entete_Largeur_BasDroite As Single = 0

        If File.Exists(SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASDroite_IMAGE")) Then

            Dim EnteteImg As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "logo\" & GetConfigValeur("CONFIG_MP_BASDroite_IMAGE"))
            Dim ImgRect As Rectangle

            Logo_Entete_Hauteur_BasDroite = Int(PiedPageFontAmplitude)
            Logo_Entete_Largeur_BasDroite = EnteteImg.Size.Width * Logo_Entete_Hauteur_BasDroite / EnteteImg.Size.Height
            If Logo_Entete_Largeur_BasDroite > Print_PageWidth - Print_RightMargin - Print_LeftMargin Then
                Logo_Entete_Hauteur_BasDroite = Logo_Entete_Hauteur_BasDroite * (Print_PageWidth - Print_RightMargin - Print_LeftMargin) / Logo_Entete_Largeur_BasDroite
                Logo_Entete_Largeur_BasDroite = Print_PageWidth - Print_RightMargin - Print_LeftMargin
            End If

            ' The right logo is aligned to the right margin and to the same bottom line as the
            ' left one.
            ImgRect = New Rectangle(Print_PageWidth - Print_RightMargin - Logo_Entete_Largeur_BasDroite, Print_PageHeight - Print_BottomMargin - Logo_Entete_Hauteur_BasDroite, Logo_Entete_Largeur_BasDroite, Logo_Entete_Hauteur_BasDroite)
            e.Graphics.DrawImage(EnteteImg, ImgRect)
            ImgRect = Nothing
            PPLgD += Logo_Entete_Largeur_BasDroite

            EnteteImg.Dispose()
        End If


        Dim PiedPage_Font As Font
        PiedPage_Font = New Font(GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME"), 9.0!, FontStyle.Regular)
        ' The footer text from GetPiedFact is measured in 9 pt over the width left between the
        ' logos, minus 4 mm of padding.
        PiedPageFontAmplitude = GetImprimerLigne_Hauteur(Str, PiedPage_Font, Printer_Alignement.Center, e, Print_PageWidth - PPLgD - PPLgG - 4)

        ' Text shorter than 20 mm is centred in the 20 mm band by starting it halfway into the
        ' spare space. For example, a measured 8 becomes 8 + (20 − 8) / 2 = 14, so the text top
        ' sits 14 mm above the bottom margin.
        If PiedPageFontAmplitude < 20 Then PiedPageFontAmplitude = PiedPageFontAmplitude + (20 - PiedPageFontAmplitude) / 2

        ImprimerLigne(Str, PiedPage_Font, Printer_Alignement.Center, e, PPLgG + 2, Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin, Print_PageWidth - PPLgD - PPLgG - 2, PiedPageFontAmplitude)

        ' After drawing, the reserved footer band is at least 20 mm, plus 5 mm of spacing. Every
        ' later page-bottom test subtracts this value.
        If PiedPageFontAmplitude < 20 Then PiedPageFontAmplitude = 20

        PiedPageFontAmplitude = PiedPageFontAmplitude + 5


        '------------------------------------------------------------------------------------
        'Liste des colonnes
        '------------------------------------------------------------------------------------
        Dim tPrint_Colonne() As sPrint_Colonne

        'Afficher les bordures laterals
        Dim Pointille As Boolean = IIf(GetConfigValeur("CONFIG_MP_POINTILLE") = "1", True, False)
        Dim PointillerLigne As System.Drawing.Pen
        ' On a printer, row separators are grey dotted lines. For other print methods they are
        ' solid light grey.
        If Print_Methode = ePrint_Methode.Imprimante Then
            PointillerLigne = New System.Drawing.Pen(System.Drawing.Color.Gray, 0.1)
            PointillerLigne.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Else
            PointillerLigne = New System.Drawing.Pen(System.Drawing.Color.LightGray, 0.1)
        End If
        ' Print_Etape 1 means detail rows or filler rows are still to be drawn. With 2, the whole
        ' table block is skipped and the page goes straight to the closing section at PIED_PAGE.
        If Print_Etape = 1 Then

            'Extraction des colonnes
            ReDim tPrint_Colonne(-1)
            Dim ColPourcentageHidden_Total As Decimal = 0

            ' The total share of columns flagged not to print is collected so the article name
            ' column can take it over, keeping the printed widths adding up to the full set.
            DB.SQL = "SELECT SUM(TAILLE) AS RES "
            DB.SQL &= "FROM defENTETE "
            DB.SQL &= "WHERE IMPRIMER=0 "
            DB.Reader()
            If DB.Reader_Next Then
                If Not IsDBNull(DB.dbRead("RES")) Then
                    ColPourcentageHidden_Total = DB.dbRead("RES")
                End If
            End If
            DB.Reader_Close()

            DB.SQL = "SELECT LIBELLE, TYPE, TAILLE "
            DB.SQL &= "FROM defENTETE "
            DB.SQL &= "WHERE IMPRIMER=1 "
            DB.SQL &= "ORDER BY ORDRE ASC"
            DB.Reader()
            ' Columns are read in ORDRE order. Each one's width is its TAILLE percentage of the
            ' printable width, rounded to whole millimetres.
            Do While DB.Reader_Next
                Col.Libelle = DB.Read("LIBELLE")
                Col.Taille_Pourcent = DB.Read("TAILLE")
                If CInt(DB.Read("TYPE")) = eTabCorp_TypeColonne.ART_Nom Then
                    Col.Taille_Pourcent += ColPourcentageHidden_Total
                End If
                ' For example, 12 % of a 190 mm printable width is 22.8, which Math.Round turns
                ' into 23 mm.
                Col.Largeur_Print = (Print_PageWidth - Print_LeftMargin - Print_RightMargin) * Col.Taille_Pourcent / 100
                Col.Largeur_Print = System.Math.Round(Col.Largeur_Print, 0)
                ' Columns are laid edge to edge: the first starts at the left margin and each next
                ' one starts where the previous one ended.
                If tPrint_Colonne.Length = 0 Then
                    Col.X1_Print = Print_LeftMargin
                Else
                    Col.X1_Print = tPrint_Colonne(tPrint_Colonne.Length - 1).X2_Print
                End If
                Col.X2_Print = Col.Largeur_Print + Col.X1_Print
                Col.Type = DB.Read("TYPE")
                ' Numeric column types are set to right alignment, text types to left.
                Select Case Col.Type
                    Case eTabCorp_TypeColonne.NumLigne 'Num Ligne
                        Col.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.ART_Num 'Num Article
                        Col.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.ART_Nom 'Libelle Article
                        Col.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.Qte 'Quantite
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.Unite 'Unité
                        Col.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.PuHT 'Prix unitaire Ht
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.PuTTC 'prix unitaire Ttc
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.RemiseHT 'montant remise ht
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.RemiseTTC 'montant remise ttc
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.TxTVA 'taux TVA
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantTVA 'Montant TVA
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantHT 'Montant HT
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.MontantTTC 'Montant TTC
                        Col.Alignement = eAlignement.Droite
                    Case eTabCorp_TypeColonne.ColPerso  'Colonne Perso
                        Col.Alignement = eAlignement.Gauche
                    Case eTabCorp_TypeColonne.TxRemise
                        Col.Alignement = eAlignement.Droite
                End Select
                ' The tallest wrapped title decides the height of the whole title row.
                V = GetImprimerLigne_Hauteur(Col.Libelle, PrintEntete_Font, Printer_Alignement.Center, e, Col.Largeur_Print)
                If V > HLigne_Col Then HLigne_Col = V
                ReDim Preserve tPrint_Colonne(tPrint_Colonne.Length)
                tPrint_Colonne(tPrint_Colonne.Length - 1) = Col
            Loop
            DB.Reader_Close()
            'Corriger le dernier point
            Col = tPrint_Colonne(tPrint_Colonne.Length - 1)
            Col.X2_Print = Print_PageWidth - Print_RightMargin
            Col.Largeur_Print = Col.X2_Print - Col.X1_Print
            tPrint_Colonne(tPrint_Colonne.Length - 1) = Col
            '-------------------------------------------------------------
            'Titre des colonnes
            '-------------------------------------------------------------
            Haut_Y_Libelle = Y
            ' Each title cell is filled with the header background, framed, and centred. Y is
            ' reset to the row top for every column because ImprimerLigne moves it down.
            For I = 0 To tPrint_Colonne.Length - 1
                Col = tPrint_Colonne(I)

                Y = Haut_Y_Libelle
                'Afficher la colonne
                e.Graphics.FillRectangle(FondBrush, New Rectangle(Col.X1_Print, Y, Col.Largeur_Print, HLigne_Col))

                e.Graphics.DrawRectangle(TraitPen, New Rectangle(Col.X1_Print, Y, Col.Largeur_Print, HLigne_Col))
                ImprimerLigne(Col.Libelle, PrintEntete_Font, Printer_Alignement.Center, e, Col.X1_Print, Y, Col.Largeur_Print, HLigne_Col, PrintEntete_FontColor)

            Next
            Y = Haut_Y_Libelle + HLigne_Col

            'Police des lignes de detail
            Dim ObjFont As Font = Nothing

            ' Only the first page starts at detail row 1. Later pages carry on from the row saved
            ' in Print_iDetail.
            If Print_Page = 1 Then
                Print_iDetail = 1
            End If

            '-------------------------------------------------------------------
            'Impression du detail des lignes
            '-------------------------------------------------------------------
            Do While Print_iDetail <= DevisEnCours.Devis_Detail.Count
                Dim Curr_Det As sDevis_Detail
                ' Devis_Detail is read by index from 1 to Count.
                Curr_Det = DevisEnCours.Devis_Detail(Print_iDetail)
                '-------------------------------------------------------------------
                'Afficher la ligne de detail
                '-------------------------------------------------------------------
                Haut_Y_Client = Y
                'Eventuellement changer de police
                ObjFontName = Curr_Det.Police_Nom
                ' Each detail row carries its own font name, size, colour and style. That font is
                ' used for the label column and for subtotal amounts, while the other cells use
                ' the default detail font.
                ObjFontSize = Curr_Det.Police_Taille
                ObjFontColor = GetDBFromColor(Curr_Det.Police_Couleur)
                ObjFontBold = IIf(Curr_Det.Police_Bold = "1", True, False)
                ObjFontItalic = IIf(Curr_Det.Police_Italic = "1", True, False)

                'Créer la nouvelle police
                If ObjFontBold = True And ObjFontItalic = True Then
                    ObjFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf ObjFontBold = False And ObjFontItalic = True Then
                    ObjFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Italic, GraphicsUnit.Point)
                ElseIf ObjFontBold = False And ObjFontItalic = False Then
                    ObjFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Regular, GraphicsUnit.Point)
                ElseIf ObjFontBold = True And ObjFontItalic = False Then
                    ObjFont = New Font(ObjFontName, CSng(ObjFontSize), FontStyle.Bold, GraphicsUnit.Point)
                End If

                'determiner la hauteur de la ligne
                HLigne_Col = 0
                ' The row height is found before anything is drawn, so the page-break test can
                ' move the whole row to the next page rather than split it.
                For I = 0 To tPrint_Colonne.Length - 1
                    Col = tPrint_Colonne(I)
                    Select Case Col.Type
                        Case eTabCorp_TypeColonne.ART_Nom
                            ' A type 2 row whose label names an existing file under SharedPath's
                            ' Images folder is treated as a picture. The row height becomes the
                            ' picture's scaled height.
                            If Curr_Det.Type = 2 Then 'Texte
                                If File.Exists(SharedPath & "\Images\" & Curr_Det.ART_Libelle) Then
                                    Dim Logo_Image As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "\Images\" & Curr_Det.ART_Libelle)
                                    Dim LogoW As Single
                                    Dim LogoH As Single
                                    ' The pixel size is turned into millimetres through the
                                    ' image's resolution. For example, 300 pixels at 96 dpi is 300
                                    ' / 96 × 25.4 ≈ 79.4 mm.
                                    LogoW = Logo_Image.Size.Width() / Logo_Image.HorizontalResolution * 25.4
                                    LogoH = Logo_Image.Size.Height() / Logo_Image.VerticalResolution * 25.4
                                    ' A picture wider than the column's share (width ×
                                    ' DocImageLogoCoef) is scaled to that width with its aspect
                                    ' ratio kept. A picture taller than the column width is then
                                    ' brought down to the same share in height.
                                    If LogoW > Col.Largeur_Print * DocImageLogoCoef Then
                                        LogoH = LogoH * Col.Largeur_Print / LogoW
                                        LogoW = Col.Largeur_Print
                                        LogoW *= DocImageLogoCoef
                                        LogoH *= DocImageLogoCoef
                                    End If

                                    If LogoH > Col.Largeur_Print Then
                                        LogoW = (Col.Largeur_Print * DocImageLogoCoef) * LogoW / LogoH
                                        LogoH = Col.Largeur_Print * DocImageLogoCoef
                                    End If

                                    V = LogoH
                                    Logo_Image.Dispose()

                                End If
                            Else
                                ' An empty label is measured as a single space, so the row still
                                ' gets one line of height.
                                If Curr_Det.ART_Libelle = "" Then
                                    Str = " "
                                Else
                                    Str = Curr_Det.ART_Libelle
                                End If
                                V = GetImprimerLigne_Hauteur(Str, ObjFont, Printer_Alignement.Gauche, e, Col.Largeur_Print)

                            End If
                        Case eTabCorp_TypeColonne.ART_Num
                            V = GetImprimerLigne_Hauteur(Curr_Det.ART_Reference, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.ColPerso
                            V = GetImprimerLigne_Hauteur(Curr_Det.ColPerso, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.Largeur_Print)
                        ' Hidden columns contribute no height and draw nothing.
                        Case eTabCorp_TypeColonne.Hidden
                        Case eTabCorp_TypeColonne.MontantHT
                            ' A subtotal row shows the running sum of amounts since the last
                            ' subtotal instead of its own amount, measured in the row's own font.
                            If Curr_Det.IsSousTotal = 0 Then
                                Str = AfficherCelluleNumerique(Curr_Det.MontantHT, Curr_Det.Type)
                                V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                            Else
                                Str = FormatNombre(Print_MontantHT_Inter)
                                V = GetImprimerLigne_Hauteur(Str, ObjFont, Printer_Alignement.Droite, e, Col.Largeur_Print)
                            End If

                        Case eTabCorp_TypeColonne.MontantTTC
                            If Curr_Det.IsSousTotal = 0 Then
                                Str = AfficherCelluleNumerique(Curr_Det.MontantTTC, Curr_Det.Type)
                                V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                            Else
                                Str = FormatNombre(Print_MontantTTC_Inter)
                                V = GetImprimerLigne_Hauteur(Str, ObjFont, Printer_Alignement.Droite, e, Col.Largeur_Print)
                            End If


                        Case eTabCorp_TypeColonne.MontantTVA
                            Str = AfficherCelluleNumerique(Curr_Det.MontantTVA, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.NumLigne
                            V = GetImprimerLigne_Hauteur(Curr_Det.NumLigne, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.PuHT
                            Str = AfficherCelluleNumerique(Curr_Det.PuHT, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.PuTTC
                            Str = AfficherCelluleNumerique(Curr_Det.PuTTC, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.Qte
                            Str = AfficherCelluleNumerique(Curr_Det.Qte, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.RemiseHT
                            Str = AfficherCelluleNumerique(Curr_Det.RemiseHT, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.RemiseTTC
                            Str = AfficherCelluleNumerique(Curr_Det.RemiseTTC, Curr_Det.Type)
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.TxRemise
                            ' The discount rate is always formatted as the Texte line type with a
                            ' " %" suffix, whatever the row's own type.
                            Str = AfficherCelluleNumerique(Curr_Det.txRemise, eDevis_TypeLigne.Texte, " %")
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.TxTVA
                            Str = AfficherCelluleNumerique(Curr_Det.TxTVA, Curr_Det.Type, " %")
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.Largeur_Print)
                        Case eTabCorp_TypeColonne.Unite
                            Str = Curr_Det.Unite_Libelle
                            V = GetImprimerLigne_Hauteur(Str, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.Largeur_Print)
                    End Select
                    ' A cell taller than the current row height sets the height to its own height
                    ' plus MargeCol.
                    If HLigne_Col < V Then HLigne_Col = V + MargeCol
                Next I
                ' When the row would reach into the footer band, the table is closed with a line
                ' at the row's top and a new page is requested. Print_iDetail is not advanced, so
                ' this same row starts the next page.
                If Y + HLigne_Col >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin Then
                    e.Graphics.DrawLine(TraitPen, Print_LeftMargin, Haut_Y_Client, Print_PageWidth - Print_RightMargin, Haut_Y_Client)
                    e.HasMorePages = True
                    Print_Page += 1
                    Print_Etape = 1
                    ObjFont.Dispose()
                    GoTo FIN_IMPRESSION
                End If

                'Dessiner encore les lignes laterales sans aprés le sous total

                Haut_Y_Client = Y
                ' The running totals include this row's amounts before any subtotal cell is drawn.
                ' A subtotal row after rows of 100 and 50 with its own amount 0 therefore prints
                ' 150.
                Print_MontantTTC_Inter += Curr_Det.MontantTTC
                Print_MontantHT_Inter += Curr_Det.MontantHT

                'Dessiner les lignes laterales avants les lignes laterales
                For I = 0 To tPrint_Colonne.Length - 1
                    Col = tPrint_Colonne(I)
                    ' Each cell's text starts MargeCol below the row's top edge, and Y is reset
                    ' for every column because ImprimerLigne moves it.
                    Y = Haut_Y_Client + MargeCol
                    Select Case Col.Type
                        Case eTabCorp_TypeColonne.ART_Nom
                            If Curr_Det.Type = 2 Then 'Texte
                                If File.Exists(SharedPath & "\Images\" & Curr_Det.ART_Libelle) Then
                                    Dim Logo_Image As System.Drawing.Image = System.Drawing.Image.FromFile(SharedPath & "\Images\" & Curr_Det.ART_Libelle)
                                    Dim LogoW As Single
                                    Dim LogoH As Single
                                    LogoW = Logo_Image.Size.Width() / Logo_Image.HorizontalResolution * 25.4
                                    LogoH = Logo_Image.Size.Height() / Logo_Image.VerticalResolution * 25.4
                                    If LogoW > Col.Largeur_Print * DocImageLogoCoef Then
                                        LogoH = LogoH * Col.Largeur_Print / LogoW
                                        LogoW = Col.Largeur_Print
                                        LogoW *= DocImageLogoCoef
                                        LogoH *= DocImageLogoCoef
                                    End If

                                    If LogoH > Col.Largeur_Print Then
                                        LogoW = (Col.Largeur_Print * DocImageLogoCoef) * LogoW / LogoH
                                        LogoH = Col.Largeur_Print * DocImageLogoCoef
                                    End If


                                    ' The picture is centred horizontally in the column and
                                    ' vertically in the row. Integer division gives
                                    ' whole-millimetre offsets.
                                    e.Graphics.DrawImage(Logo_Image, New Rectangle(Col.X1_Print + (Col.X2_Print - Col.X1_Print - LogoW) \ 2, Y + (HLigne_Col - LogoH) \ 2, LogoW, LogoH))
                                    Logo_Image.Dispose()

                                End If
                            Else
                                If Curr_Det.ART_Libelle = "" Then
                                    Str = " "
                                Else
                                    Str = Curr_Det.ART_Libelle
                                End If

                                ImprimerLigne(Str, ObjFont, Printer_Alignement.Gauche, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, ObjFontColor)

                            End If
                        Case eTabCorp_TypeColonne.ART_Num
                            ImprimerLigne(Curr_Det.ART_Reference, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.ColPerso
                            ImprimerLigne(Curr_Det.ColPerso, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)

                        Case eTabCorp_TypeColonne.Hidden
                        Case eTabCorp_TypeColonne.MontantHT
                            If Curr_Det.IsSousTotal = 0 Then
                                Str = AfficherCelluleNumerique(Curr_Det.MontantHT, Curr_Det.Type)
                                ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                            Else
                                ' Printing the subtotal empties the HT running sum, so the next
                                ' subtotal counts only the rows after this one.
                                Str = FormatNombre(Print_MontantHT_Inter)
                                Print_MontantHT_Inter = 0
                                ImprimerLigne(Str, ObjFont, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, ObjFontColor)
                            End If
                        Case eTabCorp_TypeColonne.MontantTTC
                            If Curr_Det.IsSousTotal = 0 Then
                                Str = AfficherCelluleNumerique(Curr_Det.MontantTTC, Curr_Det.Type)
                                ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                            Else
                                ' The TTC running sum is printed and cleared in the same way as
                                ' the HT one.
                                Str = FormatNombre(Print_MontantTTC_Inter)
                                Print_MontantTTC_Inter = 0
                                ImprimerLigne(Str, ObjFont, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, ObjFontColor)
                            End If
                        Case eTabCorp_TypeColonne.MontantTVA
                            Str = AfficherCelluleNumerique(Curr_Det.MontantTVA, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.NumLigne
                            ImprimerLigne(Curr_Det.NumLigne, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.PuHT
                            Str = AfficherCelluleNumerique(Curr_Det.PuHT, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.PuTTC
                            Str = AfficherCelluleNumerique(Curr_Det.PuTTC, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.Qte
                            Str = AfficherCelluleNumerique(Curr_Det.Qte, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.RemiseHT
                            Str = AfficherCelluleNumerique(Curr_Det.RemiseHT, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.RemiseTTC
                            Str = AfficherCelluleNumerique(Curr_Det.RemiseTTC, Curr_Det.Type)
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.TxRemise
                            Str = AfficherCelluleNumerique(Curr_Det.txRemise, eDevis_TypeLigne.Texte, " %")
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.TxTVA
                            Str = AfficherCelluleNumerique(Curr_Det.TxTVA, Curr_Det.Type, " %")
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Droite, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                        Case eTabCorp_TypeColonne.Unite
                            Str = Curr_Det.Unite_Libelle
                            ImprimerLigne(Str, PrintDetail_Font, Printer_Alignement.Gauche, e, Col.X1_Print, Y, Col.Largeur_Print, Print_PageHeight, FontColor)
                    End Select
                    ' Each column gets left and right borders spanning the row height plus
                    ' MargeCol, so adjacent columns share their border lines.
                    e.Graphics.DrawLine(TraitPen, Col.X1_Print, Haut_Y_Client, Col.X1_Print, Haut_Y_Client + HLigne_Col + MargeCol)
                    e.Graphics.DrawLine(TraitPen, Col.X2_Print, Haut_Y_Client, Col.X2_Print, Haut_Y_Client + HLigne_Col + MargeCol)
                Next I
                ObjFont.Dispose()
                'Ajouter l'impression du Sous total 

                If DevisEnCours.Devis_Detail.Count = Print_iDetail Then
                    'Calculer la hauteur de la ligne sous total
                    Dim FooterHtLign As Single = GetImprimerLigne_Hauteur("AAApp", PrintDetail_Font, Printer_Alignement.Gauche, e, Print_PageWidth)
                    ' The one-line filler height is the measured height of a fixed sample string
                    ' in the detail font plus MargeCol.
                    FooterHtLign += MargeCol
                    ' When the last row ends too close to the footer band, the table is closed
                    ' under it. The page then ends with Print_Etape 2, so the next page draws only
                    ' the header, references and closing section.
                    If Y + HLigne_Col >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin Then
                        e.Graphics.DrawLine(TraitPen, Print_LeftMargin, Haut_Y_Client + HLigne_Col + MargeCol, Print_PageWidth - Print_RightMargin, Haut_Y_Client + HLigne_Col + MargeCol)
                        e.HasMorePages = True
                        Print_iDetail += 1
                        Print_Page += 1
                        Print_Etape = 2
                        GoTo FIN_IMPRESSION
                    Else
                        If Pointille = True Then
                            e.Graphics.DrawLine(PointillerLigne, Print_LeftMargin, Haut_Y_Client + HLigne_Col + MargeCol, Print_PageWidth - Print_RightMargin, Haut_Y_Client + HLigne_Col + MargeCol)

                        End If
                    End If

                    ' Y moves to the bottom of the last row, where the filler rows begin.
                    Y = Haut_Y_Client + HLigne_Col + MargeCol
' Execution also arrives here from after the loop, on pages where every detail row was already
' printed or when the document has no rows.
LIGNES_VIDES:
                    'calculer la hauteur de la ligne
                    FooterHtLign = GetImprimerLigne_Hauteur("AAApp", PrintDetail_Font, Printer_Alignement.Gauche, e, Print_PageWidth)
                    FooterHtLign += MargeCol
                    ' If Y is already inside the space the closing section needs, it cannot fit on
                    ' this page. Empty bordered rows are then drawn down to the footer band before
                    ' a page break.
                    If Y >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin - HPied_Libelle Then
                        Do While Y <= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin
                            ' In this case Print_Etape stays 1 and Print_iDetail moves past the
                            ' last row. The next page redraws the column titles, skips the detail
                            ' loop, and fills rows only down to the closing section.
                            If Y + FooterHtLign >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin Then
                                e.Graphics.DrawLine(TraitPen, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin, Y)
                                e.HasMorePages = True
                                Print_iDetail += 1
                                Print_Page += 1
                                GoTo FIN_IMPRESSION
                            End If

                            If Pointille = True Then
                                e.Graphics.DrawLine(PointillerLigne, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin, Y)
                            End If

                            For I = 0 To tPrint_Colonne.Length - 1
                                Col = tPrint_Colonne(I)
                                e.Graphics.DrawLine(TraitPen, Col.X1_Print, Y, Col.X1_Print, Y + FooterHtLign)
                                e.Graphics.DrawLine(TraitPen, Col.X2_Print, Y, Col.X2_Print, Y + FooterHtLign)
                            Next

                            Y += FooterHtLign
                        Loop
                    Else
                        ' Otherwise empty bordered rows fill the space down to the top of the
                        ' closing section. The table is then closed, Print_Etape moves to 2, and
                        ' drawing continues at PIED_PAGE 3 mm lower on this same page.
                        Do While Y <= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin - HPied_Libelle
                            If Y + FooterHtLign >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin - HPied_Libelle Then
                                e.Graphics.DrawLine(TraitPen, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin, Y)
                                Print_Etape += 1
                                Print_iDetail += 1
                                Y += 3
                                GoTo PIED_PAGE
                            End If

                            If Pointille = True Then
                                e.Graphics.DrawLine(PointillerLigne, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin, Y)
                            End If

                            For I = 0 To tPrint_Colonne.Length - 1
                                Col = tPrint_Colonne(I)
                                e.Graphics.DrawLine(TraitPen, Col.X1_Print, Y, Col.X1_Print, Y + FooterHtLign)
                                e.Graphics.DrawLine(TraitPen, Col.X2_Print, Y, Col.X2_Print, Y + FooterHtLign)
                            Next

                            Y += FooterHtLign
                        Loop
                    End If

                Else
                    ' Rows that are not the last one get only the optional separator under them.
                    If Pointille = True Then
                        e.Graphics.DrawLine(PointillerLigne, Print_LeftMargin, Haut_Y_Client + HLigne_Col + MargeCol, Print_PageWidth - Print_RightMargin, Haut_Y_Client + HLigne_Col + MargeCol)

                    End If
                End If


                ' The next row starts directly under this one, at its top plus its height and
                ' MargeCol.
                Y = Haut_Y_Client + HLigne_Col + MargeCol
                Print_iDetail = Print_iDetail + 1

            Loop

            ' The loop ends here only when no detail rows were left at the start of the page. If
            ' the column titles alone already reach into the closing section, it can never fit, so
            ' the user is warned and printing stops.
            If Y >= Print_PageHeight - PiedPageFontAmplitude - Print_BottomMargin - HPied_Libelle Then
                MsgBox("Erreur : Votre pied de page est trop important pour tenir sur une page !" & vbNewLine & "Veuillez diminuer vos commentaires ou informations légales !", MsgBoxStyle.Exclamation)
                e.HasMorePages = False
                GoTo FIN_IMPRESSION
            End If
            ' Jumping back into the filler code fills the rest of this page with empty rows, then
            ' goes on to the closing section or to another page.
            GoTo LIGNES_VIDES
        End If
        '----------------------------------------------------------------------------------------------------------
        'Page suivante de detail.
        '----------------------------------------------------------------------------------------------------------
PIED_PAGE:
        ' Print_Etape is 2 either after the filler rows on this page or at the start of a page
        ' that only carries the closing section.
        If Print_Etape = 2 Then
            'Ajout d'un commentaire
            Dim PiedPage_Commentaire As Single = 0
            ' PiedPage_TVA is the shared top of the VAT table and the totals grid. PiedPageHauteur
            ' ends at the bottom of the VAT table.
            Dim PiedPage_TVA As Single = 0
            Dim PiedPageHauteur As Single = 0

            '###################################################################################################################################################################
            'Ajout du commentaire client
            '###################################################################################################################################################################
            PiedPage_Commentaire = Y
            If DevisEnCours.Commentaire_Client <> "" Then
                ' The comment box is drawn 2 mm taller than its wrapped text, and Y moves 5 mm
                ' further. Together these are the 7 mm reserved when the heights were measured.
                HPied_Commentaire = GetImprimerLigne_Hauteur(FormatDEVIS_Commentaire_Libelle(DevisEnCours.Commentaire_Client, DevisEnCours), PrintDetail_Font, Printer_Alignement.Gauche, e, Print_PageWidth - Print_LeftMargin - Print_RightMargin)
                HPied_Commentaire += 2
                e.Graphics.DrawRectangle(TraitPen, New Rectangle(Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin - Print_LeftMargin, HPied_Commentaire))
                ImprimerLigne(FormatDEVIS_Commentaire_Libelle(DevisEnCours.Commentaire_Client, DevisEnCours), PrintDetail_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Y, Print_PageWidth - Print_RightMargin - Print_LeftMargin, Print_PageWidth, FontColor)

                Y += 5
            End If

            '###################################################################################################################################################################
            'Ajout du détail de la TVA
            '###################################################################################################################################################################
            PiedPage_TVA = Y
            PiedPageHauteur = PiedPage_TVA
            If ShowTVA_IS Then
                ' The header background covers the 60 mm of the three cells, 25 + 10 + 25, which
                ' are then framed one by one.
                e.Graphics.FillRectangle(FondBrush, New Rectangle(Print_LeftMargin, PiedPageHauteur, 60, tPrint_TVA(0).Hauteur))

                e.Graphics.DrawRectangle(TraitPen, New Rectangle(Print_LeftMargin, PiedPageHauteur, 25, tPrint_TVA(0).Hauteur))
                e.Graphics.DrawRectangle(TraitPen, New Rectangle(Print_LeftMargin + 25, PiedPageHauteur, 10, tPrint_TVA(0).Hauteur))
                e.Graphics.DrawRectangle(TraitPen, New Rectangle(Print_LeftMargin + 25 + 10, PiedPageHauteur, 25, tPrint_TVA(0).Hauteur))

                ' PiedPageHauteur is set back to the row top after each caption, because
                ' ImprimerLigne moves it down and the three captions share one row.
                ImprimerLigne(tPrint_TVA(0).BaseHT, PrintEntete_Font, Printer_Alignement.Center, e, Print_LeftMargin, PiedPageHauteur, 25, tPrint_TVA(0).Hauteur, PrintEntete_FontColor)
                PiedPageHauteur = PiedPage_TVA

                ImprimerLigne(tPrint_TVA(0).Taux, PrintEntete_Font, Printer_Alignement.Center, e, Print_LeftMargin + 25, PiedPageHauteur, 10, tPrint_TVA(0).Hauteur, PrintEntete_FontColor)
                PiedPageHauteur = PiedPage_TVA

                ImprimerLigne(tPrint_TVA(0).Montant, PrintEntete_Font, Printer_Alignement.Center, e, Print_LeftMargin + 25 + 10, PiedPageHauteur, 25, tPrint_TVA(0).Hauteur, PrintEntete_FontColor)
                PiedPageHauteur = PiedPage_TVA + tPrint_TVA(0).Hauteur
                Dim PiedPage_TVA_Hauteur As Single
                PiedPage_TVA_Hauteur = PiedPageHauteur
                ' Each rate row is drawn 1 mm below the running position, with the base and amount
                ' in 25 mm cells and the rate in a 10 mm cell, all right aligned.
                For I = 1 To tPrint_TVA_count
                    PiedPageHauteur = PiedPage_TVA_Hauteur + 1
                    ImprimerLigne(tPrint_TVA(I).BaseHT, PrintDetail_Font, Printer_Alignement.Droite, e, Print_LeftMargin, PiedPageHauteur, 25, tPrint_TVA(I).Hauteur, FontColor)
                    PiedPageHauteur = PiedPage_TVA_Hauteur + 1
                    ImprimerLigne(tPrint_TVA(I).Taux, PrintDetail_Font, Printer_Alignement.Droite, e, Print_LeftMargin + 25, PiedPageHauteur, 10, tPrint_TVA(I).Hauteur, FontColor)
                    PiedPageHauteur = PiedPage_TVA_Hauteur + 1
                    ImprimerLigne(tPrint_TVA(I).Montant, PrintDetail_Font, Printer_Alignement.Droite, e, Print_LeftMargin + 25 + 10, PiedPageHauteur, 25, tPrint_TVA(I).Hauteur, FontColor)
                    ' Four vertical lines split each rate row into its cells. The lines run the
                    ' caption row's height plus 2 mm, which is also the step that moves
                    ' PiedPage_TVA_Hauteur down.
                    e.Graphics.DrawLine(TraitPen, Print_LeftMargin, PiedPage_TVA_Hauteur, Print_LeftMargin, PiedPage_TVA_Hauteur + tPrint_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(TraitPen, Print_LeftMargin + 25, PiedPage_TVA_Hauteur, Print_LeftMargin + 25, PiedPage_TVA_Hauteur + tPrint_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(TraitPen, Print_LeftMargin + 25 + 10, PiedPage_TVA_Hauteur, Print_LeftMargin + 25 + 10, PiedPage_TVA_Hauteur + tPrint_TVA(0).Hauteur + 2)
                    e.Graphics.DrawLine(TraitPen, Print_LeftMargin + 25 + 10 + 25, PiedPage_TVA_Hauteur, Print_LeftMargin + 25 + 10 + 25, PiedPage_TVA_Hauteur + tPrint_TVA(0).Hauteur + 2)

                    PiedPage_TVA_Hauteur = PiedPage_TVA_Hauteur + tPrint_TVA(0).Hauteur + 2
                    If I = tPrint_TVA_count Then
                        ' After the last rate a bottom line closes the 60 mm wide table.
                        e.Graphics.DrawLine(TraitPen, Print_LeftMargin, PiedPage_TVA_Hauteur, Print_LeftMargin + 25 + 10 + 25, PiedPage_TVA_Hauteur)
                    End If
                Next
            End If
            '###################################################################################################################################################################
            'Ajout des totaux
            '###################################################################################################################################################################
            Dim H_Totaux As Single
            Dim Y_Totaux As Single
            Dim X1_Totaux As Single
            Dim X2_Totaux As Single

            ' The totals grid starts level with the VAT table and to its right.
            Y_Totaux = PiedPage_TVA
            H_Totaux = PiedPage_TVA
            Y_Totaux = PiedPage_TVA

            For I = 1 To tPrint_TOT_count
                ' Cells are 30 mm wide at offsets 0, 32, 64 and 96 mm from 62 mm past the left
                ' margin. The fourth cell, and a last cell landing elsewhere, stretches to the
                ' right margin. With a 10 mm margin on a 210 mm page, the cells start at 72, 104,
                ' 136 and 168 mm.
                Select Case I Mod 4 ' (4 cases par lignes)
                    Case 0
                        X1_Totaux = Print_LeftMargin + 60 + 2 + 96
                        X2_Totaux = Print_PageWidth - Print_RightMargin
                    Case 3
                        X1_Totaux = Print_LeftMargin + 60 + 2 + 64
                        X2_Totaux = X1_Totaux + 30
                        If I = tPrint_TOT_count Then
                            X2_Totaux = Print_PageWidth - Print_RightMargin
                        End If
                    Case 2
                        X1_Totaux = Print_LeftMargin + 60 + 2 + 32
                        X2_Totaux = X1_Totaux + 30
                        If I = tPrint_TOT_count Then
                            X2_Totaux = Print_PageWidth - Print_RightMargin
                        End If
                    Case 1
                        X1_Totaux = Print_LeftMargin + 60 + 2 + 0
                        X2_Totaux = X1_Totaux + 30
                        If I = tPrint_TOT_count Then
                            X2_Totaux = Print_PageWidth - Print_RightMargin
                        End If
                End Select


                H_Totaux = Y_Totaux
                ' Each cell has a filled and framed label area on top. The amount area under it
                ' has side and bottom lines only, since the label frame already forms its top.
                e.Graphics.FillRectangle(FondBrush, New Rectangle(X1_Totaux, H_Totaux, X2_Totaux - X1_Totaux, tPrint_TOT(I).HauteurLibelle))

                e.Graphics.DrawRectangle(TraitPen, New Rectangle(X1_Totaux, H_Totaux, X2_Totaux - X1_Totaux, tPrint_TOT(I).HauteurLibelle))
                ImprimerLigne(tPrint_TOT(I).Libelle, PrintEntete_Font, Printer_Alignement.Center, e, X1_Totaux, H_Totaux, X2_Totaux - X1_Totaux, tPrint_TOT(I).HauteurLibelle, PrintEntete_FontColor)


                H_Totaux = Y_Totaux + tPrint_TOT(I).HauteurLibelle
                e.Graphics.DrawLine(TraitPen, X1_Totaux, H_Totaux, X1_Totaux, H_Totaux + tPrint_TOT(I).HauteurMontant)
                e.Graphics.DrawLine(TraitPen, X2_Totaux, H_Totaux, X2_Totaux, H_Totaux + tPrint_TOT(I).HauteurMontant)
                e.Graphics.DrawLine(TraitPen, X1_Totaux, H_Totaux + tPrint_TOT(I).HauteurMontant, X2_Totaux, H_Totaux + tPrint_TOT(I).HauteurMontant)

                H_Totaux = Y_Totaux + tPrint_TOT(I).HauteurLibelle + 1
                ' The amount is right aligned 1 mm below the label area, inside the amount height
                ' measured earlier.
                ImprimerLigne(tPrint_TOT(I).Montant, PrintDetail_Font, Printer_Alignement.Droite, e, X1_Totaux, H_Totaux, X2_Totaux - X1_Totaux, tPrint_TOT(I).HauteurMontant, FontColor)


                ' After every fourth cell the grid moves down by that row's equalised height plus
                ' 5 mm.
                If I Mod 4 = 0 Then
                    Y_Totaux = Y_Totaux + tPrint_TOT(I).Hauteur + 5
                    H_Totaux = Y_Totaux
                End If

            Next


            '###################################################################################################################################################################
            'Ajout du Reglement
            '###################################################################################################################################################################
            Dim Footer_HF As Single

            '-----------------------------
            If PiedPageHauteur > H_Totaux Then
                ' The payment and legal text start 2 mm below the lower of the two tracked ends,
                ' the VAT table's or the totals grid's.
                Footer_HF = PiedPageHauteur
            Else
                Footer_HF = H_Totaux
            End If
            '-----------------------------
            Footer_HF += 2
            ' The legal information follows the payment line through the shared Footer_HF, which
            ' the first call moves down.
            ImprimerLigne(FooterReglement, PrintDetail_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Footer_HF, Print_PageWidth - Print_LeftMargin - Print_RightMargin, Print_PageHeight, FontColor)

            ImprimerLigne(FormatDEVIS_Commentaire_Libelle(DevisEnCours.Info_Legale, DevisEnCours), Legal_Font, Printer_Alignement.Gauche, e, Print_LeftMargin, Footer_HF, Print_PageWidth - Print_LeftMargin - Print_RightMargin, Print_PageHeight, Legal_Font_Couleur)

            '********************************************************************
            'Fin du Detail
            '********************************************************************
        End If

        ' Reached only when the document is finished. No more pages are requested, and the page
        ' counter, row index, stage and running subtotals are reset so the next print run starts
        ' clean.
        e.HasMorePages = False
        Print_Page = 1
        Print_iDetail = 1
        Print_Etape = 1
        Print_MontantTTC_Inter = 0
        Print_MontantHT_Inter = 0
' Page breaks jump here so the Print_ fields keep their values for the next call. Only the
' per-page drawing objects are disposed.
FIN_IMPRESSION:
        DB.Dispose()
        DB = Nothing
        ' The fonts, pens and brush were all created during this call, so they are released on
        ' every exit path that passes this label.
        PrintDetail_Font.Dispose()
        PrintEntete_Font.Dispose()
        Legal_Font.Dispose()
        PiedPage_Font.Dispose()
        PointillerLigne.Dispose()
        TraitPen.Dispose()
        FondBrush.Dispose()
        Cursor.Current = Cursors.Default

    End Sub

End Class
