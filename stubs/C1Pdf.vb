' Stands in for ComponentOne's PDF library (C1.C1Pdf): a document of pages onto which the
' program draws its printed pages as images, saved as a PDF file through PDFsharp. Only what the
' program's files use is here; no text is drawn, so no font is needed.
Imports System.IO
Imports System.Drawing.Imaging
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace C1.C1Pdf

    Public Enum FontTypeEnum
        Standard
        Embedded
    End Enum

    Public Class C1PdfDocument
        Implements IDisposable

        Private mDoc As PdfDocument
        Private mPage As PdfPage
        Private mPaperKind As Printing.PaperKind = Printing.PaperKind.A4
        Private mLandscape As Boolean

        Public Property FontType As FontTypeEnum

        Public Sub New()
            Clear()
        End Sub

        ''' <summary>Empties the document, which then has one blank page.</summary>
        Public Sub Clear()
            If mDoc IsNot Nothing Then mDoc.Dispose()
            mDoc = New PdfDocument()
            NewPage()
        End Sub

        Public Sub NewPage()
            mPage = mDoc.AddPage()
            Dimensionner(mPage)
        End Sub

        ' Paper size and orientation apply to the current page and to the pages added after.
        Public Property PaperKind As Printing.PaperKind
            Get
                Return mPaperKind
            End Get
            Set(ByVal value As Printing.PaperKind)
                mPaperKind = value
                Dimensionner(mPage)
            End Set
        End Property

        Public Property Landscape As Boolean
            Get
                Return mLandscape
            End Get
            Set(ByVal value As Boolean)
                mLandscape = value
                Dimensionner(mPage)
            End Set
        End Property

        Private Sub Dimensionner(ByVal page As PdfPage)
            Dim size As PageSize
            If Not [Enum].TryParse(mPaperKind.ToString, size) Then size = PageSize.A4
            Dim s As XSize = PageSizeConverter.ToSize(size)
            If mLandscape Then s = New XSize(s.Height, s.Width)
            page.Width = XUnit.FromPoint(s.Width)
            page.Height = XUnit.FromPoint(s.Height)
        End Sub

        ''' <summary>The current page, in points, from its top left corner.</summary>
        Public ReadOnly Property PageRectangle As RectangleF
            Get
                Return New RectangleF(0, 0, CSng(mPage.Width.Point), CSng(mPage.Height.Point))
            End Get
        End Property

        ''' <summary>Draws the image stretched over the rectangle (in points) of the current page.</summary>
        Public Sub DrawImage(ByVal img As Image, ByVal rect As RectangleF)
            Dim ms As New MemoryStream
            If TypeOf img Is Metafile Then
                ' A metafile (a printed page) is rendered at 200 dpi on white.
                Dim bmp As New Bitmap(Math.Max(1, CInt(rect.Width * 200 / 72)), Math.Max(1, CInt(rect.Height * 200 / 72)))
                bmp.SetResolution(200, 200)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawImage(img, 0, 0, bmp.Width, bmp.Height)
                End Using
                bmp.Save(ms, ImageFormat.Png)
                bmp.Dispose()
            Else
                img.Save(ms, ImageFormat.Png)
            End If
            ms.Position = 0
            Using ximg As XImage = XImage.FromStream(ms)
                Using gfx As XGraphics = XGraphics.FromPdfPage(mPage, XGraphicsPdfPageOptions.Append)
                    gfx.DrawImage(ximg, rect.X, rect.Y, rect.Width, rect.Height)
                End Using
            End Using
        End Sub

        Public Sub Save(ByVal fileName As String)
            mDoc.Save(fileName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If mDoc IsNot Nothing Then mDoc.Dispose()
            mDoc = Nothing
        End Sub
    End Class

End Namespace
