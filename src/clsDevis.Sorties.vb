' Produces the outputs of a quote after the user picks them in an output dialog: preview or
' printing through a PrintDocument, fax, PDF, mail, and merging the quote's fields into Word or
' text templates. AfficheAction loads the quote with ChargeDevis and then calls each chosen output
' in a fixed order, so every output reads the same loaded quote. Both merge paths take their
' placeholder-to-value pairs from Devis_Fusionner_Shema, which rebuilds them from DevisEnCours on
' each call. Imprimer resets the shared Print_ fields and the Printer object before each run, so
' page counters and running totals start fresh.
Imports Microsoft.Office.Interop
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports C1.C1Pdf
Imports System.IO

Partial Public Class clsDevis

    ''' <summary>
    ''' Shows the output dialog for a quote and runs each output the user ticked; on Cancel nothing
    ''' is loaded or produced, and the dialog is disposed in both cases.
    ''' </summary>
    Public Sub AfficheAction(ByVal DEVIS_ID As String)
        Dim frmFACT As New frmFACT_Sortie
        frmFACT.Init(frmFACT_Sortie.eType_Doc.Devis)

        If frmFACT.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The quote is loaded once before any output, because Imprimer takes no id and prints
            ' the quote currently held in DevisEnCours.
            ChargeDevis(DEVIS_ID)

            If frmFACT.chkFACT_VALIDER_APERCU.Checked Then Imprimer(True)
            If frmFACT.chkFACT_VALIDER_FAX.Checked Then Faxer(DEVIS_ID)
            If frmFACT.chkFACT_VALIDER_PDF.Checked Then Pdf()

            If frmFACT.chkFACT_VALIDER_IMPRIMER_1EX.Checked Then Imprimer(False)
            ' Two copies are sent as two separate print jobs, so ticking both the one-copy and
            ' two-copy boxes prints three times.
            If frmFACT.chkFACT_VALIDER_IMPRIMER_2EX.Checked Then Imprimer(False) : Imprimer(False)

            If frmFACT.chkFACT_VALIDER_MAIL.Checked Then Mail(DEVIS_ID)

            If frmFACT.chkFACT_VALIDER_Fusion.Checked Then
                Dim i As Integer

                Cursor.Current = Cursors.WaitCursor
                ' Row 0 is skipped. Each later row holds a template path in column 0 and, for Word
                ' files, an action name in column 1. The extension test runs on the upper-cased
                ' path, so .doc and .DOCX both go to Word, and every other file is merged as plain
                ' text.
                For i = 1 To frmFACT.TabFusion.Rows - 1
                    'VERIFICATION DE L'EXTENSION DU FICHIER
                    If UCase(frmFACT.TabFusion(i, 0)).EndsWith(".DOC") = True Or UCase(frmFACT.TabFusion(i, 0)).EndsWith(".DOCX") = True Then
                        'C'EST UNE FICHIER DOC
                        Devis_Fusionner_Doc(frmFACT.TabFusion(i, 0), frmFACT.TabFusion(i, 1))
                    Else
                        'C'EST UNE FICHIER TXT
                        Devis_Fusionner_Txt(frmFACT.TabFusion(i, 0))
                    End If
                Next
                Cursor.Current = Cursors.Default
            End If
        End If

        frmFACT.Dispose()
        frmFACT = Nothing
    End Sub

