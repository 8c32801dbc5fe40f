' Produces, sends and deletes quotes held in the DEVIS tables. Pdf loads a quote into DevisEnCours
' through ChargeDevis, resets the shared Print_* state, runs the class's print routine through a
' preview controller and copies each page image into a C1 PDF document. Faxer and Mail call Pdf
' with a fixed file name and then read the client from DevisEnCours, so they rely on Pdf having
' loaded that quote. GetDevis_Num and IsAccepter read single columns. Supprimer removes the newest
' quote, its child rows and its payments, and can roll back the numbering series.
Imports PrileTor.ModImprimer
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class clsDevis


   ''' <summary>
   ''' With default numbering Attente is 0, Accepte is 1 and Refuse is 2; IsAccepter treats a stored
   ''' Accord of 1 as accepted.
   ''' </summary>
   Public Enum eAccord
      Attente
      Accepte
      Refuse
   End Enum

#Region "Type"

   ''' <summary>
   ''' In-memory form of one quote. The four collections hold the lines, footer entries, references
   ''' and tax rows that Supprimer deletes from DEVIS_DETAIL, DEVIS_PIED, DEVIS_REF and DEVIS_TVA.
   ''' </summary>
   Public Structure sDevis
      Dim Devis_ID As String
      Dim Devis_Num As String
      Dim Devis_Date As Date
      Dim Devis_Type As Integer
      Dim DEVIS_Libelle As String
      Dim mREGLEMENT_ID As String
      Dim TVA_ID As String
      Dim Devis_Remarque As String
      Dim Client_Id As String
      Dim Client_Nom As String
      Dim Client_Adresse As String
      Dim Client_Num As String
      Dim Commentaire_Client As String
      Dim Commentaire_Perso As String
      Dim Info_Legale As String
      Dim Accord As String
      Dim Accord_Date As Date
      Dim Devis_Detail As Collection
      Dim Devis_Pied As Collection
      Dim Devis_Ref As Collection
      Dim Devis_TVA As Collection
      Dim PROJET_TYPE_ID As Integer
      Dim PROJET_TYPE_Nom As String

      ' Valeurs de Devis_Type (DEVIS_Type) : un devis ou une commande.
      Public Enum eDevis_Type
         Devis = 0
         Commande = 1
      End Enum
   End Structure

   ''' <summary>
   ''' One quote line. Police_* carry a per-line font, with Bold and Italic stored as integers
   ''' rather than booleans.
   ''' </summary>
   Public Structure sDevis_Detail
      Dim Devis_Detail_ID As String
      Dim NumLigne As Integer
      Dim Type As Integer '0=Texte;1=Article
      Dim IsSousTotal As Integer
      Dim ART_ID As String
      Dim ART_Reference As String
      Dim ART_Libelle As String
      Dim Qte As Decimal
      Dim Unite_Libelle As String
      Dim PuHT As Decimal
      Dim PuTTC As Decimal
      Dim RemiseHT As Decimal
      Dim RemiseTTC As Decimal
      Dim TxTVA As Decimal
      Dim MontantTVA As Decimal
      Dim MontantHT As Decimal
      Dim MontantTTC As Decimal
      Dim ColPerso As String
      Dim txRemise As Decimal
      Dim Police_Nom As String
      Dim Police_Taille As Integer
      Dim Police_Bold As Integer
      Dim Police_Italic As Integer
      Dim Police_Couleur As Drawing.Color
   End Structure

   Public Structure sDevis_Pied
      Dim Devis_Pied_Id As String
      Dim Devis_Pied_Type As String
      Dim Devis_Pied_Libelle As String
      Dim Devis_Pied_Pourcentage As Decimal
      Dim Devis_Pied_Montant As Decimal
   End Structure

   Public Structure sDevis_Reference
      Dim Devis_Ref_Id As String
      Dim Devis_Ref_Ordre As Integer
      Dim Devis_Ref_Type As Integer
      Dim Devis_Ref_Libelle As String
      Dim Devis_Ref_Valeur As String
   End Structure

   Public Structure sDevis_TVA
      Dim Devis_TVA_ID As String
      Dim Devis_TVA_Base As Decimal
      Dim Devis_TVA_TxTva As Decimal
      Dim DEVIS_TVA_Montant As Decimal
   End Structure

   ''' <summary>
   ''' Texte is 0 and Article is 1, matching the values noted on sDevis_Detail.Type; Image is 2.
   ''' </summary>
   Private Enum eDevis_TypeLigne
      Texte
      Article
      Image
   End Enum

#End Region

#Region "Membres - Print"

   Private Structure sPrint_Colonne

      Dim Libelle As String
      Dim Type As eTabCorp_TypeColonne
      Dim Taille_Pourcent As Decimal
      Dim Largeur_Print As Single
      Dim X1_Print As Single
      Dim X2_Print As Single
      Dim Alignement As eAlignement

   End Structure

   Private Structure sPrint_TOT

      Dim Type As String
      Dim Libelle As String
      Dim Montant As String
      Dim HauteurLibelle As Single
      Dim HauteurMontant As Single
      Dim Hauteur As Single
   End Structure

   Private Structure sPrint_TVA

      Dim BaseHT As String
      Dim Taux As String
      Dim Montant As String
      Dim Hauteur As Single
   End Structure


#End Region

   ''' <summary>
   ''' Blanks a zero amount on text and image lines so they print no numbers. For example, 0 on a
   ''' Texte line gives "", while 0 on an Article line gives FormatNombre(0) followed by EndCell,
   ''' such as a unit suffix.
   ''' </summary>
   Private Function AfficherCelluleNumerique(ByVal Valeur As Decimal, ByVal Type As eDevis_TypeLigne, Optional ByVal EndCell As String = "") As String

      If Valeur = 0 And (Type = eDevis_TypeLigne.Texte Or Type = eDevis_TypeLigne.Image) Then
         AfficherCelluleNumerique = ""
      Else
         AfficherCelluleNumerique = FormatNombre(Valeur) & EndCell
      End If

   End Function

   ''' <summary>
   ''' Reloads the quote already in DevisEnCours and asks for a destination, because no file name is
   ''' passed.
   ''' </summary>
   Public Sub Pdf()

      Pdf(Me.DevisEnCours.Devis_ID)

   End Sub

   ''' <summary>
   ''' An id of "" or "0" returns without loading anything or writing a file. Faxer and Mail detect
   ''' this because the expected file is then missing.
   ''' </summary>
   Public Sub Pdf(ByVal DEVIS_ID As String, Optional ByVal Fichier As String = "")

      '-- Contrôle --
      If DEVIS_ID = "0" Or DEVIS_ID = "" Then Exit Sub

      '--
      Me.ChargeDevis(DEVIS_ID)

      '--
      If Fichier = "" Then
         ' The dialog proposes the quote number, passed through FormatFichier, as the default
         ' name. An empty answer means the user cancelled, so nothing is rendered.
         Fichier = SelectSavePdf(FormatFichier(Me.DevisEnCours.Devis_Num) & ".pdf")
         If Fichier = "" Then Exit Sub
      End If

      '--
      Cursor.Current = Cursors.WaitCursor
      ' Declared before the Try so the Finally block can dispose it even when rendering fails part
      ' way.
      Dim PdfDoc As C1PdfDocument = Nothing

      Try
      '-- Paramétre le document en mode Portrait --
      Me.Printer = New PrintDocument
      ' A new PrintDocument on every call keeps page settings from an earlier run from leaking
      ' into this one. These margins use the PrintDocument's own unit of hundredths of an inch.
      Me.Printer.DefaultPageSettings.Landscape = False

      '-- fixe les marges --
      Me.Printer.DefaultPageSettings.Margins.Bottom = 10
      Me.Printer.DefaultPageSettings.Margins.Top = 10
      Me.Printer.DefaultPageSettings.Margins.Left = 10
      Me.Printer.DefaultPageSettings.Margins.Right = 10

      '--
      Me.Print_TopMargin = 10
      ' The Print_* values are in the unit that InchToMm returns, as the comparison below
      ' requires. The print routine reads them, so they must be reset before every run.
      Me.Print_LeftMargin = 10
      Me.Print_RightMargin = 10
      Me.Print_BottomMargin = 15
      Me.Print_PageWidth = 200
      Me.Print_PageHeight = 300
      Me.Print_Page = 1
      ' Collection indices start at 1, so detail 1 is the first line. The step counter and both
      ' running totals restart so a second export does not continue from the last one.
      Me.Print_iDetail = 1
      Me.Print_Etape = 1
      Me.Print_Methode = ePrint_Methode.PDF
      Me.Print_MontantTTC_Inter = 0
      Me.Print_MontantHT_Inter = 0

      '--
      ' Mono leaves PrintableArea empty: with nothing known of the printable area the margin stays.
      If Me.Printer.DefaultPageSettings.PrintableArea.Bottom > 0 AndAlso InchToMm(Me.Printer.DefaultPageSettings.PrintableArea.Bottom) < Me.Print_PageHeight - Me.Print_BottomMargin Then
         ' Worked case: page height 300 and a printable bottom converting to 280 gives 280 < 300 -
         ' 15, so the bottom margin becomes 300 - 280 + 2 = 22. Content then stops 2 units above
         ' the printable edge.
         Me.Print_BottomMargin = Me.Print_PageHeight - InchToMm(Me.Printer.DefaultPageSettings.PrintableArea.Bottom) + 2
      End If

      '--
      Dim PrintController As PrintController = Me.Printer.PrintController
      ' The preview controller renders each page to an in-memory image instead of a printer. The
      ' original controller is saved so it can be put back after Print.
      Dim PreviewController As New PreviewPrintController

      Me.Printer.PrintController = PreviewController

      ' Utilise l'impression pour générer les pages
      Me.Printer.Print()

      '--
      Me.Printer.PrintController = PrintController

      '--
      PdfDoc = New C1PdfDocument

      Dim i As Integer
      ' One entry per page the print run produced, each holding that page's rendered image.
      Dim pageinfo() As PreviewPageInfo = PreviewController.GetPreviewPageInfo()

      Call PdfDoc.Clear()

      '-- Set up page size and orientation before adding each page to PDF
      PdfDoc.PaperKind = Me.Printer.DefaultPageSettings.PaperSize.Kind
      PdfDoc.Landscape = Me.Printer.DefaultPageSettings.Landscape
      PdfDoc.FontType = C1.C1Pdf.FontTypeEnum.Embedded

      ' After Clear the document already holds one empty page, so a new page is added only from
      ' the second image onward.
      For i = 0 To pageinfo.Length - 1
         ' Start new page - except for the 1st one (when C1PdfDocument is empty)
         If i > 0 Then
            PdfDoc.NewPage()
         End If
         PdfDoc.DrawImage(pageinfo(i).Image, PdfDoc.PageRectangle)
      Next

      ' A save failure is reported but not rethrown. The method carries on releasing resources,
      ' and callers see the failure only as a missing file.
      Try
         PdfDoc.Save(Fichier)

      Catch ex As Exception
         MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")

      End Try

      For i = 0 To pageinfo.Length - 1
         pageinfo(i).Image.Dispose()
      Next

      Finally
      '-- libère --
      If PdfDoc IsNot Nothing Then Call PdfDoc.Dispose()
      ' Me.Printer exists only for the duration of a Pdf call and is Nothing afterwards.
      PdfDoc = Nothing

      If Me.Printer IsNot Nothing Then Me.Printer.Dispose()
      Me.Printer = Nothing

      '--
      Cursor.Current = Cursors.Default
      End Try

   End Sub

   ''' <summary>
   ''' Sends the quote as a fax through a fixed temporary PDF name. Two runs at the same time would
   ''' share that one file.
   ''' </summary>
   Public Sub Faxer(ByVal DEVIS_ID As String)

      ' An old temp file is removed first so the wait loop below only ends on the newly written
      ' file; a failed delete stops here.
      If IO.File.Exists(IO.Path.GetTempPath() & "\_temp.pdf") Then

         Try
            IO.File.Delete(IO.Path.GetTempPath() & "\_temp.pdf")
         Catch ex As Exception
            MsgBox("Impossible de créer le fichier PDF d'exportation : " & ex.Message)
            Exit Sub
         End Try

      End If

      Call Me.Pdf(DEVIS_ID, IO.Path.GetTempPath() & "\_temp.pdf")
      ' A missing file here means Pdf returned early, for example on an id of "0", or could not
      ' save.
      If Not IO.File.Exists(IO.Path.GetTempPath() & "\_temp.pdf") Then Exit Sub

      '-- Attend jusqu'a ce que le fichier PDF soit créé --
      Do Until IO.File.Exists(IO.Path.GetTempPath() & "\_temp.pdf")
         Application.DoEvents()
      Loop

      '--
      Dim CL As New ClsClient(Me.DevisEnCours.Client_Id)

      ' DevisEnCours was loaded by the Pdf call above, so the client name and id belong to this
      ' quote; the fax number comes from the client record.
      Call ModGeneral.Faxer(IO.Path.GetTempPath() & "\_temp.pdf", Me.DevisEnCours.Client_Nom, CL.ClientEnCours.Client_Fax)

      CL = Nothing

   End Sub

   ''' <summary>
   ''' Returns "" for an id of "" or "0" and for an id with no row. Val keeps only the leading
   ''' number, so "12abc" looks up quote 12.
   ''' </summary>
   Public Function GetDevis_Num(ByVal DEVIS_ID As String) As String

      If DEVIS_ID = "" Or DEVIS_ID = "0" Then
         GetDevis_Num = ""
         Exit Function
      End If

      Dim DC As New ClsDatabase

      GetDevis_Num = ""

      DC.SQL = "SELECT DEVIS_Num FROM DEVIS WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      DC.Reader()

      If DC.Reader_Next() Then
         GetDevis_Num = DC.Read("DEVIS_Num")
      End If

      DC.Reader_Close()
      DC.Dispose()

      DC = Nothing

   End Function

   ''' <summary>
   ''' The PDF goes to the Pdfs folder under SharedPath and is named after the quote number, passed
   ''' through FormatFichier. Any earlier export of the same quote is replaced.
   ''' </summary>
   Public Sub Mail(ByVal Devis_ID As String)

      If Devis_ID = "" Or Devis_ID = "0" Then Exit Sub

      '--
      Dim Devis_Num As String = GetDevis_Num(Devis_ID)

      ' As in Faxer, a failed delete stops here, so an older PDF with the same name is never
      ' attached.
      If IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf") Then
         Try
            IO.File.Delete(SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf")
         Catch ex As Exception
            MsgBox("Impossible de créer le fichier PDF d'exportation : " & ex.Message)
            Exit Sub
         End Try
      End If

      Call Me.Pdf(Devis_ID, SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf")
      If Not IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf") Then Exit Sub

      '-- Attend jusqu'a ce que le fichier PDF soit créé --
      Do Until IO.File.Exists(SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf")
         Application.DoEvents()
      Loop

      '--
      Dim Cl As New ClsClient(Me.DevisEnCours.Client_Id)

      Try

         Dim oMail As New clsMAPI_Mail.MAPI

         Call oMail.AddAttachment(SharedPath & "Pdfs\" & FormatFichier(Devis_Num) & ".pdf")
         ' The recipient is added only when IsMail accepts the client's address; otherwise the
         ' mail is built with no To recipient.
         If IsMail(Cl.ClientEnCours.Client_Mail) Then Call oMail.AddRecipientTo(Cl.ClientEnCours.Client_Mail)
         Call oMail.SendMailPopup("Devis " & Devis_Num, "Vous trouverez en pièce jointe votre devis.")

      Catch ex As Exception

         ' Any failure while creating the MAPI object, attaching the file or sending ends here
         ' with this message.
         MsgBox("Une erreur est survenue, il est impossible d'envoyer l'email ! " & vbNewLine & _
                vbNewLine & _
                "Cette fonctionnalité requiert un logiciel de messagerie tel que Microsoft Outlook ou Thunderbird." & vbNewLine & _
                vbNewLine & _
                "Erreur : " & ex.Message)

      End Try

      Cl = Nothing

   End Sub

   ''' <summary>
   ''' True only when the row exists and its Accord equals 1. A missing row gives False.
   ''' </summary>
   Public Function IsAccepter(ByVal DEVIS_ID As String) As Boolean

      '-- Contrôle --
      If DEVIS_ID = "" Or DEVIS_ID = "0" Then Return False

      '--
      Dim DC As New ClsDatabase
      Dim _Bool As Boolean

      DC.SQL = "SELECT Accord from dEVIS WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      DC.Reader()

      If DC.Reader_Next() Then

         If DC.Read("ACCORD") = 1 Then
            _Bool = True
         End If

      End If

      DC.Reader_Close()
      DC.Dispose()

      DC = Nothing

      '--
      Return _Bool

   End Function

   ''' <summary>
   ''' Order matters. It checks payments, then that this is the newest quote, then asks for
   ''' confirmation, then deletes the child rows before the DEVIS row, clears payments and finally
   ''' adjusts the numbering series. It returns True only when it reaches the end.
   ''' </summary>
   Public Function Supprimer(ByVal DEVIS_ID As String) As Boolean

      '-- Contrôle --
      If DEVIS_ID = "" Or DEVIS_ID = "0" Then Return False

      '--
      Dim Regl As New clsRegl
      Dim bRegleActive As Boolean = False

      ' Any payment already recorded against this quote blocks deletion.
      If Regl.IsEditable(DEVIS_ID, clsRegl.eReglDet_Document_Type.CLT_Devis) = False Then

         MsgBox("Vous ne pouvez pas supprimer ce devis car il correspond à des règlements déja effectués !")
         Regl = Nothing
         Return False

      End If

      '--
      Dim DC As New ClsDatabase

      '-- Est-ce le dernier de la table ? --
      DC.SQL = "SELECT MAX(DEVIS_ID) FROM DEVIS"
      DC.Reader()

      If DC.Reader_Next() Then

         ' Only the highest DEVIS_ID may be removed: with a maximum of 57, deleting 56 is refused.
         ' An empty table takes the Else branch and returns False.
         If Val(DEVIS_ID) <> DC.Read(0) Then
            MsgBox("Vous ne pouvez supprimer que le dernier devis émis !")
            DC.Dispose()
            DC = Nothing
            Regl = Nothing
            Return False
         End If

      Else
         DC.Reader_Close()
         DC.Dispose()
         DC = Nothing
         Regl = Nothing
         Return False

      End If

      DC.Reader_Close()

      ' The number is read before the deletes because GetDevis_Num needs the DEVIS row, and the
      ' series rollback below uses it.
      Dim Devis_Num As String = GetDevis_Num(DEVIS_ID)

      '-- Supprime --
      If MsgBox("Etes-vous sûr de vouloir supprimer ce devis ?", MsgBoxStyle.YesNo, "Supprimer un devis") = MsgBoxResult.No Then
         DC.Dispose()
         DC = Nothing
         Regl = Nothing
         Return False
      End If

      ' Child tables are cleared before the parent DEVIS row, which is deleted last.
      DC.SQL = "DELETE * FROM DEVIS_REF WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      Call DC.Execute()

      DC.SQL = "DELETE * FROM DEVIS_DETAIL WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      Call DC.Execute()

      DC.SQL = "DELETE * FROM DEVIS_PIED WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      Call DC.Execute()

      DC.SQL = "DELETE * FROM DEVIS_TVA WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      Call DC.Execute()

      DC.SQL = "DELETE * FROM DEVIS WHERE DEVIS_ID=" & CLng(Val(DEVIS_ID))
      Call DC.Execute()

      '-- Efface les réglements --
      Call Regl.EffacerReglement(DEVIS_ID, clsRegl.eReglDet_Document_Type.CLT_Devis)

      '--
      Dim Souche As Integer
      ' This runs only after every delete has gone through, and it uses the Devis series in
      ' eSouche. The counter goes back only if the quote carried its last automatic number.
      Souche = Souche_GetLast(eSouche.Devis)
      ' Worked case: a last series value of 42 pads to "000042". A quote numbered with "000042" in
      ' it sets the series back to 41, while any other number leaves the series unchanged.
      If InStr(Devis_Num, CStr(Souche).PadLeft(6, "0"c)) > 0 Then Call Souche_Incremente(Souche - 1, eSouche.Devis)

      '--
      DC.Dispose()
      DC = Nothing

      Regl = Nothing

      '--
      Return True

   End Function

End Class
