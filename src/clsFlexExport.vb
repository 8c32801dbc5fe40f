' Exports a C1FlexGridClassic grid to a print preview, a PDF file or an Excel workbook. Each
' export can add a title, a subtitle and a totals row. Assigning Tableau fills Flexcol with one
' header and total slot per grid column, and each export then calls InitColonne to build Colonne,
' the list of visible columns placed across the printable width. Printing and PDF both go through
' Printer_PrintPage, which keeps its progress in Flex_Row, Print_Y and Print_Page so each new page
' resumes at the first row not yet drawn. ImprimerLigne and Print_Test_Row measure wrapped text to
' decide whether it still fits above Print_Page_Hauteur.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid.Classic
Imports PrileTor.ModNombre
Imports PrileTor.ModDate
Imports PrileTor.ModGeneral
Imports PrileTor.ModDatabase
Imports Microsoft.Office.Interop
Imports C1.C1Excel
Imports C1.C1Pdf

Public Class clsFlexExport

    ''' <summary>
    ''' Settings for one column. Flex_Largeur and Flex_Col describe the source grid column (its
    ''' width in grid units and its index). Largeur, X1 and X2 are page positions in millimetres
    ''' computed by InitColonne. Total_Is records that Col_Total was set, so the totals row prints
    ''' that column.
    ''' </summary>
    Private Structure sFormat
        Dim Total_Is As Boolean
        Dim Total As Decimal
        Dim Entete As String
        Dim Alignement As eAlignement

        Dim Flex_Largeur As Integer
        Dim Flex_Col As Integer

        Dim Largeur As Integer
        Dim X1 As Integer
        Dim X2 As Integer
    End Structure
    Private Const xlCenter = -4108
    Private Const xlThin = 2
    Private Const xlLeft = -4131
    Private Const xlRight = -4152

    ''' <summary>
    ''' Assign through Tableau rather than directly, so that InitFlex resizes Flexcol to match the
    ''' new grid's column count.
    ''' </summary>
    Private Tab As New C1FlexGridClassic
    ''' <summary>
    ''' Declared WithEvents so that Printer_PrintPage handles PrintPage both for the preview in
    ''' Imprimer and for the image capture in Pdf.
    ''' </summary>
    Private WithEvents Printer As Printing.PrintDocument
    Private WithEvents Apercu As frmPrint_Apercu
    ''' <summary>
    ''' Indexed by grid column number, hidden columns included. Holds the header overrides and
    ''' totals set by callers until the next grid assignment.
    ''' </summary>
    Private Flexcol() As sFormat
    Private FlexCols As Integer

    Public Titre As String
    Public SousTitre As String
    ''' <summary>
    ''' Holds visible columns only, at indexes 0 to NbColonne. A NbColonne of -1 means there are no
    ''' printable columns, and every loop over Colonne then runs zero times.
    ''' </summary>
    Private Colonne() As sFormat
    Private NbColonne As Integer = -1
    Private Flex_Largeur As Integer = 0
    ''' <summary>
    ''' Index of the next grid row to print. Row 0 holds the headers, so data starts at 1, and a
    ''' value of 1 also tells PrintPage to draw the title block.
    ''' </summary>
    Private Flex_Row As Integer = 1
    Private Print_Y As Single = 0
    Private Print_Page As Integer = 0

    ''' <summary>
    ''' Page bounds in millimetres. PrintPage sets the page unit to millimetres, so these values and
    ''' the column X positions apply directly.
    ''' </summary>
    Private Print_Page_X1 As Single = 10
    Private Print_Page_X2 As Single = 200
    Private Print_Page_Y1 As Single = 10
    Private Print_Page_Y2 As Single = 300
    Private Print_Page_Hauteur As Single = 290
    Private Print_Page_Largeur As Single = 190
    Private Print_TopPied As Single

    ''' <summary>
    ''' The setter rebuilds Flexcol and clears every header override and total, so Col_Entete and
    ''' Col_Total must be set after the grid is assigned.
    ''' </summary>
    Public Property Tableau() As C1FlexGridClassic
        Get
            Return Tab
        End Get
        Set(value As C1FlexGridClassic)
            Tab = value
            Call InitFlex()
        End Set
    End Property

    ''' <summary>
    ''' Header text comes from row 0 through CStr, and every total starts at 0 with its flag
    ''' cleared.
    ''' </summary>
    Private Sub InitFlex()
        Dim Flex_R As Integer

        Flexcol = Nothing
        ReDim Flexcol(Tab.Cols - 1)
        FlexCols = Tab.Cols
        For Flex_R = 0 To FlexCols - 1
            Flexcol(Flex_R).Entete = CStr(Tab(0, Flex_R))
            Flexcol(Flex_R).Total_Is = False
            Flexcol(Flex_R).Total = 0
        Next
    End Sub

    ''' <summary>
    ''' Default property, so an instance can be indexed directly, for example export(3) = "Qty". Col
    ''' is a grid column index and counts hidden columns. An empty header falls back to the row 0
    ''' text when InitColonne runs.
    ''' </summary>
    Default Public Property Col_Entete(ByVal Col As Integer) As String
        Get
            Return Flexcol(Col).Entete
        End Get
        Set
            Flexcol(Col).Entete = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting a value also flags the column for the totals row, even when the value is 0. Only
    ''' reassigning Tableau clears the flag. Reading a total that was never set returns 0.
    ''' </summary>
    Public Property Col_Total(ByVal Col As Integer) As Decimal
        Get
            Return Flexcol(Col).Total
        End Get
        Set(ByVal Total As Decimal)
            Flexcol(Col).Total_Is = True
            Flexcol(Col).Total = Total
        End Set
    End Property

    ''' <summary>
    ''' Needs a grid with at least one data row below the header row. It sets up A4 portrait with
    ''' margins of 10, lays out the columns, resets the paging state, then shows the preview dialog,
    ''' whose rendering raises PrintPage once per page. With On Error Resume Next, a failing step is
    ''' skipped and the method goes on.
    ''' </summary>
    Public Sub Imprimer()
        Dim I As Integer

        On Error Resume Next
        If IsNothing(Tab) Then Exit Sub
        If Tab.Rows < 2 Then Exit Sub

        Printer = New Printing.PrintDocument
        Apercu = New frmPrint_Apercu

        Print_Page_Hauteur = 290
        Print_Page_Largeur = 190
        Print_TopPied = Print_Page_Hauteur - 10

        ' Takes the first A4 size the printer offers. If the printer offers none, its default
        ' paper size is kept.
        For I = 0 To Printer.PrinterSettings.PaperSizes.Count - 1
            If Printer.PrinterSettings.PaperSizes(I).Kind = Printing.PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes(I)
                Exit For
            End If
        Next
        Printer.DefaultPageSettings.Landscape = False
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10

        ' Column widths are scaled to 190 mm. See the worked example in InitColonne.
        Call InitColonne(CInt(Print_Page_Largeur))

        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = FormWindowState.Maximized
        ' Paging state is reset before the preview, so the first page prints the title and the
        ' header row.
        Flex_Row = 1
        Print_Y = 10
        Print_Page = 1
        Apercu.Apercu.Document = Printer
        Apercu.ShowDialog()
        Printer.Dispose()
        Apercu.Dispose()

    End Sub

    ''' <summary>
    ''' Renders the pages through a PreviewPrintController, which captures each page as an image.
    ''' Each image then fills one page of a C1PdfDocument, so the PDF holds page images rather than
    ''' text.
    ''' </summary>
    Public Sub Pdf()
        Dim NomFichier As String
        Dim PdfPrinter As PreviewPrintController
        Dim PdfPrinterDefault As PrintController
        Dim C1Pdf As C1PdfDocument
        Dim I As Integer
        Dim Pageinfo() As PreviewPageInfo

        If IsNothing(Tab) Then Exit Sub
        If Tab.Rows < 2 Then Exit Sub

        ' An empty name is treated as a cancelled save dialog.
        NomFichier = SelectSavePdf(FormatFichier(Titre & ".pdf"))
        If NomFichier = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        Printer = New PrintDocument

        Print_Page_Hauteur = 290
        Print_Page_Largeur = 190

        Print_TopPied = Print_Page_Hauteur - 10

        Printer.DefaultPageSettings.Landscape = False
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10

        Call InitColonne(CInt(Print_Page_Largeur))

        Flex_Row = 1
        Print_Y = 10
        Print_Page = 1

        ' The preview controller keeps each page as an image instead of sending it to a printer.
        ' The original controller is put back once Print returns.
        PdfPrinter = New PreviewPrintController

        PdfPrinterDefault = Printer.PrintController
        Printer.PrintController = PdfPrinter
        Printer.Print()
        Printer.PrintController = PdfPrinterDefault

        C1Pdf = New C1PdfDocument

        C1Pdf.Clear()
        ' The paper kind comes from the document's default settings. Unlike Imprimer, no A4 size
        ' is searched for here.
        C1Pdf.PaperKind = Printer.DefaultPageSettings.PaperSize.Kind
        C1Pdf.Landscape = Printer.DefaultPageSettings.Landscape
        C1Pdf.FontType = FontTypeEnum.Embedded

        Pageinfo = PdfPrinter.GetPreviewPageInfo

        ' A new document already has one page, so NewPage is called only from the second image on.
        For I = 0 To Pageinfo.Length - 1
            If I > 0 Then
                C1Pdf.NewPage()
            End If
            C1Pdf.DrawImage(Pageinfo(I).Image, C1Pdf.PageRectangle)

        Next

        ' A save failure only shows a message. The code below still runs, so the images and the
        ' document are released either way.
        Try
            C1Pdf.Save(NomFichier)
        Catch ex As Exception
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try


        C1Pdf.Dispose()
        C1Pdf = Nothing

        ' The page images are disposed only after the save, because the PDF was drawn from them.
        For I = 0 To Pageinfo.Length - 1
            Pageinfo(I).Image.Dispose()
        Next

        Printer.Dispose()
        Printer = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keeps the columns that are not hidden and are wider than 1, then spreads them across
    ''' Page_Largeur in proportion to their grid widths. Example with grid widths 100, 0 and 300 and
    ''' a page width of 190: the 0 column is skipped and Flex_Largeur is 400. The first kept column
    ''' gets 100*190\400 = 47 (47.5 truncated), from 10 to 57. The second gets 300*190\400 = 142,
    ''' from 57 to 199. Integer division can leave up to 1 mm short per column.
    ''' </summary>
    Private Sub InitColonne(ByVal Page_Largeur As Integer)
        Dim Colonne_ As Integer

        Flex_Largeur = 0
        Colonne = Nothing
        NbColonne = -1
        For Colonne_ = 0 To FlexCols - 1
            If Tab.ColWidth(Colonne_) > 1 Then
                If Tab.ColHidden(Colonne_) = False Then
                    NbColonne += 1
                    Flex_Largeur += Tab.ColWidth(Colonne_)
                    ReDim Preserve Colonne(NbColonne)

                    ' Each grid alignment maps to one of three: left, centre or right, and general
                    ' maps to left. The chosen value later sets the text alignment in print and
                    ' the cell style in Excel.
                    Select Case Tab.ColAlignment(Colonne_)
                        Case AlignmentSettings.flexAlignCenterBottom
                            Colonne(NbColonne).Alignement = eAlignement.Center
                        Case AlignmentSettings.flexAlignCenterCenter
                            Colonne(NbColonne).Alignement = eAlignement.Center
                        Case AlignmentSettings.flexAlignCenterTop
                            Colonne(NbColonne).Alignement = eAlignement.Center
                        Case AlignmentSettings.flexAlignLeftBottom
                            Colonne(NbColonne).Alignement = eAlignement.Gauche
                        Case AlignmentSettings.flexAlignLeftCenter
                            Colonne(NbColonne).Alignement = eAlignement.Gauche
                        Case AlignmentSettings.flexAlignLeftTop
                            Colonne(NbColonne).Alignement = eAlignement.Gauche
                        Case AlignmentSettings.flexAlignRightBottom
                            Colonne(NbColonne).Alignement = eAlignement.Droite
                        Case AlignmentSettings.flexAlignRightCenter
                            Colonne(NbColonne).Alignement = eAlignement.Droite
                        Case AlignmentSettings.flexAlignRightTop
                            Colonne(NbColonne).Alignement = eAlignement.Droite
                        Case AlignmentSettings.flexAlignGeneral
                            Colonne(NbColonne).Alignement = eAlignement.Gauche
                    End Select

                    ' A header set through Col_Entete wins. An empty one falls back to the grid's
                    ' row 0 text.
                    If Flexcol(Colonne_).Entete = "" Then
                        Colonne(NbColonne).Entete = CStr(Tab(0, Colonne_))
                    Else
                        Colonne(NbColonne).Entete = Flexcol(Colonne_).Entete
                    End If
                    Colonne(NbColonne).Flex_Largeur = Tab.ColWidth(Colonne_)
                    Colonne(NbColonne).Total_Is = Flexcol(Colonne_).Total_Is
                    Colonne(NbColonne).Total = Flexcol(Colonne_).Total
                    Colonne(NbColonne).Flex_Col = Colonne_
                End If
            End If
        Next

        ' The first column starts at 10, the left page bound, and each later column starts at the
        ' previous column's X2, so the cells abut with no gaps.
        For Colonne_ = 0 To NbColonne
            If Colonne_ = 0 Then
                Colonne(Colonne_).X1 = 10
            Else
                Colonne(Colonne_).X1 = Colonne(Colonne_ - 1).X2
            End If
            Colonne(Colonne_).Largeur = (Colonne(Colonne_).Flex_Largeur * Page_Largeur) \ Flex_Largeur
            Colonne(Colonne_).X2 = Colonne(Colonne_).X1 + Colonne(Colonne_).Largeur


        Next

    End Sub

    ''' <summary>
    ''' Runs once per page. On the first page it draws the title, subtitle and header row, then on
    ''' every page the footer, then as many whole rows as fit, and finally the totals row. When
    ''' something does not fit, it sets HasMorePages and jumps to Fin with Flex_Row unchanged, so
    ''' the next call resumes at that row. After the last page it resets Flex_Row, Print_Y and
    ''' Print_Page, so the same document can be rendered again.
    ''' </summary>
    Protected Sub Printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
        Dim Col_Y1 As Single = 10
        Dim Col_Y2 As Single = 0
        Dim Colonne_ As Integer
        Dim Col_Imprime As Boolean
        Dim Texte As String
        Cursor.Current = Cursors.WaitCursor

        ' Every page starts drawing 10 mm from the top.
        Print_Y = 10

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim fTitre As New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
        Dim fSTitre As New Font("Microsoft Sans Serif", 12, FontStyle.Italic)
        Dim fPied As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Dim fFlexEntete As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Dim fFlexContenu As New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        Dim sBordure As New Pen(Color.Black, 0.1)

        Col_Y1 = 10
        Col_Y2 = 0

        ' Flex_Row is still 1 only before any data row has been printed, so the title block
        ' appears on the first page only.
        If Flex_Row = 1 Then
            If Titre <> "" Then
                If ImprimerLigne(Titre, fTitre, eAlignement.Gauche, e, Print_Page_X1, Print_Y, Print_Page_Largeur, Print_Page_Hauteur) = False Then
                    e.HasMorePages = True
                    GoTo Fin
                End If
                ' ImprimerLigne has already moved Print_Y below the title. This adds one
                ' header-font line of spacing under it.
                Print_Y += fFlexEntete.GetHeight(e.Graphics)
            End If
            If SousTitre <> "" Then
                If ImprimerLigne(SousTitre, fSTitre, eAlignement.Gauche, e, Print_Page_X1, Print_Y, Print_Page_Largeur, Print_Page_Hauteur - Print_Y) = False Then
                    e.HasMorePages = True
                    GoTo Fin
                End If
                Print_Y += fFlexEntete.GetHeight(e.Graphics)
            End If
            ' One blank header-font line separates the titles from the column headers.
            Col_Y1 = Print_Y + fFlexEntete.GetHeight(e.Graphics)
            Col_Y2 = 0

            ' Every header cell is drawn from the same top, Col_Y1, and Col_Y2 keeps the lowest
            ' bottom reached. Example: if one header wraps to 2 lines and the others to 1, Col_Y2
            ' ends two lines below Col_Y1 and every box is drawn at that height.
            For Colonne_ = 0 To NbColonne
                Print_Y = Col_Y1
                ImprimerLigne(Colonne(Colonne_).Entete, fFlexEntete, eAlignement.Center, e, Colonne(Colonne_).X1, Print_Y, Colonne(Colonne_).Largeur, Print_Page_Hauteur - Print_Y)
                If Print_Y > Col_Y2 Then
                    Col_Y2 = Print_Y
                End If
            Next

            For Colonne_ = 0 To NbColonne
                e.Graphics.DrawRectangle(sBordure, Colonne(Colonne_).X1, Col_Y1, Colonne(Colonne_).Largeur, (Col_Y2 - Col_Y1))
            Next

            Print_Y = Col_Y2

        End If

        ' The footer sits at Print_TopPied and passes AllowDepassement, so it is drawn whatever
        ' the bottom limit. It is drawn before the rows, so every page, including partial ones,
        ' carries its number.
        ImprimerLigne(GetConfigValeur("SOC_RAISONSOCIALE") & " - Impression du " & FormatDate(Now) & " - Page : " & CStr(Print_Page), fPied, eAlignement.Center, e, Print_Page_X1, Print_TopPied, Print_Page_Largeur, Print_Page_Hauteur, True)
        Print_TopPied = Print_Page_Hauteur - 10

        Print_Page += 1

        ' Every exit from this loop goes through EndInit, including the page-break jumps to Fin.
        Tab.BeginInit()
        While Flex_Row < Tab.Rows
            Col_Y1 = Print_Y
            Col_Y2 = 0
            ' The whole row is measured before any cell is drawn, so a row never splits across
            ' pages. If it does not fit, Flex_Row is left as it is and the row starts the next
            ' page.
            If Print_Test_Row(Flex_Row, Print_Y, e, fFlexContenu) = False Then
                e.HasMorePages = True
                Tab.EndInit()
                GoTo Fin
            End If

            For Colonne_ = 0 To NbColonne
                Print_Y = Col_Y1
                ' Cell text is formatted by the column's data type through GetTexte, and each cell
                ' starts at the row top Col_Y1.
                Texte = GetTexte(Tab(Flex_Row, Colonne(Colonne_).Flex_Col), Colonne(Colonne_).Flex_Col)
                Col_Imprime = ImprimerLigne(Texte, fFlexContenu, Colonne(Colonne_).Alignement, e, Colonne(Colonne_).X1, Print_Y, Colonne(Colonne_).Largeur, Print_Page_Hauteur - Print_Y)
                If Col_Imprime = False Then
                    e.HasMorePages = True
                    Tab.EndInit()
                    GoTo Fin
                End If
                If Print_Y > Col_Y2 Then
                    Col_Y2 = Print_Y
                End If
            Next

            For Colonne_ = 0 To NbColonne
                e.Graphics.DrawRectangle(sBordure, Colonne(Colonne_).X1, Col_Y1, Colonne(Colonne_).Largeur, (Col_Y2 - Col_Y1))
            Next

            ' The row is done, so the next row starts at the bottom of its tallest cell.
            Flex_Row += 1
            Print_Y = Col_Y2
        End While
        Tab.EndInit()


        Col_Y1 = Print_Y

        Col_Y2 = 0

        ' Row -1 makes Print_Test_Row measure each visible column's Total, including columns that
        ' are not flagged for totals.
        If Print_Test_Row(-1, Print_Y, e, fFlexEntete) = False Then
            e.HasMorePages = True
            GoTo Fin
        End If

        ' Only the flagged columns get a value and a box. The other cells of the totals row stay
        ' blank.
        For Colonne_ = 0 To NbColonne
            If Colonne(Colonne_).Total_Is = True Then
                Print_Y = Col_Y1
                Texte = GetTexte(Colonne(Colonne_).Total, Colonne(Colonne_).Flex_Col)
                Col_Imprime = ImprimerLigne(Texte, fFlexEntete, Colonne(Colonne_).Alignement, e, Colonne(Colonne_).X1, Print_Y, Colonne(Colonne_).Largeur, Print_Page_Hauteur - Print_Y)
                If Col_Imprime = False Then
                    e.HasMorePages = True
                    GoTo Fin
                End If
                If Print_Y > Col_Y2 Then
                    Col_Y2 = Print_Y
                End If
            End If
        Next
        For Colonne_ = 0 To NbColonne
            If Colonne(Colonne_).Total_Is = True Then
                e.Graphics.DrawRectangle(sBordure, Colonne(Colonne_).X1, Col_Y1, Colonne(Colonne_).Largeur, (Col_Y2 - Col_Y1))
            End If
        Next
        ' After the totals row, the paging state is reset so that a later render starts from the
        ' title again.
        Flex_Row += 1
        Print_Y = Col_Y2

        e.HasMorePages = False

        Flex_Row = 1
        Print_Y = 10
        Print_Page = 1

        Cursor.Current = Cursors.Default

' Every path reaches this point, both page breaks and completion, so the fonts and the pen are
' always disposed.
Fin:
        fFlexContenu.Dispose()
        fFlexEntete.Dispose()
        fTitre.Dispose()
        fSTitre.Dispose()
        fPied.Dispose()
        sBordure.Dispose()
    End Sub

    ''' <summary>
    ''' Measures Texte wrapped into Largeur by Hauteur to get LinesFilled. If LinesFilled*H + Y
    ''' stays below Print_Page_Hauteur, or AllowDepassement is set, it draws into a box exactly that
    ''' many lines tall, moves Y down by LinesFilled*H and returns True. Otherwise it draws nothing,
    ''' leaves Y unchanged and returns False. Example with H = 4: Y 270 and 3 lines gives 282 &lt;
    ''' 290, so it draws and Y becomes 282. Y 280 and 3 lines gives 292, so it returns False. Y is
    ''' an Integer, so a Single argument passed ByRef comes back rounded.
    ''' </summary>
    Private Function ImprimerLigne(ByVal Texte As String, Police As Font, ByVal Alignement As eAlignement, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal X As Integer, ByRef Y As Integer, ByVal Largeur As Integer, ByVal Hauteur As Integer, Optional ByVal AllowDepassement As Boolean = False) As Boolean
        Dim Pointage As New PointF
        Dim Sizef As New SizeF
        Dim StrFormat As New StringFormat
        Dim Rect As New RectangleF
        Dim H As Single
        Dim CharFitted As Integer
        Dim LinesFilled As Integer

        H = Police.GetHeight(e.Graphics)

        ' The same setting drives both horizontal and vertical placement inside the box: near, far
        ' or centred.
        Select Case Alignement
            Case eAlignement.Gauche
                StrFormat.Trimming = StringTrimming.Word
                StrFormat.LineAlignment = StringAlignment.Near
                StrFormat.Alignment = StringAlignment.Near

            Case eAlignement.Droite
                StrFormat.Trimming = StringTrimming.Word
                StrFormat.LineAlignment = StringAlignment.Far
                StrFormat.Alignment = StringAlignment.Far

            Case eAlignement.Center
                StrFormat.Trimming = StringTrimming.Word
                StrFormat.LineAlignment = StringAlignment.Center
                StrFormat.Alignment = StringAlignment.Center


        End Select


        ' The graphics state is saved here and restored after drawing, so this call leaves the
        ' page settings as it found them. Positions and sizes are multiplied by k from
        ' Echelle_Texte before measuring and drawing.
        Dim Etat As Drawing2D.GraphicsState = e.Graphics.Save()
        Dim k As Single = Echelle_Texte(e.Graphics)
        Pointage = New PointF(X * k, Y * k)
        Sizef = New SizeF(Largeur * k, Hauteur * k)

        e.Graphics.MeasureString(Texte, Police, Sizef, StrFormat, CharFitted, LinesFilled)
        If LinesFilled * H + Y < Print_Page_Hauteur Or AllowDepassement = True Then
            Sizef = New SizeF(Largeur * k, LinesFilled * H * k)
            Rect = New RectangleF(Pointage, Sizef)
            e.Graphics.DrawString(Texte, Police, Brushes.Black, Rect, StrFormat)
            Y = Y + LinesFilled * H
            ImprimerLigne = True
        Else
            ImprimerLigne = False
        End If
        e.Graphics.Restore(Etat)
        Pointage = Nothing
        StrFormat.Dispose()
        Rect = Nothing
        Sizef = Nothing
    End Function

    ''' <summary>
    ''' Draws nothing. It returns False when the text of any visible column in Row would end at or
    ''' below Print_Page_Hauteur, measured from Y in that column's width. A Row of -1 measures the
    ''' Total fields instead of grid cells. Cell text is measured from CStr of the raw value. Y is
    ''' passed ByVal, so the caller's position does not change.
    ''' </summary>
    Public Function Print_Test_Row(ByVal Row As Integer, ByVal Y As Integer, ByVal E As System.Drawing.Printing.PrintPageEventArgs, ByVal Police As Font) As Boolean
        Dim X As Integer
        Dim Pointage As New PointF
        Dim Sizef As New SizeF
        Dim StrFormat As New StringFormat
        Dim Rect As New RectangleF
        Dim CharFitted As Integer
        Dim LinesFilled As Integer

        Print_Test_Row = True

        For X = 0 To NbColonne

            Dim H = Police.GetHeight(E.Graphics)


            ' The alignment is set the same way as in ImprimerLigne, so the measured wrapping
            ' matches what is drawn.
            Select Case Colonne(X).Alignement
                Case eAlignement.Gauche
                    StrFormat.Trimming = StringTrimming.Word
                    StrFormat.LineAlignment = StringAlignment.Near
                    StrFormat.Alignment = StringAlignment.Near

                Case eAlignement.Droite
                    StrFormat.Trimming = StringTrimming.Word
                    StrFormat.LineAlignment = StringAlignment.Far
                    StrFormat.Alignment = StringAlignment.Far

                Case eAlignement.Center
                    StrFormat.Trimming = StringTrimming.Word
                    StrFormat.LineAlignment = StringAlignment.Center
                    StrFormat.Alignment = StringAlignment.Center


            End Select


            Dim Etat As Drawing2D.GraphicsState = E.Graphics.Save()
            Dim k As Single = Echelle_Texte(E.Graphics)
            Pointage = New PointF(Colonne(X).X1, Y)
            Sizef = New SizeF(Colonne(X).Largeur * k, (Print_Page_Hauteur - Y) * k)

            If Row = -1 Then
                E.Graphics.MeasureString(CStr(Colonne(X).Total), Police, Sizef, StrFormat, CharFitted, LinesFilled)
            Else
                E.Graphics.MeasureString(CStr(Tab(Row, Colonne(X).Flex_Col)), Police, Sizef, StrFormat, CharFitted, LinesFilled)
            End If
            E.Graphics.Restore(Etat)

            If LinesFilled * H + Y < Print_Page_Hauteur Then
                Sizef = New SizeF(Colonne(X).Largeur, LinesFilled * H)
                Rect = New RectangleF(Pointage, Sizef)
            Else
                Print_Test_Row = False
            End If
            ' Cleared before the next column is measured.
            LinesFilled = 0


        Next
        Pointage = Nothing
        StrFormat.Dispose()
        Rect = Nothing
        Sizef = Nothing
    End Function


    ''' <summary>
    ''' Writes a C1XLBook sheet in this order: title lines, subtitle lines, the header row, one row
    ''' per grid data row, then the totals row right under the last data row. It sets a page footer,
    ''' saves as .xlsx or .xls depending on the chosen extension, and finally opens the file with
    ''' its associated program.
    ''' </summary>
    Public Sub Excel()
        Dim Fichier As String
        Dim C1xl As C1XLBook
        Dim Sheetxl As XLSheet
        Dim Ligne_Ex As Integer
        Dim Flex_I As Integer
        Dim RowStart_I As Integer
        Dim Valeur As Object
        Dim TxL_TxTot As Decimal = 0
        Dim Titre_Strings As String
        Dim Titre_Ligne As String()
        Dim Titre_j As Integer
        Dim RowsStart As Integer
        Dim Tx_Style_Titre As XLStyle
        Dim Tx_Style_STitre As XLStyle
        Dim Tx_Style_Entete As XLStyle
        Dim Tx_Style_Contenu As XLStyle
        Dim Tx_Style_ContenuC As XLStyle
        Dim Tx_Style_ContenuD As XLStyle
        Dim Tx_Style_Total As XLStyle
        Dim Tx_Style_TotalC As XLStyle
        Dim Tx_Style_TotalD As XLStyle
        Dim Tx_Font_Title As Font
        Dim Tx_Font_STitle As Font
        Dim Tx_Font_Entete As Font
        Dim Tx_Font_Contenu As Font
        Dim Tx_Font_Total As Font

        If IsNothing(Tab) Then Exit Sub
        If Tab.Rows < 2 Then Exit Sub

        ' An empty name is treated as a cancelled save dialog.
        Fichier = SelectSaveXLS_XLSX(FormatFichier(Titre & ".xls"))
        If Fichier = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        C1xl = New C1XLBook

        Sheetxl = C1xl.Sheets(0)
        Ligne_Ex = 0


        ' Titles use unbordered styles. Headers, cells and totals use thin borders on all sides
        ' with word wrap.
        Tx_Font_Title = New Font("Arial", 16, FontStyle.Bold)
        Tx_Style_Titre = New XLStyle(C1xl)
        With Tx_Style_Titre
            .Font = Tx_Font_Title
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Left
        End With


        Tx_Font_STitle = New Font("Arial", 12, FontStyle.Italic)
        Tx_Style_STitre = New XLStyle(C1xl)
        With Tx_Style_STitre
            .Font = Tx_Font_STitle
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Left
        End With

        Tx_Font_Entete = New Font("Arial", 10, FontStyle.Bold)
        Tx_Style_Entete = New XLStyle(C1xl)
        With Tx_Style_Entete
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Entete
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Center
        End With

        Tx_Font_Contenu = New Font("Arial", 10, FontStyle.Regular)
        Tx_Style_Contenu = New XLStyle(C1xl)
        With Tx_Style_Contenu
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Contenu
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Center
            .Format = "@"
        End With

        ' ContenuC is the left-aligned content style and ContenuD the right-aligned one. The
        ' mapping is applied when rows are written.
        Tx_Style_ContenuC = New XLStyle(C1xl)
        With Tx_Style_ContenuC
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Contenu
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Left
            .Format = "@"
        End With

        Tx_Style_ContenuD = New XLStyle(C1xl)
        With Tx_Style_ContenuD
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Contenu
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Right
            .Format = "@"
        End With


        Tx_Font_Total = New Font("Arial", 10, FontStyle.Bold)
        Tx_Style_Total = New XLStyle(C1xl)
        With Tx_Style_Total
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Total
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Center
            .Format = "@"
        End With

        Tx_Style_TotalC = New XLStyle(C1xl)
        With Tx_Style_TotalC
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Total
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Left
            .Format = "@"
        End With
        Tx_Style_TotalD = New XLStyle(C1xl)
        With Tx_Style_TotalD
            .BorderBottom = XLLineStyleEnum.Thin
            .BorderLeft = XLLineStyleEnum.Thin
            .BorderRight = XLLineStyleEnum.Thin
            .BorderTop = XLLineStyleEnum.Thin
            .WordWrap = True
            .Font = Tx_Font_Total
            .AlignVert = XLAlignVertEnum.Center
            .AlignHorz = XLAlignHorzEnum.Right
            .Format = "@"
        End With


        ' A multi-line title takes one Excel row per line: carriage returns are removed and the
        ' text is split on line feeds. For example, "A" & vbCrLf & "B" becomes a row "A" and a row
        ' "B", followed by one blank row.
        If Titre <> "" Then
            Titre_Strings = Titre
            Titre_Strings = Replace(Titre_Strings, vbCr, "")
            Titre_Ligne = (Titre_Strings.Split(Chr(10)))
            For Titre_j = 0 To Titre_Ligne.GetLength(0) - 1
                Sheetxl(Ligne_Ex, 0).Value = Titre_Ligne(Titre_j)
                Sheetxl(Ligne_Ex, 0).Style = Tx_Style_Titre
                Ligne_Ex += 1
            Next
            Ligne_Ex += 1 'ligne suivante
        End If

        If SousTitre <> "" Then
            Titre_Strings = SousTitre
            Titre_Strings = Replace(Titre_Strings, vbCr, "")
            Titre_Ligne = (Titre_Strings.Split(Chr(10)))
            For Titre_j = 0 To Titre_Ligne.GetLength(0) - 1
                Sheetxl(Ligne_Ex, 0).Value = Titre_Ligne(Titre_j)
                Sheetxl(Ligne_Ex, 0).Style = Tx_Style_STitre
                Ligne_Ex += 1
            Next
            Ligne_Ex += 1 'ligne suivante
        End If

        ' Only the column list and the grid widths are used here. The page positions this also
        ' computes play no part in the sheet.
        Call InitColonne(CInt(Print_Page_Largeur))

        For Flex_I = 0 To NbColonne
            ' The grid width times 1.35 is treated as pixels and converted to twips. For example,
            ' a width of 100 becomes 135 pixels.
            Sheetxl.Columns(Flex_I).Width = C1XLBook.PixelsToTwips(CStr(Colonne(Flex_I).Flex_Largeur * 1.35))
        Next

        For Flex_I = 0 To NbColonne
            Sheetxl(Ligne_Ex, Flex_I).Value = Colonne(Flex_I).Entete
            Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_Entete
        Next
        Ligne_Ex += 1 'ligne suivante
        RowsStart = Ligne_Ex
        Dim Styles_Format As New Dictionary(Of String, XLStyle)
        Dim Format_XL As String
        Dim Style_Cle As String
        Tab.BeginInit()
        ' Data rows start at 1, because grid row 0 holds the headers. Boolean cells become "X" or
        ' an empty string, date cells go through FormatDate, and all other cells keep their raw
        ' value.
        For RowStart_I = 1 To Tab.Rows - 1
            For Flex_I = 0 To NbColonne
                If Tab.GetCellStyleDisplay(RowStart_I, Colonne(Flex_I).Flex_Col).DataType Is (True).GetType Then
                    Valeur = IIf(CType(Tab(RowStart_I, Colonne(Flex_I).Flex_Col), Boolean) = True, "X", "")
                ElseIf Tab.GetCellStyleDisplay(RowStart_I, Colonne(Flex_I).Flex_Col).DataType Is (New Date(2000, 1, 1)).GetType Then
                    Valeur = FormatDate(Tab(RowStart_I, Colonne(Flex_I).Flex_Col))
                Else
                    Valeur = Tab(RowStart_I, Colonne(Flex_I).Flex_Col)
                End If
                Sheetxl(Ligne_Ex, Flex_I).Value = Valeur
                Select Case Colonne(Flex_I).Alignement
                    Case eAlignement.Center
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_Contenu
                    Case eAlignement.Droite
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_ContenuD
                    Case eAlignement.Gauche
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_ContenuC
                End Select
                ' Falls back to a new, blank style if no alignment matched.
                If IsNothing(Sheetxl(Ligne_Ex, Flex_I).Style) Then
                    Sheetxl(Ligne_Ex, Flex_I).Style = New XLStyle(C1xl)
                End If
                ' The cell's number format is taken from the grid's display style for that
                ' cell.
                ' Cells that share a style and a format share one copy of the style, so the format of
                ' one cell does not change the others.
                Format_XL = XLStyle.FormatDotNetToXL(Tab.GetCellStyleDisplay(RowStart_I, Colonne(Flex_I).Flex_Col).Format.ToString, Tab.GetCellStyleDisplay(RowStart_I, Colonne(Flex_I).Flex_Col).DataType)
                ' The key pairs the alignment with the Excel format, so columns that share a
                ' format but differ in alignment still get separate styles. The dictionary lives
                ' only for this export.
                Style_Cle = CStr(Colonne(Flex_I).Alignement) & "|" & Format_XL
                If Not Styles_Format.ContainsKey(Style_Cle) Then
                    Styles_Format(Style_Cle) = CType(Sheetxl(Ligne_Ex, Flex_I).Style.Clone(), XLStyle)
                    Styles_Format(Style_Cle).Format = Format_XL
                End If
                Sheetxl(Ligne_Ex, Flex_I).Style = Styles_Format(Style_Cle)
            Next
            Ligne_Ex += 1 'ligne suivante
        Next
        Tab.EndInit()
        ' Totals are written as text produced by GetTexte. The Format set below changes the shared
        ' total style object, so every totals cell with that alignment gets the same format.
        For Flex_I = 0 To NbColonne
            If Colonne(Flex_I).Total_Is = True Then
                Sheetxl(Ligne_Ex, Flex_I).Value = GetTexte(Colonne(Flex_I).Total, Colonne(Flex_I).Flex_Col)
                Select Case Colonne(Flex_I).Alignement
                    Case eAlignement.Center
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_Total
                    Case eAlignement.Droite
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_TotalD
                    Case eAlignement.Gauche
                        Sheetxl(Ligne_Ex, Flex_I).Style = Tx_Style_TotalC
                End Select
                If IsNothing(Sheetxl(Ligne_Ex, Flex_I).Style) Then
                    Sheetxl(Ligne_Ex, Flex_I).Style = New XLStyle(C1xl)
                End If
                Sheetxl(Ligne_Ex, Flex_I).Style.Format = "#,##0.00"
            End If
        Next

        ' In Excel footers, &P is replaced by the page number when printed.
        Sheetxl.PrintSettings.Footer = GetConfigValeur("SOC_RAISONSOCIALE") & " - Impression du " & FormatDate(Now) & " - Page : &P"

        Try
            ' An existing file is deleted first. A failure to delete or to save shows the same
            ' message.
            If IO.File.Exists(Fichier) Then
                IO.File.Delete(Fichier)
            End If
            ' The extension test ignores case. Any name that does not end in ".xlsx" is saved in
            ' the default format.
            If LCase(Fichier).EndsWith(".xlsx") = False Then
                C1xl.Save(Fichier, FileFormat.Default)
            Else
                C1xl.Save(Fichier, FileFormat.OpenXml)
            End If
        Catch ex As Exception
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try

        C1xl.Dispose()
        C1xl = Nothing

        Tx_Font_Title.Dispose()
        Tx_Font_STitle.Dispose()
        Tx_Font_Entete.Dispose()
        Tx_Font_Contenu.Dispose()
        Tx_Font_Total.Dispose()

        Tx_Font_Title = Nothing
        Tx_Font_STitle = Nothing
        Tx_Font_Entete = Nothing
        Tx_Font_Contenu = Nothing
        Tx_Font_Total = Nothing

        Try
            ' Runs even after a failed save, in which case the error message from opening the file
            ' is shown.
            Process.Start(Fichier)
        Catch ex As Exception
            MsgBox("Le logiciel associé n'as pas a été ouvert à cause de : " & ex.Message)
        End Try

        Cursor.Current = Cursors.Default


    End Sub




#Region "Get Texte FlexGrid"

    ''' <summary>
    ''' Formats by the column's declared data type, not by the value's own type. For a Decimal
    ''' column, an empty value gives "" and anything else goes through FormatNombre. A Date column
    ''' goes through FormatDate, and any other column uses CStr. Any conversion error returns "",
    ''' for example text such as "abc" in a Decimal column.
    ''' </summary>
    Public Function GetTexte(ByVal Value As Object, ByVal Col As Integer) As String
        Dim Date_ As Date
        Dim Montant As Decimal
        Try
            If Tab.ColDataType(Col) Is Montant.GetType Then
                If CStr(Value) = "" Then
                    Return ""
                Else
                    Return FormatNombre(CDec(Value))
                End If
            ElseIf Tab.ColDataType(Col) Is Date_.GetType Then
                Return FormatDate(CDate(Value))
            Else
                Return CStr(Value)
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Walks the tree depth first and appends one row per child node to column 0. Each row is
    ''' indented by niveau*3+1 spaces, because the loop runs from 0 to niveau*3 inclusive: level 0
    ''' gets 1 space and level 1 gets 4. The recursion runs before the next sibling, so children
    ''' appear right under their parent.
    ''' </summary>
    Private Sub ImportTreeview_Nivo(Noeud As TreeNode, ByRef TabImp As C1FlexGridClassic, niveau As Integer)
        Dim i As Integer
        Dim niveaupc As Boolean = False
        Dim secnoeud As TreeNode
        Dim test As String
        test = ""
        For i = 0 To niveau * 3
            test = test & " "
        Next
        For Each secnoeud In Noeud.Nodes
            TabImp.Rows += 1
            TabImp(TabImp.Rows - 1, 0) = test & secnoeud.Text
            Call ImportTreeview_Nivo(secnoeud, TabImp, niveau + 1)
        Next

    End Sub
    ''' <summary>
    ''' Builds a one-column grid whose row 0 holds Titre as the header. Only the descendants of the
    ''' first root node are added; the root itself and any other roots are not. The tree needs at
    ''' least one root node. Assigning Tableau runs InitFlex, so any earlier header overrides and
    ''' totals are dropped.
    ''' </summary>
    Public Sub ImportTreeview(Tree As TreeView, Titre As String)
        Dim C1Tab As New C1FlexGridClassic
        Dim C1TabImportNiveau As Integer = 0

        C1Tab.Cols = 1
        C1Tab.FixedCols = 0
        C1Tab.FixedRows = 1
        C1Tab(0, 0) = Titre
        C1Tab.Rows = 1
        Call ImportTreeview_Nivo(Tree.Nodes(0), C1Tab, C1TabImportNiveau)
        Tableau = C1Tab
    End Sub

#End Region


End Class
