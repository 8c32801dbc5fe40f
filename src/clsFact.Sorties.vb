' Sends the current invoice to the outputs chosen in a dialog: preview, printer, fax, PDF, e-mail,
' or merge into Word or text templates. AfficheAction runs the dialog, calls ChargeFact and then
' runs each checked output in a fixed order. Both merge paths use FACT_Fusionner_Shema, which
' turns FactureEnCours into placeholder/value pairs. Word templates are filled through Word
' automation, and other files by plain string replacement. Imprimer works on the invoice already
' in FactureEnCours; its FACT_ID overload calls ChargeFact first.
Imports System.Data.SqlClient
Imports System.Collections.ObjectModel
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports Word = Microsoft.Office.Interop.Word
Imports System.IO
Partial Public Class clsFact



    ''' <summary>
    ''' The invoice is loaded only after the dialog returns OK. The checked outputs then run in this
    ''' order: preview, fax, PDF, one copy, two copies, mail, merge. Several of them can run in one
    ''' call.
    ''' </summary>
    Public Sub AfficheAction(ByVal FACT_ID As String)
        Dim i As Integer

        Dim xFrm As New frmFACT_Sortie
        xFrm.Init(frmFACT_Sortie.eType_Doc.Facture)
        If xFrm.ShowDialog = DialogResult.OK Then

            Call ChargeFact(FACT_ID)

            'Caractéristiques Apercu
            If xFrm.chkFACT_VALIDER_APERCU.Checked = True Then Call Imprimer(True) 'Show dialogue

            'Caractéristiques Fax
            If xFrm.chkFACT_VALIDER_FAX.Checked = True Then Call Faxer(FACT_ID)

            'Caractéristiques PDF
            If xFrm.chkFACT_VALIDER_PDF.Checked = True Then Call Pdf()

            'Caractéristiques Imprimante simple
            If xFrm.chkFACT_VALIDER_IMPRIMER_1EX.Checked = True Then Call Imprimer(False)

            'Caractéristiques Caractéristiquees imprimantes
            If xFrm.chkFACT_VALIDER_IMPRIMER_2EX.Checked = True Then
                ' Two copies are made by running the whole print job twice, not by setting a copy
                ' count.
                Call Imprimer(False)
                Call Imprimer(False)
            End If

            'Caractéristiques E-Mail
            If xFrm.chkFACT_VALIDER_MAIL.Checked = True Then Call Mail(FACT_ID)

            'Caractéristiques Fusion
            If xFrm.chkFACT_VALIDER_Fusion.Checked = True Then

                ' The wait cursor is reset only after the loop. Neither merge routine lets an
                ' exception out, so one failing template does not stop the remaining rows.
                Cursor.Current = Cursors.WaitCursor

                'Fusionner chaque document
                For i = 1 To xFrm.TabFusion.Rows - 1

                    ' Row 0 is skipped. Column 0 holds the template path and column 1 holds the
                    ' action passed to the Word merge. UCase makes the extension test
                    ' case-insensitive, so "lettre.Docx" goes to Word. Any other extension is
                    ' treated as text.
                    If UCase(xFrm.TabFusion(i, 0)).EndsWith(".DOC") Or UCase(xFrm.TabFusion(i, 0)).EndsWith(".DOCX") Then
                        Call Fact_Fusionner_Doc(xFrm.TabFusion(i, 0), xFrm.TabFusion(i, 1))
                    Else
                        Call Fact_Fusionner_Txt(xFrm.TabFusion(i, 0))
                    End If

                Next

                Cursor.Current = Cursors.Default

            End If

        End If

        ' Runs whether or not the dialog returned OK, so the form is always released.
        xFrm.Dispose()
        xFrm = Nothing

    End Sub

    ''' <summary>
    ''' Opens the template in a new Word instance and replaces every placeholder. Action then
    ''' selects what happens: "Imprimer" prints and closes without saving, "Voir" leaves Word open
    ''' for the user, and "Enregistrer" saves a copy chosen by the user. With any other value the
    ''' template is filled and discarded. The template file itself is never saved.
    ''' </summary>
    Public Sub Fact_Fusionner_Doc(ByVal Fichier As String, ByVal Action As String)
        Dim app As Word.Application = Nothing

        Try

            app = New Word.Application
            Dim doc As Word.Document = New Word.Document
            Dim docs As Word.Documents = app.Documents

            Dim shape As Word.Shape
            Dim tf As Word.TextFrame
            Dim rng As Word.Range

            doc = docs.Open(Fichier)

            'Charger la collection des remplacements
            Dim TabRemplacements As New Collection
            TabRemplacements = FACT_Fusionner_Shema()

            'Fusionner tous les éléments

            Dim i As Integer
            For i = 1 To TabRemplacements.Count
                ' The second argument is MatchCase, so %DOC_LIBELLE% and %DOC_libelle% are found
                ' separately. Execute returns True while a match was found, so the loop runs
                ' ReplaceAll again until none is left.
                Do While doc.Content.Find.Execute(CType(TabRemplacements(i), ClsItem).ID, True, False, False, False, False, False, False, False, CType(TabRemplacements(i), ClsItem).Libelle, Word.WdReplace.wdReplaceAll)
                Loop
                ' Text boxes are not reached by the search on doc.Content, so each shape's text
                ' frame is searched on its own. Only the first match in each frame is replaced:
                ' after a successful Find the range narrows to the found text, and setting Text
                ' overwrites it.
                For Each shape In doc.Shapes
                    tf = shape.TextFrame
                    If tf.HasText Then
                        rng = tf.TextRange
                        rng.Find.Text = CType(TabRemplacements(i), ClsItem).ID
                        rng.Find.Execute()
                        If rng.Find.Found Then
                            rng.Text = CType(TabRemplacements(i), ClsItem).Libelle
                        End If
                    End If
                    tf = Nothing
                Next
            Next

            If Action = "Imprimer" Then
                'On lance l'impression du document
                doc.PrintOut()
                'On le ferme
                doc.Close(SaveChanges:=False)

            ElseIf Action = "Voir" Then
                'On visualise le document
                app.Visible = True

            ElseIf Action = "Enregistrer" Then
                'Dialogue d'enregistrement
                Dim sfic As String
                ' The template's file name is offered as the default. An empty result means the
                ' dialog was cancelled and nothing is saved.
                sfic = SelectDoc_Save(System.IO.Path.GetFileName(Fichier))
                If sfic <> "" Then
                    doc.SaveAs(sfic)
                    'Proposer d'ouvrir le doc dans word
                    If MsgBox("Voulez-vous visualiser le fichier créé ?", MsgBoxStyle.YesNo) = vbYes Then
                        app.Visible = True
                    End If
                End If
            End If

            ' Word that is not shown to the user is quit, so no hidden instance stays behind.
            If Not app.Visible Then app.Quit(False)
            doc = Nothing
            app = Nothing

        Catch ex As Exception
            ' Any failure quits Word without saving, then reports the file name. The caller's loop
            ' carries on.
            If app IsNot Nothing Then app.Quit(False)
            MsgBox("Une erreur est apparue lors de la fusion du fichier : " & Fichier & vbCrLf & vbCrLf & "Message d'erreur : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a Collection of ClsItem, where ID is the placeholder and Libelle is its value. Both
    ''' merge routines apply them in this order.
    ''' </summary>
    Private Function FACT_Fusionner_Shema() As Collection
        'Retourne tous les éléments à fusionner
        '---------------------------------------
        Dim Retour As New Collection
        Dim j As Integer

        'Sécuriser l'adresse client pour remplacer les sauts de lignes par des virgules
        '-----------------------------------------------------------------------------
        Dim CLIENT_ALIAS As String
        ' Gives a one-line address. "1 rue A" CR LF "75000 Paris" becomes "1 rue A 75000 Paris".
        CLIENT_ALIAS = FactureEnCours.Client_Adresse
        CLIENT_ALIAS = Replace(CLIENT_ALIAS, vbCr, " ")
        CLIENT_ALIAS = Replace(CLIENT_ALIAS, vbLf, "")

        'Sécuriser les totaux
        '---------------------'
        Dim TotalHtBrut As String, TotalHtNet As String, TotalTTCNet As String, TotalTTCBrut As String
        ' A total whose footer line is absent stays empty, so its placeholder is erased rather
        ' than left in the document. If a type appears twice, the last line wins.
        TotalHtBrut = ""
        TotalHtNet = ""
        TotalTTCBrut = ""
        TotalTTCNet = ""
        For j = 1 To FactureEnCours.Fact_Pied.Count
            Select Case CType(FactureEnCours.Fact_Pied(j), sFact_Pied).Fact_Pied_Type
                Case ("TOTALHTBRUT")
                    TotalHtBrut = FormatNombre(CType(FactureEnCours.Fact_Pied(j), sFact_Pied).Fact_Pied_Montant)
                Case ("TOTALHTNET")
                    TotalHtNet = FormatNombre(CType(FactureEnCours.Fact_Pied(j), sFact_Pied).Fact_Pied_Montant)
                Case ("TOTALTTCBRUT")
                    TotalTTCBrut = FormatNombre(CType(FactureEnCours.Fact_Pied(j), sFact_Pied).Fact_Pied_Montant)
                Case ("TOTALTTCNET")
                    TotalTTCNet = FormatNombre(CType(FactureEnCours.Fact_Pied(j), sFact_Pied).Fact_Pied_Montant)
            End Select
        Next


        'Dans le document à fusionner
        Retour.Add(New ClsItem("%DOC_NUM%", FactureEnCours.Fact_Num))
        Retour.Add(New ClsItem("%DOC_DATE%", FactureEnCours.Fact_Date))
        ' Fact_Type 0 gives the invoice words; any other value gives the credit-note words. Three
        ' casings let a template pick upper case, lower case or capitalised text.
        Retour.Add(New ClsItem("%DOC_LIBELLE%", CStr(IIf(FactureEnCours.Fact_Type = 0, "FACTURE", "AVOIR"))))
        Retour.Add(New ClsItem("%DOC_libelle%", CStr(IIf(FactureEnCours.Fact_Type = 0, "facture", "avoir"))))
        Retour.Add(New ClsItem("%DOC_Libelle%", CStr(IIf(FactureEnCours.Fact_Type = 0, "Facture", "Avoir"))))
        Retour.Add(New ClsItem("%CLIENT_NOM%", FactureEnCours.Client_Nom))
        Retour.Add(New ClsItem("%CLIENT_NUM%", FactureEnCours.Client_Num))
        ' Only LF is removed and CR is kept, so the address keeps its line breaks; CR is a
        ' paragraph mark in Word.
        Retour.Add(New ClsItem("%CLIENT_ADRESSE%", Replace(FactureEnCours.Client_Adresse, vbLf, "")))
        Retour.Add(New ClsItem("%CLIENT_ADRESSE_LIGNE%", CLIENT_ALIAS))
        Retour.Add(New ClsItem("%TOTAL_HT_BRUT%", TotalHtBrut))
        Retour.Add(New ClsItem("%TOTAL_HT_NET%", TotalHtNet))
        Retour.Add(New ClsItem("%TOTAL_TTC_BRUT%", TotalTTCBrut))
        Retour.Add(New ClsItem("%TOTAL_TTC_NET%", TotalTTCNet))
        Retour.Add(New ClsItem("%PROJET_TYPE_NOM%", FactureEnCours.PROJET_TYPE_Nom))

        Return Retour

    End Function

    ''' <summary>
    ''' Reads the whole file into one string and replaces every occurrence of each placeholder. The
    ''' result is written to a new file chosen by the user, and the template is left unchanged.
    ''' StreamReader decodes as UTF-8 unless a byte order mark says otherwise, and StreamWriter
    ''' writes UTF-8.
    ''' </summary>
    Public Sub Fact_Fusionner_Txt(ByVal Fichier As String)

        Try

            Dim str As String
            Dim fs As FileStream
            Dim sr As StreamReader
            Dim sw As StreamWriter

            fs = New FileStream(Fichier, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs)
            str = sr.ReadToEnd()
            sr.Close()
            fs.Close()

            Dim i As Integer

            'Charger la collection des remplacements
            Dim TabRemplacements As New Collection
            TabRemplacements = FACT_Fusionner_Shema()

            For i = 1 To TabRemplacements.Count
                str = Replace(str, CType(TabRemplacements(i), ClsItem).ID, CType(TabRemplacements(i), ClsItem).Libelle)
            Next

            'Dialogue d'enregistrement
            Dim sfic As String
            ' Cancelling the dialog returns an empty string, so no file is written.
            sfic = SelectDoc_Save(System.IO.Path.GetFileName(Fichier))
            If sfic <> "" Then

                'write the text to a new file 
                fs = New FileStream(sfic, FileMode.Create, FileAccess.Write)
                sw = New StreamWriter(fs)
                sw.Write(str)
                sw.Flush()
                sw.Close()

                'fermer le fichier
                fs.Close()

                'Proposer d'ouvrir le fichier créé
                If MsgBox("Voulez-vous visualiser le fichier créé ?", MsgBoxStyle.YesNo) = vbYes Then
                    ' Opens the file with the program associated with its extension.
                    System.Diagnostics.Process.Start(sfic)
                End If

                sw = Nothing

            End If

            fs = Nothing
            sr = Nothing

        Catch ex As Exception

            MsgBox("Une erreur est apparue lors de la fusion du fichier : " & Fichier & vbCrLf & vbCrLf & "Message d'erreur : " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the invoice first, for callers that only have an ID.
    ''' </summary>
    Public Sub Imprimer(ByVal FACT_ID As String, Optional ByVal ShowPreview As Boolean = True)

        ' Charge la facture en cours
        Call ChargeFact(FACT_ID)

        ' On l'imprime
        Call Imprimer(ShowPreview)

    End Sub

    ''' <summary>
    ''' Builds a new PrintDocument, shows it in the preview form or sends it straight to the
    ''' printer, then releases both. An empty Fact_ID or "0" means no invoice is loaded, so nothing
    ''' is printed.
    ''' </summary>
    Public Sub Imprimer(Optional ByVal ShowPreview As Boolean = True)

        ' Si la facture n'existe pas
        If (FactureEnCours.Fact_ID = "0" Or FactureEnCours.Fact_ID = "") Then
            Exit Sub
        End If

        ' Vérifie que la page soit bien dimensionnée
        On Error Resume Next

        ' From here on, On Error Resume Next skips any failing step and continues. For example, a
        ' printer with no paper sizes leaves the default page settings unchanged.
        Dim i As Integer

        'Prépare l'impression
        Printer = New PrintDocument

        ' Cherche l'imprimante A4 Ou l'imprimante par défaut
        For i = 0 To Printer.PrinterSettings.PaperSizes.Count - 1
            ' Takes the first A4 size the printer offers. Without one, the printer's default paper
            ' size stays.
            If Printer.PrinterSettings.PaperSizes(i).Kind = PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes(i)
                Exit For
            End If
        Next

        Printer.DefaultPageSettings.Landscape = False

        ' PageSettings margins are in hundredths of an inch, so 10 is a tenth of an inch.
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10

        ' On charge l'aperçu avant impression
        Apercu = New frmPrint_Apercu
        Apercu.ShowInTaskbar = False

        ' Apparait au centre de l'écran
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression" ' logiciel
        Apercu.WindowState = FormWindowState.Maximized


        ' Valeurs par défaut (cm)
        Print_TopMargin = 10
        Print_LeftMargin = 10
        Print_RightMargin = 10
        Print_BottomMargin = 15
        Print_PageWidth = 200
        Print_PageHeight = 300
        Print_Page = 1
        Print_iDetail = 1
        Print_Etape = 1
        Print_Methode = ModImprimer.ePrint_Methode.Imprimante
        Print_MontantTTC_Inter = 0 'Cumul des montants page en cours
        Print_MontantHT_Inter = 0  'Cumul des montants page en cours

        ' Test la taille de la page
        ' Mono leaves PrintableArea empty: with nothing known of the printable area the margin stays.
        If Printer.DefaultPageSettings.PrintableArea.Bottom > 0 AndAlso (ModImprimer.InchToMm(Printer.DefaultPageSettings.PrintableArea.Bottom) < (Print_PageHeight - Print_BottomMargin)) Then
            ' Pushes the bottom margin up to the printable area plus 2. If InchToMm gives 270,
            ' then 270 < 300 − 15 = 285, and the margin becomes 300 − 270 + 2 = 32.
            Print_BottomMargin = Print_PageHeight - ModImprimer.InchToMm(Printer.DefaultPageSettings.PrintableArea.Bottom) + 2
        End If

        If ShowPreview = True Then

            ' On affiche l'aperçu avant impression
            Apercu.Apercu.Document = Printer

            Apercu.ShowDialog()

        Else

            ' On lance l'impression
            Printer.Print()

        End If

        ' Puis en fin de compte, on libère le doc
        Printer.Dispose()
        ' The preview form was created even for direct printing, so it is disposed in both cases.
        Apercu.Dispose()

    End Sub

End Class
