' Turns an invoice into a PDF and sends it out. The invoice is printed through a preview
' controller into page images, and those images are packed into a PDF that is saved to a chosen
' file, to a temp file for faxing, or to the shared Pdfs folder for mailing. Pdf loads the invoice
' with ChargeFact and resets the instance's Print_* fields before printing. Faxer and Mail
' therefore read client data from FactureEnCours once Pdf has loaded it. The file also lets the
' user pick an invoice in a dialog. It also duplicates an invoice with its references, lines,
' footer and VAT rows, then creates a payment entry and passes summed article quantities to
' clsArt.STOCK_Ajuster.
Imports System.Drawing.Printing
Imports C1.C1Pdf

Imports PrileTor.ModImprimer
Imports PrileTor.clsArt
Imports PrileTor.clsClient

Partial Public Class clsFact

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant d'afficher une valeur numérique dans une cellule Excel
    '    /// </summary>
    '    /// ---
    Private Function AfficherCelluleNumerique(Valeur As Decimal, Type As eFact_TypeLigne, Optional EndCell As String = "") As String
        ' Zero is hidden only on text and image lines. On any other line type a zero is still
        ' formatted and shown.
        If Valeur = 0 And (Type = eFact_TypeLigne.Texte Or Type = eFact_TypeLigne.Image) Then
            Return ""
        Else
            ' EndCell is appended only to a non-empty result, so a blank cell never gets the
            ' suffix.
            Return FormatNombre(Valeur) & EndCell
        End If
    End Function

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant d'imprimer une facture courante en PDF
    '    /// </summary>
    '    /// ---
    Public Sub Pdf()
        ' Prints the invoice already held in FactureEnCours. Pdf reloads it by ID and then asks
        ' for a file name.
        Pdf(FactureEnCours.Fact_ID)
    End Sub
    Public Sub Pdf(FACT_ID As String, Optional Fichier As String = "")
        Dim Previews As PreviewPageInfo()
        Dim c1doc As C1.C1Pdf.C1PdfDocument
        Dim PPrintCtrl As PreviewPrintController
        Dim RunPrintCtrl As PrintController
        Dim i As Integer

        ' "0" and empty both mean no invoice, so nothing is loaded and no file is written.
        If FACT_ID = "0" Or FACT_ID = "" Then Exit Sub

        ' FactureEnCours must be loaded first, because the suggested file name below and the
        ' printing both read it.
        Call ChargeFact(FACT_ID)

        ' An empty Fichier means interactive use: the user chooses where to save, with the
        ' formatted invoice number as suggested name. Cancelling returns an empty name, which
        ' stops before any printing.
        If Fichier = "" Then
            Fichier = SelectSavePdf(FormatFichier(FactureEnCours.Fact_Num) & ".pdf")
            If Fichier = "" Then Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' A new PrintDocument is made on each call and disposed at the end, so Printer is set only
        ' while this method runs.
        Me.Printer = New PrintDocument
        Me.Printer.DefaultPageSettings.Landscape = False
        Me.Printer.DefaultPageSettings.Margins.Bottom = 10
        Me.Printer.DefaultPageSettings.Margins.Top = 10
        Me.Printer.DefaultPageSettings.Margins.Left = 10
        Me.Printer.DefaultPageSettings.Margins.Right = 10

        ' These layout limits are in millimetres, as the comparison with InchToMm below shows.
        ' They are kept apart from the PrintDocument margins set above.
        Me.Print_TopMargin = 10
        Me.Print_LeftMargin = 10
        Me.Print_RightMargin = 10
        Me.Print_BottomMargin = 15

        Me.Print_PageWidth = 200
        Me.Print_PageHeight = 300

        ' Resets the page counter, the first detail line and the first step. Without this, a
        ' second export from the same instance would start where the last one ended.
        Me.Print_Page = 1
        Me.Print_iDetail = 1
        Me.Print_Etape = 1
        Me.Print_Methode = ePrint_Methode.PDF

        ' The running HT and TTC subtotals carried across pages are zeroed for the same reason.
        Me.Print_MontantTTC_Inter = 0
        Me.Print_MontantHT_Inter = 0

        ' The bottom margin is widened when the printer's printable area ends above it. With a 300
        ' page height and a margin of 15, the content stops at 285. If the printable bottom
        ' converts to 280, the margin becomes 300 - 280 + 2 = 22.
        ' Mono leaves PrintableArea empty: with nothing known of the printable area the margin stays.
        If Me.Printer.DefaultPageSettings.PrintableArea.Bottom > 0 AndAlso InchToMm(Me.Printer.DefaultPageSettings.PrintableArea.Bottom) < (Me.Print_PageHeight - Me.Print_BottomMargin) Then
            Me.Print_BottomMargin = (Me.Print_PageHeight - InchToMm(Me.Printer.DefaultPageSettings.PrintableArea.Bottom)) + 2
        End If

        ' The preview controller captures each page as an image in memory instead of sending it to
        ' a printer. The previous controller is put back right after Print returns.
        RunPrintCtrl = Printer.PrintController
        PPrintCtrl = New PreviewPrintController

        Me.Printer.PrintController = PPrintCtrl
        Me.Printer.Print()
        Me.Printer.PrintController = RunPrintCtrl
        c1doc = New C1PdfDocument

        c1doc.Clear()
        ' The PDF copies paper kind and orientation from the print settings, so each captured page
        ' fills one PDF page of the same format.
        c1doc.PaperKind = Me.Printer.DefaultPageSettings.PaperSize.Kind
        c1doc.Landscape = Me.Printer.DefaultPageSettings.Landscape
        c1doc.FontType = FontTypeEnum.Embedded
        Previews = PPrintCtrl.GetPreviewPageInfo

        ' The cleared document already has a first page, so NewPage is called only from the second
        ' image on. For example, three previews give three PDF pages.
        For i = 0 To Previews.Length - 1
            If (i > 0) Then c1doc.NewPage()
            c1doc.DrawImage(Previews(i).Image, c1doc.PageRectangle)
        Next i

        ' A save failure is only reported to the user, and memory is still freed. Callers detect
        ' the failure by the file not existing afterwards.
        Try
            c1doc.Save(Fichier)
        Catch ex As Exception
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try

        ' ---> Libération mémoire
        c1doc.Dispose()
        c1doc = Nothing
        ' Each preview holds a bitmap, which is released one by one.
        For i = 0 To Previews.Length - 1
            Previews(i).Image.Dispose()
        Next i
        ' <---

        Me.Printer.Dispose()
        Me.Printer = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant de faxer une facture
    '    /// </summary>
    '    /// ---
    Public Sub Faxer(FACT_ID As String)
        Dim cClient As clsClient

        ' The temp file is deleted first so a copy from an earlier run can't be faxed in place of
        ' this invoice. A failed delete is ignored, and Pdf then saves over the same path.
        If System.IO.File.Exists(System.IO.Path.GetTempPath & "\_temp.pdf") Then
            Try
                System.IO.File.Delete(System.IO.Path.GetTempPath & "\_temp.pdf")
            Catch ex As Exception

            End Try
        End If

        Call Pdf(FACT_ID, System.IO.Path.GetTempPath & "\_temp.pdf")
        ' No file means Pdf stopped early on an empty or "0" ID, or that saving failed. In either
        ' case no fax is sent.
        If Not System.IO.File.Exists(System.IO.Path.GetTempPath & "\_temp.pdf") Then Exit Sub

        While System.IO.File.Exists(System.IO.Path.GetTempPath & "\_temp.pdf") = False
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Pdf loaded FactureEnCours, so the client and name used here belong to FACT_ID.
        cClient = New clsClient(Me.FactureEnCours.Client_Id)
        Call ModGeneral.Faxer(System.IO.Path.GetTempPath & "\_temp.pdf", Me.FactureEnCours.Client_Nom, cClient.ClientEnCours.Client_Fax)
        cClient = Nothing
    End Sub

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant de renvoyer le numéro de facture
    '    /// </summary>
    '    /// ---
    Public Function GetFact_Num(FACT_ID As String) As String
        Dim DB As ClsDatabase

        ' Empty and "0" return an empty number without touching the database.
        If FACT_ID = "" Or FACT_ID = "0" Then Return ""

        GetFact_Num = ""
        DB = New ClsDatabase
        ' Val then CLng keep only the leading numeric part, so "12abc" becomes 12. A value too
        ' large for Long raises an overflow.
        DB.SQL = "SELECT FACT_Num FROM FACT WHERE FACT_ID=" & CLng(Val(FACT_ID))
        DB.Reader()
        ' An unknown ID leaves the empty string set just above.
        If DB.Reader_Next Then GetFact_Num = DB.Read("FACT_Num")
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
    End Function

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant de mailler une facture 
    '    /// </summary>
    '    /// ---
    Public Sub Mail(Fact_ID As String)
        Dim FACT_Num As String
        Dim cClient As clsClient

        If Fact_ID = "" Or Fact_ID = "0" Then Exit Sub

        ' The number is read straight from the database before Pdf runs, because it names the file
        ' in the shared folder.
        FACT_Num = GetFact_Num(Fact_ID)

        ' Resending the same invoice reuses its file name, so the old file is removed first. If
        ' removal fails, the user is told and no mail is prepared.
        If System.IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") Then
            Try
                System.IO.File.Delete(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")
            Catch ex As Exception
                MsgBox("Impossible de créer le fichier PDF d'exportation : " & ex.Message)
                Exit Sub
            End Try
        End If

        Call Pdf(Fact_ID, SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")
        If Not System.IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") Then Exit Sub

        While System.IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf") = False
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Client data comes from FactureEnCours, which Pdf has just loaded for Fact_ID.
        cClient = New clsClient(Me.FactureEnCours.Client_Id)

        Try
            Dim oMail As New clsMAPI_Mail.MAPI()

            oMail.AddAttachment(SharedPath & "Pdfs\" & FormatFichier(FACT_Num) & ".pdf")

            ' The address is added only when IsMail accepts it. Otherwise the mail is still sent
            ' through SendMailPopup, with the attachment and no recipient.
            If IsMail(cClient.ClientEnCours.Client_Mail) Then
                oMail.AddRecipientTo(cClient.ClientEnCours.Client_Mail)
            End If

            oMail.SendMailPopup("Facture " & FACT_Num, "Vous trouverez en pièce jointe votre facture.")
        Catch ex As Exception
            MsgBox("Une erreur est survenue, il est impossible d'envoyer l'email ! " & vbCrLf & vbCrLf & "Cette fonctionnalité requiert un logiciel de messagerie tel que Microsoft Outlook ou Thunderbird." & vbCrLf & vbCrLf & "Erreur : " & ex.Message)
        End Try

        cClient = Nothing
    End Sub

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant de charger une facture
    '    /// </summary>
    '    /// ---
    Public Function SelectionnerFacture(Optional Client_ID As String = "0") As Boolean
        Dim FormFact As frmFACT_Selectionner

        ' Returns True only when the dialog closes with OK. The invoice is then loaded from the ID
        ' in the grid's current row.
        SelectionnerFacture = False
        FormFact = New frmFACT_Selectionner

        Cursor.Current = Cursors.WaitCursor
        Call FormFact.Init(Client_ID)
        Cursor.Current = Cursors.Default

        If FormFact.ShowDialog() = DialogResult.OK Then
            Call ChargeFact(FormFact.TabFact(FormFact.TabFact.Row, FormFact.Col_Fact_ID))
            SelectionnerFacture = True
        End If

        FormFact.Dispose()
        FormFact = Nothing
    End Function

    '    /// ---
    '    /// <summary>
    '    /// Fonction permettant de dupliquer une facture
    '    /// </summary>
    '    /// ---
    Public Function Dupliquer(FACT_ID_Origine As String, FACT_Num As String, FACT_Date As Date) As String
        Dim Retour As String
        Dim DB As ClsDatabase
        Dim FACT_Num_Formate As String
        Dim FACT_Date_SQL As String
        Dim i As Integer
        Dim aSQL As Collection
        Dim Compteur As Integer
        Dim ARTICLE_Mouvement() As sART_Stock_Variation
        Dim Index As Integer
        Dim Trouve As Boolean
        Dim ARTICLE As clsArt

        Dupliquer = ""
        DB = New ClsDatabase
        ' The origin ID is reduced to a number, since it is pasted into every SELECT below.
        FACT_ID_Origine = CStr(CLng(Val(FACT_ID_Origine)))

        ' ---> Formatage du numéro de facture
        FACT_Date_SQL = FormatDateSQL(FACT_Date)
        ' FACT_Num is a pattern expanded for the date. If it still holds #NUMAUTO#, the next Fact
        ' counter is taken, saved back and padded to six digits. For example, a last value of 41
        ' gives 000042.
        FACT_Num = FormatCompoLibelle(FACT_Num, CompoDocument.Facture, FACT_Date)
        If InStr(FACT_Num, "#NUMAUTO#") > 0 Then
            i = Souche_GetLast(eSouche.Fact) + 1
            Call Souche_Incremente(i, eSouche.Fact)
            Dim StrNum As String = CStr(i).PadLeft(6, "0"c)
            FACT_Num = Replace(FACT_Num, "#NUMAUTO#", StrNum)
        End If
        ' Quotes are doubled only for the SQL literal. FACT_Num stays unescaped for the payment
        ' label below.
        FACT_Num_Formate = Replace(FACT_Num, "'", "''")
        ' <---

        DB.SQL = "INSERT INTO FACT (FACT_Num, FACT_Date, FACT_Libelle, FACT_Type, FACT_mREGLEMENT_ID, TVA_ID, FACT_Remarque, "
        DB.SQL += "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom) "
        ' The header is copied row-for-row with the new number and date. The #...# delimiters form
        ' an Access-style date literal.
        DB.SQL += "SELECT '" & FACT_Num_Formate & "' AS FACT_Num, #" & FACT_Date_SQL & "# AS FACT_Date, FACT_Libelle, FACT_Type, FACT_mREGLEMENT_ID, TVA_ID, FACT_Remarque, "
        DB.SQL += "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom FROM FACT WHERE FACT_ID=" & FACT_ID_Origine
        ' Retour is the new FACT_ID, used as a literal in every copy below.
        Retour = DB.Insert("FACT_ID", "FACT")
        aSQL = New Collection

        DB.SQL = "INSERT INTO FACT_REF (FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur) "
        DB.SQL += "SELECT " & Retour & " AS FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur "
        DB.SQL += "FROM FACT_REF WHERE FACT_ID=" & FACT_ID_Origine
        Call DB.Execute()

        ' Copied references that depend on the document date are recomputed from FACT_Date, for
        ' example a Doc_Annee value becomes FormatAnnee(FACT_Date). Other reference types keep
        ' their copied value.
        DB.SQL = "SELECT * FROM FACT_REF WHERE FACT_ID=" & Retour
        DB.Reader()
        While DB.Reader_Next
            If DB.Read("FACT_REF_TYPE") = eCompoReference.Doc_Annee Then
                ' Updates are collected and executed only after the reader is closed, so the same
                ' DB object is not used to execute while reading.
                aSQL.Add("UPDATE FACT_REF SET FACT_REF_Valeur='" & FormatAnnee(FACT_Date) & "' WHERE FACT_REF_ID=" & DB.Read("FACT_REF_ID"))
            ElseIf DB.Read("FACT_REF_TYPE") = eCompoReference.Doc_Date Then
                aSQL.Add("UPDATE FACT_REF SET FACT_REF_Valeur='" & FormatDate(FACT_Date) & "' WHERE FACT_REF_ID=" & DB.Read("FACT_REF_ID"))
            ElseIf DB.Read("FACT_REF_TYPE") = eCompoReference.Doc_Mois Then
                aSQL.Add("UPDATE FACT_REF SET FACT_REF_Valeur='" & FormatMois(FACT_Date) & "' WHERE FACT_REF_ID=" & DB.Read("FACT_REF_ID"))
            ElseIf DB.Read("FACT_REF_TYPE") = eCompoReference.Doc_Trimestre Then
                aSQL.Add("UPDATE FACT_REF SET FACT_REF_Valeur='" & FormatTrimestre(FACT_Date) & "' WHERE FACT_REF_ID=" & DB.Read("FACT_REF_ID"))
            ElseIf DB.Read("FACT_REF_TYPE") = eCompoReference.Doc_Semestre Then
                aSQL.Add("UPDATE FACT_REF SET FACT_REF_Valeur='" & FormatSemestreLong(FACT_Date) & "' WHERE FACT_REF_ID=" & DB.Read("FACT_REF_ID"))
            End If
        End While
        DB.Reader_Close()

        For Compteur = 1 To aSQL.Count
            DB.SQL = aSQL(Compteur)
            Call DB.Execute()
        Next Compteur

        ' Lines, footer and VAT rows are copied with their stored amounts. Only FACT_ID changes,
        ' so no totals are recalculated.
        DB.SQL = "INSERT INTO FACT_DETAIL (FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
        DB.SQL += "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
        DB.SQL += "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
        DB.SQL += "Police_Bold, Police_Italic, Police_Color, IsSousTotal) SELECT " & Retour & " AS FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
        DB.SQL += "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
        DB.SQL += "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
        DB.SQL += "Police_Bold, Police_Italic, Police_Color, IsSousTotal FROM FACT_DETAIL WHERE "
        DB.SQL += "FACT_ID=" & FACT_ID_Origine
        Call DB.Execute()

        DB.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
        DB.SQL += "FACT_PIED_Montant) SELECT " & Retour & " AS FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
        DB.SQL += "FACT_PIED_Montant FROM FACT_PIED WHERE FACT_ID=" & FACT_ID_Origine
        Call DB.Execute()

        DB.SQL = "INSERT INTO FACT_TVA (FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant) "
        DB.SQL += "SELECT " & Retour & " AS FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant "
        DB.SQL += "FROM FACT_TVA WHERE FACT_ID=" & FACT_ID_Origine
        Call DB.Execute()

        Call AjouterHistorique_Fact(CInt(Retour), "Création d'une facture depuis un abonnement", DB)

        Dim ENCAISSEMENT As clsRegl
        Dim ENCAISSEMENT_Libelle As String
        ' The net total comes from the footer row typed TOTALTTCNET. Without such a row the reader
        ' finds nothing and no payment entry is created.
        DB.SQL = "SELECT CLIENT_ID, CLIENT_Num, CLIENT_Nom, FACT_mREGLEMENT_ID, FACT_PIED.FACT_PIED_Montant FROM FACT, FACT_PIED WHERE FACT.FACT_ID=FACT_PIED.FACT_ID AND FACT_PIED.FACT_PIED_Type='TOTALTTCNET' AND FACT.FACT_ID=" & Retour
        DB.Reader()
        If DB.Reader_Next Then
            ENCAISSEMENT_Libelle = "Facture " & FACT_Num & " - " & DB.Read("Client_Nom")
            ' The label reads "Facture <number> - <client name>", with " (<client number>)" added
            ' only when that number is not empty.
            If DB.Read("Client_Num") <> "" Then ENCAISSEMENT_Libelle = ENCAISSEMENT_Libelle & " (" & DB.Read("Client_Num") & ")"
            ENCAISSEMENT = New clsRegl

            ' ---> Création de l'encaissement
            ENCAISSEMENT.InitReglement(Retour, clsRegl.eReglDet_Document_Type.CLT_Facture, FACT_Date, ENCAISSEMENT_Libelle, CStr(DB.Read("FACT_mREGLEMENT_ID")), CDec(DB.Read("FACT_PIED_Montant")), CStr(DB.Read("CLIENT_ID")), clsRegl.eReglDet_Tiers_Type.Client)
            ENCAISSEMENT = Nothing
            ' <---
        End If
        DB.Reader_Close()

        ' An empty array (Length 0) makes the first article go through the append branch.
        ReDim ARTICLE_Mouvement(-1)
        Index = 0
        Trouve = False

        ' ART_ID>0 keeps only lines tied to an article. Quantities are summed per article: two
        ' lines of article 7 with 2 and 3 give one entry with Qte_Final 5 and Qte_Initiale 0.
        DB.SQL = "SELECT ART_ID, QTE FROM FACT_DETAIL WHERE ART_ID>0 AND FACT_ID=" & Retour
        DB.Reader()
        While DB.Reader_Next
            Trouve = False
            ' The scan does not stop at a match. Each ART_ID is appended only once, though, so at
            ' most one entry is increased.
            For Index = 0 To ARTICLE_Mouvement.Length - 1
                If DB.Read("ART_ID") = ARTICLE_Mouvement(Index).ART_ID Then
                    ARTICLE_Mouvement(Index).Qte_Final += DB.Read("QTE")
                    Trouve = True
                End If
            Next Index

            If Trouve = False Then
                ' Grows the array by one, keeping existing entries, for an article not yet seen.
                ReDim Preserve ARTICLE_Mouvement(ARTICLE_Mouvement.Length)
                ARTICLE_Mouvement(ARTICLE_Mouvement.Length - 1).ART_ID = DB.Read("ART_ID")
                ARTICLE_Mouvement(ARTICLE_Mouvement.Length - 1).Qte_Final = DB.Read("QTE")
                ARTICLE_Mouvement(ARTICLE_Mouvement.Length - 1).Qte_Initiale = 0
            End If
        End While
        DB.Reader_Close()

        ' The database object is released before the stock adjustment, which works only from the
        ' collected array.
        DB.Dispose()
        DB = Nothing

        ARTICLE = New clsArt
        ' The whole batch of movements goes to STOCK_Ajuster in one call, with True as its second
        ' argument.
        Call ARTICLE.STOCK_Ajuster(ARTICLE_Mouvement, True)
        ARTICLE = Nothing

        Return Retour
    End Function

End Class