#Region "Fusionne"
    ''' <summary>
    ''' Opens the template in a new Word instance and replaces every placeholder in the body and in
    ''' text boxes. It then prints, shows or saves the result according to Action, which must be
    ''' exactly Imprimer, Voir or Enregistrer. Any other value merges the template and quits Word
    ''' without any output.
    ''' </summary>
    Public Sub Devis_Fusionner_Doc(ByVal Fichier As String, ByVal Action As String)
        Dim wordApp As Word.Application = Nothing
        Try
            wordApp = New Word.Application
            Dim wordDoc As New Word.Document


            Dim wordDocs As Word.Documents = wordApp.Documents
            wordDoc = wordDocs.Open(Fichier)
            '-----------------------------------------------------------------------------------------------------------------------------------------

            Dim MyColl As New Collection
            MyColl = Devis_Fusionner_Shema()

            Dim i As Integer
            ' For each pair, the body is searched with match case on, so %DOC_LIBELLE%,
            ' %DOC_libelle% and %DOC_Libelle% each get their own casing of the label.
            For i = 1 To MyColl.Count
                'une Variable Shape pour les zones de textes
                Dim Sh As Word.Shape
                'Une Variable Range Pour les Zones de Textes
                Dim Txt_Rng As Word.Range

                'OBJET FIND
                Do While wordDoc.Content.Find.Execute(CType(MyColl.Item(i), ClsItem).ID, True, False, False, False, False, False, False, False, CType(MyColl.Item(i), ClsItem).Libelle, Word.WdReplace.wdReplaceAll)
                Loop


                '----------------------------------------------------------------------------------------------------------
                'Pour Chaque Zone de texte dans le document (In .Shapes_

                For Each Sh In wordDoc.Shapes

                    With Sh
                        'Si c'est Une Zone de texte
                        If .TextFrame.HasText Then
                            'Une Variable Range Pour la Zone de Texte
                            'replacing rng.Text with the Item.Libelle Value
                            Txt_Rng = .TextFrame.TextRange

                            ' Text boxes are not part of Content, so they are searched separately.
                            ' Find.Execute moves the range onto the match, so setting Text
                            ' replaces only the first match in each box.
                            Txt_Rng.Find.Text = CType(MyColl.Item(i), ClsItem).ID
                            Txt_Rng.Find.Execute()
                            If Txt_Rng.Find.Found Then
                                Txt_Rng.Text = CType(MyColl.Item(i), ClsItem).Libelle
                            End If
                        End If
                    End With
                Next Sh
            Next

            ' Imprimer prints the document and closes it unsaved, which leaves the template file
            ' unchanged. Voir hands the visible Word window to the user. Enregistrer saves under a
            ' path from SelectDoc_Save, where an empty path means the user cancelled.
            Select Case Action
                Case "Imprimer"
                    wordDoc.PrintOut()
                    wordDoc.Close(False)
                Case "Voir"
                    wordApp.Visible = True
                Case "Enregistrer"
                    Dim Fichier_Save As String = SelectDoc_Save(System.IO.Path.GetFileName(Fichier))
                    If Fichier_Save <> "" Then
                        wordDoc.SaveAs(Fichier_Save)
                        If MsgBox("Voulez-vous visualiser le fichier créé ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            wordApp.Visible = True
                        End If
                    End If
            End Select

            ' Word that is not shown to the user is quit, so no hidden instance stays behind.
            If Not wordApp.Visible Then wordApp.Quit(False)
            wordDoc = Nothing
            wordApp = Nothing
            Exit Sub
        Catch ex As Exception
            ' Word is quit here even if it was made visible. The error is only shown, not
            ' rethrown, so AfficheAction goes on with the next template row.
            If wordApp IsNot Nothing Then wordApp.Quit(False)
            MsgBox("Une erreur est apparue lors de la fusion du fichier : " & Fichier & vbNewLine & vbNewLine & "Message d'erreur : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the placeholder list from DevisEnCours each time it is called. The IDs are literal
    ''' strings, and both merge paths match them case-sensitively.
    ''' </summary>
    Private Function Devis_Fusionner_Shema() As Collection
        Dim Devis_Fusionne As New Collection

        Dim i As Integer
        Dim Client_Adresse_Ligne As String = DevisEnCours.Client_Adresse
        ' For the single-line address, CR becomes a space and LF is dropped, so "12 rue X" CR LF
        ' "Paris" gives "12 rue X Paris".
        Client_Adresse_Ligne = Replace(Client_Adresse_Ligne, vbCr, " ")
        Client_Adresse_Ligne = Replace(Client_Adresse_Ligne, vbLf, "")
        Dim Total_HT_Brut As String = ""
        Dim Total_HT_Net As String = ""
        Dim Total_TTC_Brut As String = ""
        Dim Total_TTC_Net As String = ""
        ' Totals are picked from the footer lines by their type. A type that is absent leaves its
        ' placeholder empty, and if a type occurs twice, the last one wins.
        For i = 1 To DevisEnCours.Devis_Pied.Count
            Select Case CType(DevisEnCours.Devis_Pied.Item(i), sDevis_Pied).Devis_Pied_Type
                Case "TOTALHTBRUT"
                    Total_HT_Brut = FormatNombre(CType(DevisEnCours.Devis_Pied.Item(i), sDevis_Pied).Devis_Pied_Montant)
                Case "TOTALHTNET"
                    Total_HT_Net = FormatNombre(CType(DevisEnCours.Devis_Pied.Item(i), sDevis_Pied).Devis_Pied_Montant)
                Case "TOTALTTCBRUT"
                    Total_TTC_Brut = FormatNombre(CType(DevisEnCours.Devis_Pied.Item(i), sDevis_Pied).Devis_Pied_Montant)
                Case "TOTALTTCNET"
                    Total_TTC_Net = FormatNombre(CType(DevisEnCours.Devis_Pied.Item(i), sDevis_Pied).Devis_Pied_Montant)
            End Select
        Next

        Devis_Fusionne.Add(New ClsItem("%DOC_NUM%", DevisEnCours.Devis_Num))
        Devis_Fusionne.Add(New ClsItem("%DOC_DATE%", CStr(DevisEnCours.Devis_Date)))
        ' A Devis_Type of 0 gives the quote wording; any other value gives the order wording.
        Devis_Fusionne.Add(New ClsItem("%DOC_LIBELLE%", CStr(IIf(DevisEnCours.Devis_Type = 0, "DEVIS", "COMMANDE"))))
        Devis_Fusionne.Add(New ClsItem("%DOC_libelle%", CStr(IIf(DevisEnCours.Devis_Type = 0, "devis", "commande"))))
        Devis_Fusionne.Add(New ClsItem("%DOC_Libelle%", CStr(IIf(DevisEnCours.Devis_Type = 0, "Devis", "Commande"))))

        Devis_Fusionne.Add(New ClsItem("%CLIENT_NOM%", DevisEnCours.Client_Nom))
        Devis_Fusionne.Add(New ClsItem("%CLIENT_NUM%", DevisEnCours.Client_Num))
        ' The multi-line address keeps its CR but loses its LF, so each line ends with a single
        ' CR, which Word reads as a paragraph break.
        Devis_Fusionne.Add(New ClsItem("%CLIENT_ADRESSE%", Replace(DevisEnCours.Client_Adresse, vbLf, "")))
        Devis_Fusionne.Add(New ClsItem("%CLIENT_ADRESSE_LIGNE%", Client_Adresse_Ligne))

        Devis_Fusionne.Add(New ClsItem("%TOTAL_HT_BRUT%", Total_HT_Brut))
        Devis_Fusionne.Add(New ClsItem("%TOTAL_HT_NET%", Total_HT_Net))
        Devis_Fusionne.Add(New ClsItem("%TOTAL_TTC_BRUT%", Total_TTC_Brut))
        Devis_Fusionne.Add(New ClsItem("%TOTAL_TTC_NET%", Total_TTC_Net))

        Devis_Fusionne.Add(New ClsItem("%PROJET_TYPE_NOM%", DevisEnCours.PROJET_TYPE_Nom))

        Devis_Fusionner_Shema = Devis_Fusionne
    End Function

    ''' <summary>
    ''' Reads the whole text template, replaces every occurrence of each placeholder, and writes the
    ''' result to a path chosen through SelectDoc_Save. The template file itself is not written to.
    ''' </summary>
    Public Sub Devis_Fusionner_Txt(ByVal Fichier As String)
        Try
            Dim F As System.IO.FileStream
            Dim FR As System.IO.StreamReader
            Dim FW As System.IO.StreamWriter
            Dim Fichier_Txt As String
            F = New System.IO.FileStream(Fichier, IO.FileMode.Open, IO.FileAccess.Read)
            FR = New System.IO.StreamReader(F)
            Fichier_Txt = FR.ReadToEnd
            FR.Close()
            F.Close()

            Dim MyColl As New Collection
            MyColl = Devis_Fusionner_Shema()
            Dim i As Integer

            For i = 1 To MyColl.Count
                ' Replace uses binary comparison by default, so placeholders must match case
                ' exactly, as in the Word path.
                Fichier_Txt = Replace(Fichier_Txt, CType(MyColl.Item(i), ClsItem).ID, CType(MyColl.Item(i), ClsItem).Libelle)
            Next

            Dim Fichier_Save As String = SelectDoc_Save(System.IO.Path.GetFileName(Fichier))
            ' An empty path means the save was cancelled, and nothing is written.
            If Fichier_Save <> "" Then
                F = New System.IO.FileStream(Fichier_Save, IO.FileMode.Create, IO.FileAccess.Write)
                FW = New System.IO.StreamWriter(F)
                FW.Write(Fichier_Txt)
                FW.Flush()
                FW.Close()
                F.Close()

                If MsgBox("Voulez-vous visualiser le fichier créé ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Process.Start opens the saved file with the program associated with its
                    ' extension.
                    Process.Start(Fichier_Save)
                End If
                FW = Nothing
            End If
            F = Nothing
            FR = Nothing

        Catch ex As Exception
            ' Read, write and open errors are only reported, so the caller's loop still runs the
            ' next template row.
            MsgBox("Une erreur est apparue lors de la fusion du fichier : " & Fichier & vbNewLine & vbNewLine & "Message d'erreur : " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Impression"

    ''' <summary>
    ''' Loads the given quote, then prints or previews it through the overload below.
    ''' </summary>
    Public Sub Imprimer(ByVal DEVIS_ID As String, Optional ByVal ShowPreview As Boolean = True)
        ChargeDevis(DEVIS_ID)
        Imprimer(ShowPreview)
    End Sub

    ''' <summary>
    ''' Prints or previews DevisEnCours. It returns at once when no quote is loaded, which is shown
    ''' by an id of "0" or an empty id.
    ''' </summary>
    Public Sub Imprimer(Optional ByVal ShowPreview As Boolean = True)

        If DevisEnCours.Devis_ID = "0" Or DevisEnCours.Devis_ID = "" Then Exit Sub

        ' From here on, any error is skipped and execution continues with the next statement, so a
        ' failing printer setting does not stop the run.
        On Error Resume Next
        Dim iLoop As Integer
        ' Le document est créé avant d'y régler le format A4 et les marges, qu'il garde.
        Printer = New PrintDocument
        'Récupération du format A4
        For iLoop = 0 To (Printer.PrinterSettings.PaperSizes.Count - 1)
            ' If the printer lists no A4 size, the printer's default paper size is kept.
            If Printer.PrinterSettings.PaperSizes(iLoop).Kind = Drawing.Printing.PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes(iLoop)
                Exit For
            End If
        Next

        Printer.DefaultPageSettings.Landscape = False


        'Marges
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10

        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = FormWindowState.Maximized

        Print_TopMargin = 10
        Print_LeftMargin = 10
        Print_RightMargin = 10
        Print_BottomMargin = 15
        Print_PageWidth = 200
        Print_PageHeight = 300

        ' The page, detail and step counters and the running HT and TTC totals are reset, so a new
        ' run does not continue from the state of the previous one.
        Print_Page = 1
        Print_iDetail = 1
        Print_Etape = 1
        Print_Methode = ePrint_Methode.Imprimante

        Print_MontantTTC_Inter = 0
        Print_MontantHT_Inter = 0

        ' Worked example: if the printable bottom converts to 280 while the page height is 300 and
        ' the bottom margin 15, then 280 < 285, so the bottom margin becomes 300 - 280 + 2 = 22,
        ' which keeps the printed content inside the printable area.
        ' Mono leaves PrintableArea empty: with nothing known of the printable area the margin stays.
        If Printer.DefaultPageSettings.PrintableArea.Bottom > 0 AndAlso InchToMm(Printer.DefaultPageSettings.PrintableArea.Bottom) < Print_PageHeight - Print_BottomMargin Then
            Print_BottomMargin = (Print_PageHeight - InchToMm(Printer.DefaultPageSettings.PrintableArea.Bottom)) + 2
        End If


        ' With preview, the dialog drives the PrintDocument; without it, Print sends the document
        ' straight to the printer.
        If ShowPreview = True Then
            Apercu = New frmPrint_Apercu
            Apercu.Apercu.Document = Printer
            Apercu.ShowDialog()
        Else
            Printer.Print()
        End If

        ' Both objects are disposed after each run, and the next call creates a new PrintDocument.
        Printer.Dispose()
        Apercu.Dispose()

    End Sub

#End Region

End Class
