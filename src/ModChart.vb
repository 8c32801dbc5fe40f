Imports System.Drawing.Printing
Imports C1.Win.C1Chart
Imports C1.C1Pdf

''' <summary>
''' The state in module fields is shared by all charts: one print job and one mouse drag at a time.
''' </summary>
Public Module ModChart

    ''' <summary>
    ''' Une part du camembert : sa valeur, son nom dans la légende et le texte écrit sur la part.
    ''' </summary>
    Public Structure sChart
        Dim Valeur As Decimal
        Dim Legende As String
        Dim Pie_Legende As String
    End Structure

    ' Le graphique en cours d'impression, dessiné par Chart_PrintPage.
    Private Chart_Imprime As C1Chart

    ' Le glissement à la souris : graphique, point de départ, et pour les axes X, Y et Y2 leurs
    ' bornes au départ et la valeur d'un pixel.
    Private Glisser_Chart As C1Chart
    Private Glisser_Point As Point
    ''' <summary>
    ''' Index 0, 1 and 2 follow the order of Chart_Axes: X, Y and Y2.
    ''' </summary>
    Private Glisser_Min(2) As Double
    Private Glisser_Max(2) As Double
    Private Glisser_Pixel(2) As Double

    ''' <summary>
    ''' La vue d'un graphique avant le premier glissement, que le double clic remet.
    ''' </summary>
    Private Class clsVue
        ''' <summary>
        ''' Indexed like Chart_Axes. Saved once per chart in its Tag by Chart_MouseDown.
        ''' </summary>
        Public Auto_Min(2) As Boolean
        Public Auto_Max(2) As Boolean
        Public Min(2) As Double
        Public Max(2) As Double
    End Class

    '----------------------
    'Dessine un camembert : une part par élément
    '----------------------
    Public Sub Chart_Dessiner(ByVal Chart As C1Chart, ByVal Donnees() As sChart)
        Dim i As Integer
        Dim Serie As ChartDataSeries

        ' Group 1 is emptied as well, so only the pie remains. An empty array leaves an empty
        ' chart.
        Chart.ChartGroups(0).ChartType = Chart2DTypeEnum.Pie
        Chart.ChartGroups(0).ChartData.Clear()
        Chart.ChartGroups(1).ChartData.Clear()
        For i = 0 To Donnees.Length - 1
            ' Each slice is its own series with a single point at x = 0. The series label feeds
            ' the legend and PointLabel the text on the slice.
            Serie = Chart.ChartGroups(0).ChartData.AddNewSeries()
            Serie.Label = Donnees(i).Legende
            Serie.PointLabel = Donnees(i).Pie_Legende
            Serie.PointData.Add(New PointF(0, CSng(Donnees(i).Valeur)))
        Next
    End Sub

    '----------------------
    'Ouvre le graphique en grand dans frmChart_Zoom
    '----------------------
    Public Sub Chart_Zoom(ByVal Chart As C1Chart)
        Dim Frm As New frmChart_Zoom
        Frm.Text = Chart.FindForm.Text
        ' The copy is made before ShowDialog, and the zoom form is disposed once it closes.
        Chart_Copier(Chart, Frm.Chart)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub Chart_Copier(ByVal Source As C1Chart, ByVal Cible As C1Chart)
        Dim i As Integer
        Dim Serie As ChartDataSeries

        ' Axis bounds and value labels are copied before the series.
        Axe_Copier(Source.ChartArea.AxisX, Cible.ChartArea.AxisX)
        Axe_Copier(Source.ChartArea.AxisY, Cible.ChartArea.AxisY)
        Axe_Copier(Source.ChartArea.AxisY2, Cible.ChartArea.AxisY2)
        ' Groups are matched by index, so the target needs at least as many chart groups as the
        ' source.
        For i = 0 To Source.ChartGroups.Count - 1
            Cible.ChartGroups(i).ChartType = Source.ChartGroups(i).ChartType
            Cible.ChartGroups(i).ChartData.Clear()
            For Each S As ChartDataSeries In Source.ChartGroups(i).ChartData
                Serie = Cible.ChartGroups(i).ChartData.AddNewSeries()
                Serie.Label = S.Label
                Serie.PointLabel = S.PointLabel
                For Each P As PointF In S.PointData
                    Serie.PointData.Add(P)
                Next
            Next
        Next
    End Sub

    Private Sub Axe_Copier(ByVal Source As Axis, ByVal Cible As Axis)
        ' The target's labels are cleared first, so labels from an earlier copy do not pile up.
        Cible.ValueLabels.Clear()
        For Each L As ValueLabel In Source.ValueLabels
            Cible.ValueLabels.Add(L.NumericValue, L.Text)
        Next
        Cible.Min = Source.Min
        Cible.Max = Source.Max
        ' The Auto flags are set after Min and Max, so they have the last word on each axis.
        Cible.AutoMin = Source.AutoMin
        Cible.AutoMax = Source.AutoMax
    End Sub

    ' Une image du graphique tel qu'il est affiché.
    Private Function Chart_Bitmap(ByVal Chart As C1Chart) As Bitmap
        ' The bitmap is the chart's on-screen size. The caller owns it and disposes it.
        Dim Image As New Bitmap(Chart.Width, Chart.Height)
        Chart.DrawToBitmap(Image, New Rectangle(0, 0, Chart.Width, Chart.Height))
        Return Image
    End Function

    ' Le plus grand rectangle aux proportions de l'image, centré dans la zone.
    Private Function Chart_Ajuster(ByVal Taille As Size, ByVal Zone As RectangleF) As RectangleF
        ' The smaller ratio makes the image fit both ways. An 800×400 image in a 1000×1000 zone
        ' scales by min(1.25, 2.5) = 1.25, giving 1000×500 placed 250 down.
        Dim Echelle As Single = Math.Min(Zone.Width / Taille.Width, Zone.Height / Taille.Height)
        Dim Largeur As Single = Taille.Width * Echelle
        Dim Hauteur As Single = Taille.Height * Echelle
        Return New RectangleF(Zone.X + (Zone.Width - Largeur) / 2, Zone.Y + (Zone.Height - Hauteur) / 2, Largeur, Hauteur)
    End Function

    '----------------------
    'Imprime le graphique, en paysage, après l'aperçu
    '----------------------
    Public Sub Chart_Imprimer(ByVal Chart As C1Chart)
        Dim Printer As New PrintDocument
        Dim Apercu As New frmPrint_Apercu

        ' The PrintPage handler only receives the document, so the chart to draw is kept here
        ' until the preview closes.
        Chart_Imprime = Chart
        AddHandler Printer.PrintPage, AddressOf Chart_PrintPage
        Printer.DocumentName = Chart.FindForm.Text
        Printer.DefaultPageSettings.Landscape = True

        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = FormWindowState.Maximized
        Apercu.Apercu.Document = Printer
        Apercu.ShowDialog()

        Printer.Dispose()
        Apercu.Dispose()
        Chart_Imprime = Nothing
    End Sub

    Private Sub Chart_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' A fresh bitmap is taken on each call, so every time the preview renders the page, it
        ' shows the chart as it is then.
        Dim Image As Bitmap = Chart_Bitmap(Chart_Imprime)
        e.Graphics.DrawImage(Image, Chart_Ajuster(Image.Size, e.MarginBounds))
        Image.Dispose()
        ' The whole chart fits on one page.
        e.HasMorePages = False
    End Sub

    '----------------------
    'Enregistre le graphique dans un fichier PDF, une page A4 en paysage
    '----------------------
    Public Sub Chart_PDF(ByVal Chart As C1Chart)
        Dim Fichier As String
        Dim Pdf As C1PdfDocument
        Dim Image As Bitmap
        Dim Zone As RectangleF

        Fichier = SelectSavePdf(FormatFichier(Chart.FindForm.Text & ".pdf"))
        ' An empty name means the save dialog was cancelled.
        If Fichier = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        Image = Chart_Bitmap(Chart)
        Pdf = New C1PdfDocument
        Pdf.Clear()
        Pdf.PaperKind = PaperKind.A4
        Pdf.Landscape = True
        ' Marges de 1 cm (28 points)
        Zone = Pdf.PageRectangle
        ' Inflate with negative values shrinks the page rectangle on all four sides.
        Zone.Inflate(-28, -28)
        Pdf.DrawImage(Image, Chart_Ajuster(Image.Size, Zone))

        Try
            ' A failed save shows a message. The PDF, bitmap and cursor are released after it
            ' either way.
            Pdf.Save(Fichier)
        Catch ex As Exception
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try

        Pdf.Dispose()
        Image.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    '----------------------
    'Enregistre le graphique dans un fichier image (JPEG, PNG, BMP ou GIF selon l'extension)
    '----------------------
    Public Sub Chart_Image(ByVal Chart As C1Chart)
        Dim Dialogue As New SaveFileDialog
        Dim Image As Bitmap
        Dim Format_Image As Imaging.ImageFormat

        Dialogue.Filter = "Image JPEG (*.jpg)|*.jpg|Image PNG (*.png)|*.png|Image BMP (*.bmp)|*.bmp|Image GIF (*.gif)|*.gif"
        Dialogue.FileName = FormatFichier(Chart.FindForm.Text & ".jpg")
        If Dialogue.ShowDialog() <> DialogResult.OK Then
            Dialogue.Dispose()
            Exit Sub
        End If

        ' The format follows the typed extension. Any other extension, such as .tif, is saved as
        ' PNG data under the given name.
        Select Case LCase(IO.Path.GetExtension(Dialogue.FileName))
            Case ".jpg", ".jpeg"
                Format_Image = Imaging.ImageFormat.Jpeg
            Case ".bmp"
                Format_Image = Imaging.ImageFormat.Bmp
            Case ".gif"
                Format_Image = Imaging.ImageFormat.Gif
            Case Else
                Format_Image = Imaging.ImageFormat.Png
        End Select

        Image = Chart_Bitmap(Chart)
        Try
            Image.Save(Dialogue.FileName, Format_Image)
        Catch ex As Exception
            MsgBox("Une erreur s'est produite lors de l'enregistrement du fichier !")
        End Try
        Image.Dispose()
        Dialogue.Dispose()
    End Sub

    '----------------------
    'Souris sur le graphique de frmChart_Zoom : le bouton gauche enfoncé fait glisser la vue,
    'le double clic remet la vue de départ
    '----------------------
    Public Sub Chart_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim Chart As C1Chart = sender
        Dim Axes() As Axis = Chart_Axes(Chart)
        Dim X0, Y0, Y20, X1, Y1, Y21 As Double
        Dim Vue As clsVue
        Dim i As Integer

        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Stops when the press falls outside the plot area. X0 and Y0 are the data coordinates
        ' under the mouse.
        If Not Chart.ChartGroups(0).CoordToDataCoord(e.X, e.Y, X0, Y0) Then Exit Sub
        Chart.ChartGroups(1).CoordToDataCoord(e.X, e.Y, X0, Y20)
        ' Converting a point 100 pixels further gives the data value of one pixel per axis. If X0
        ' = 10 and X1 = 60, one pixel is 0.5.
        Chart.ChartGroups(0).CoordToDataCoord(e.X + 100, e.Y + 100, X1, Y1)
        Chart.ChartGroups(1).CoordToDataCoord(e.X + 100, e.Y + 100, X1, Y21)

        ' The view is saved only before the first drag. Later drags keep it, and any other value
        ' in Tag is replaced.
        If Not TypeOf Chart.Tag Is clsVue Then
            Vue = New clsVue
            For i = 0 To 2
                Vue.Auto_Min(i) = Axes(i).AutoMin
                Vue.Auto_Max(i) = Axes(i).AutoMax
                Vue.Min(i) = Axes(i).Min
                Vue.Max(i) = Axes(i).Max
            Next
            Chart.Tag = Vue
        End If

        ' The axis bounds at the start of the drag are kept, so each move offsets from them and
        ' errors do not add up.
        Glisser_Chart = Chart
        Glisser_Point = e.Location
        Glisser_Pixel(0) = (X1 - X0) / 100
        Glisser_Pixel(1) = (Y1 - Y0) / 100
        Glisser_Pixel(2) = (Y21 - Y20) / 100
        For i = 0 To 2
            Glisser_Min(i) = Axes(i).Min
            Glisser_Max(i) = Axes(i).Max
        Next
    End Sub

    Public Sub Chart_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim Axes() As Axis
        Dim Decalage As Double
        Dim i As Integer

        ' Moves without a pressed drag, or over another chart, are ignored.
        If Glisser_Chart Is Nothing OrElse sender IsNot Glisser_Chart Then Exit Sub
        Axes = Chart_Axes(Glisser_Chart)
        For i = 0 To 2
            ' Les données suivent la souris : les bornes vont dans l'autre sens.
            If i = 0 Then
                ' At 0.5 per pixel, dragging 20 pixels right lowers Min and Max by 10.
                Decalage = -(e.X - Glisser_Point.X) * Glisser_Pixel(i)
            Else
                Decalage = -(e.Y - Glisser_Point.Y) * Glisser_Pixel(i)
            End If
            Axes(i).Min = Glisser_Min(i) + Decalage
            Axes(i).Max = Glisser_Max(i) + Decalage
        Next
    End Sub

    Public Sub Chart_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Ends the drag. Later moves are ignored until the next left press.
        Glisser_Chart = Nothing
    End Sub

    Public Sub Chart_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim Chart As C1Chart = sender
        Dim Axes() As Axis = Chart_Axes(Chart)
        Dim Vue As clsVue
        Dim i As Integer

        ' A double click also ends any drag in progress. Without a saved view there is nothing to
        ' restore.
        Glisser_Chart = Nothing
        If Not TypeOf Chart.Tag Is clsVue Then Exit Sub
        Vue = Chart.Tag
        For i = 0 To 2
            Axes(i).Min = Vue.Min(i)
            Axes(i).Max = Vue.Max(i)
            Axes(i).AutoMin = Vue.Auto_Min(i)
            Axes(i).AutoMax = Vue.Auto_Max(i)
        Next
    End Sub

    Private Function Chart_Axes(ByVal Chart As C1Chart) As Axis()
        ' The order X, Y, Y2 is the one every index 0 to 2 in this module relies on.
        Return New Axis() {Chart.ChartArea.AxisX, Chart.ChartArea.AxisY, Chart.ChartArea.AxisY2}
    End Function

End Module
