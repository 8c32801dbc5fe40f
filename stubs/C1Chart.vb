' Stands in for ComponentOne's chart control (C1.Win.C1Chart): a plain control that keeps what
' the designers set (PropBag, Interaction) and draws with GDI+ the point data of its two chart
' groups (group 0 on the Y axis, group 1 on the Y2 axis), as bars, lines or a pie, with the X
' axis value labels and the axes' ranges. Only what the program's files use is here.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace C1.Win.C1Chart

    Public Enum Chart2DTypeEnum
        XYPlot ' lines with markers
        Bar
        Pie    ' one slice per series: its first point's Y
    End Enum

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Private mInit As Boolean
        Private mArea As Area
        Private mGroups As ChartGroupsCollection
        Private mInteraction As New Interaction

        ' Where and at what scale the last drawing put the data, for CoordToDataCoord.
        Friend Plot As Rectangle
        Friend XMin, XMax As Double
        Friend YMin(1), YMax(1) As Double

        Private Shared ReadOnly Palette() As Color = {
            Color.FromArgb(192, 80, 77), Color.FromArgb(79, 129, 189), Color.FromArgb(155, 187, 89),
            Color.FromArgb(128, 100, 162), Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70),
            Color.FromArgb(44, 77, 117), Color.FromArgb(119, 44, 42), Color.FromArgb(95, 117, 48),
            Color.FromArgb(182, 87, 8)}

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            mArea = New Area(Me)
            mGroups = New ChartGroupsCollection(Me)
        End Sub

        ''' <summary>The designer's saved settings, kept as they were set.</summary>
        Public Property PropBag As String

        Public ReadOnly Property Interaction As Interaction
            Get
                Return mInteraction
            End Get
        End Property

        Public ReadOnly Property ChartArea As Area
            Get
                Return mArea
            End Get
        End Property

        Public ReadOnly Property ChartGroups As ChartGroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Invalidate()
        End Sub

        Friend Sub Changer()
            If Not mInit Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dessiner(e.Graphics, ClientRectangle)
        End Sub

        Friend Shared Function Couleur(ByVal index As Integer) As Color
            Return Palette(index Mod Palette.Length)
        End Function

        Private Sub Dessiner(ByVal g As Graphics, ByVal zone As Rectangle)
            Using fond As New SolidBrush(BackColor)
                g.FillRectangle(fond, zone)
            End Using
            g.SmoothingMode = SmoothingMode.AntiAlias
            If mGroups(0).ChartType = Chart2DTypeEnum.Pie Then
                DessinerPie(g, zone)
            Else
                DessinerXY(g, zone)
            End If
        End Sub

        Private Sub DessinerPie(ByVal g As Graphics, ByVal zone As Rectangle)
            Dim series As ChartDataSeriesCollection = mGroups(0).ChartData
            Dim valeurs(series.Count - 1) As Double
            Dim total As Double = 0
            For i As Integer = 0 To series.Count - 1
                If series(i).PointData.Count > 0 Then valeurs(i) = Math.Max(0, series(i).PointData(0).Y)
                total += valeurs(i)
            Next

            ' Legend on the right: a colour box and the series label.
            Dim legende As Integer = 0
            For i As Integer = 0 To series.Count - 1
                If series(i).Label <> "" Then legende = Math.Max(legende, CInt(g.MeasureString(series(i).Label, Font).Width) + 24)
            Next
            legende = Math.Min(legende, zone.Width \ 2)
            Dim ligne As Integer = Font.Height + 2
            Dim y As Integer = zone.Top + Math.Max(4, (zone.Height - ligne * series.Count) \ 2)
            For i As Integer = 0 To series.Count - 1
                If series(i).Label = "" Then Continue For
                Dim x As Integer = zone.Right - legende
                Using b As New SolidBrush(Couleur(i))
                    g.FillRectangle(b, x + 2, y + 2, ligne - 6, ligne - 6)
                End Using
                g.DrawString(series(i).Label, Font, Brushes.Black, New RectangleF(x + ligne, y, legende - ligne, ligne))
                y += ligne
            Next

            Dim diametre As Integer = Math.Min(zone.Width - legende, zone.Height) - 16
            If diametre < 4 OrElse total <= 0 Then Return
            Dim cercle As New Rectangle(zone.Left + (zone.Width - legende - diametre) \ 2, zone.Top + (zone.Height - diametre) \ 2, diametre, diametre)
            Dim angle As Single = -90
            For i As Integer = 0 To series.Count - 1
                If valeurs(i) <= 0 Then Continue For
                Dim balayage As Single = CSng(valeurs(i) * 360 / total)
                Using b As New SolidBrush(Couleur(i))
                    g.FillPie(b, cercle, angle, balayage)
                End Using
                g.DrawPie(Pens.White, cercle, angle, balayage)
                angle += balayage
            Next
            ' Slice labels, two thirds of the way out from the centre.
            angle = -90
            Dim fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            For i As Integer = 0 To series.Count - 1
                If valeurs(i) <= 0 Then Continue For
                Dim balayage As Single = CSng(valeurs(i) * 360 / total)
                If series(i).PointLabel <> "" Then
                    Dim a As Double = (angle + balayage / 2) * Math.PI / 180
                    Dim cx As Single = CSng(cercle.Left + diametre / 2 + Math.Cos(a) * diametre / 3)
                    Dim cy As Single = CSng(cercle.Top + diametre / 2 + Math.Sin(a) * diametre / 3)
                    g.DrawString(series(i).PointLabel, Font, Brushes.Black, cx, cy, fmt)
                End If
                angle += balayage
            Next
            fmt.Dispose()
        End Sub

        Private Sub DessinerXY(ByVal g As Graphics, ByVal zone As Rectangle)
            Dim axes() As Axis = {mArea.AxisY, mArea.AxisY2}
            Dim aDonnees(1) As Boolean
            Dim xMinD As Double = Double.MaxValue, xMaxD As Double = Double.MinValue
            Dim barres As New List(Of ChartDataSeries)
            Dim groupeBarre As New List(Of Integer)

            ' X range from the points and the value labels, half a unit of room on each side.
            For gi As Integer = 0 To 1
                Dim yMinD As Double = 0, yMaxD As Double = 0
                For Each s As ChartDataSeries In mGroups(gi).ChartData
                    If s.PointData.Count = 0 Then Continue For
                    aDonnees(gi) = True
                    If mGroups(gi).ChartType = Chart2DTypeEnum.Bar Then barres.Add(s) : groupeBarre.Add(gi)
                    For Each p As PointF In s.PointData
                        xMinD = Math.Min(xMinD, p.X) : xMaxD = Math.Max(xMaxD, p.X)
                        yMinD = Math.Min(yMinD, p.Y) : yMaxD = Math.Max(yMaxD, p.Y)
                    Next
                Next
                Bornes(axes(gi), yMinD, yMaxD, YMin(gi), YMax(gi))
            Next
            For Each l As ValueLabel In mArea.AxisX.ValueLabels
                xMinD = Math.Min(xMinD, l.NumericValue) : xMaxD = Math.Max(xMaxD, l.NumericValue)
            Next
            If xMinD > xMaxD Then xMinD = 0 : xMaxD = 1
            XMin = If(mArea.AxisX.AutoMin, xMinD - 0.5, mArea.AxisX.Min)
            XMax = If(mArea.AxisX.AutoMax, xMaxD + 0.5, mArea.AxisX.Max)
            If XMax <= XMin Then XMax = XMin + 1
            mArea.AxisX.Afficher(XMin, XMax)
            mArea.AxisY.Afficher(YMin(0), YMax(0))
            mArea.AxisY2.Afficher(YMin(1), YMax(1))

            ' Room for the labels around the plot.
            Dim graduations(1) As List(Of Double)
            Dim textes(1) As List(Of String)
            Dim largeur(1) As Single
            For gi As Integer = 0 To 1
                graduations(gi) = Graduer(YMin(gi), YMax(gi))
                textes(gi) = New List(Of String)
                Dim pas As Double = If(graduations(gi).Count > 1, graduations(gi)(1) - graduations(gi)(0), 1)
                For Each v As Double In graduations(gi)
                    Dim t As String = v.ToString(If(Math.Abs(pas) >= 1, "#,##0", "#,##0.##"))
                    textes(gi).Add(t)
                    largeur(gi) = Math.Max(largeur(gi), g.MeasureString(t, Font).Width)
                Next
            Next
            Dim etiquettesX As New List(Of ValueLabel)
            If mArea.AxisX.ValueLabels.Count > 0 Then
                etiquettesX.AddRange(mArea.AxisX.ValueLabels)
            Else
                For Each v As Double In Graduer(XMin, XMax)
                    etiquettesX.Add(New ValueLabel(v, v.ToString("#,##0.##")))
                Next
            End If
            Dim hauteurX As Single = Font.Height
            For Each l As ValueLabel In etiquettesX
                hauteurX = Math.Max(hauteurX, g.MeasureString(l.Text, Font).Height)
            Next
            Dim droite As Integer = If(aDonnees(1), CInt(largeur(1)) + 10, 12)
            Plot = Rectangle.FromLTRB(zone.Left + CInt(largeur(0)) + 10, zone.Top + 10, zone.Right - droite, zone.Bottom - CInt(hauteurX) - 8)
            If Plot.Width < 2 OrElse Plot.Height < 2 Then Return

            ' Grid lines and Y labels.
            Dim fmtD As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
            Dim fmtG As New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center}
            Dim fmtC As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Near}
            For i As Integer = 0 To graduations(0).Count - 1
                Dim py As Single = VersY(graduations(0)(i), 0)
                g.DrawLine(Pens.Gainsboro, Plot.Left, py, Plot.Right, py)
                g.DrawString(textes(0)(i), Font, Brushes.Black, Plot.Left - 4, py, fmtD)
            Next
            If aDonnees(1) Then
                For i As Integer = 0 To graduations(1).Count - 1
                    g.DrawString(textes(1)(i), Font, Brushes.Black, Plot.Right + 4, VersY(graduations(1)(i), 1), fmtG)
                Next
            End If
            ' A label that would overlap the one drawn before it is left out.
            Dim finEtiquette As Single = Single.MinValue
            For Each l As ValueLabel In etiquettesX
                If l.NumericValue < XMin OrElse l.NumericValue > XMax Then Continue For
                Dim demi As Single = g.MeasureString(l.Text, Font).Width / 2
                If VersX(l.NumericValue) - demi < finEtiquette Then Continue For
                g.DrawString(l.Text, Font, Brushes.Black, VersX(l.NumericValue), Plot.Bottom + 4, fmtC)
                finEtiquette = VersX(l.NumericValue) + demi + 4
            Next
            g.DrawRectangle(Pens.Gray, Plot)

            ' Data: bars of both groups side by side around each X, then lines over them.
            Dim etat As GraphicsState = g.Save()
            g.SetClip(Plot)
            Dim largeurBarre As Double = 0.8 / Math.Max(1, barres.Count)
            For bi As Integer = 0 To barres.Count - 1
                Dim gi As Integer = groupeBarre(bi)
                Using b As New SolidBrush(CouleurSerie(gi, barres(bi)))
                    For Each p As PointF In barres(bi).PointData
                        Dim x0 As Single = VersX(p.X - 0.4 + bi * largeurBarre)
                        Dim x1 As Single = VersX(p.X - 0.4 + (bi + 1) * largeurBarre)
                        Dim y0 As Single = VersY(Math.Max(YMin(gi), Math.Min(YMax(gi), 0)), gi)
                        Dim y1 As Single = VersY(p.Y, gi)
                        Dim r As RectangleF = RectangleF.FromLTRB(x0, Math.Min(y0, y1), x1, Math.Max(y0, y1))
                        g.FillRectangle(b, r)
                        g.DrawRectangle(Pens.DimGray, r.X, r.Y, r.Width, r.Height)
                    Next
                End Using
            Next
            For gi As Integer = 0 To 1
                If mGroups(gi).ChartType <> Chart2DTypeEnum.XYPlot Then Continue For
                For Each s As ChartDataSeries In mGroups(gi).ChartData
                    If s.PointData.Count = 0 Then Continue For
                    Dim pts(s.PointData.Count - 1) As PointF
                    For i As Integer = 0 To pts.Length - 1
                        pts(i) = New PointF(VersX(s.PointData(i).X), VersY(s.PointData(i).Y, gi))
                    Next
                    Using p As New Pen(CouleurSerie(gi, s), 2), b As New SolidBrush(CouleurSerie(gi, s))
                        If pts.Length > 1 Then g.DrawLines(p, pts)
                        For Each pt As PointF In pts
                            g.FillEllipse(b, pt.X - 3, pt.Y - 3, 6, 6)
                        Next
                    End Using
                Next
            Next
            g.Restore(etat)

            ' Legend under the plot's top edge, for the series that have a label.
            Dim lx As Single = Plot.Left + 6
            For gi As Integer = 0 To 1
                For Each s As ChartDataSeries In mGroups(gi).ChartData
                    If s.Label = "" Then Continue For
                    Using b As New SolidBrush(CouleurSerie(gi, s))
                        g.FillRectangle(b, lx, Plot.Top + 6, 10, 10)
                    End Using
                    g.DrawString(s.Label, Font, Brushes.Black, lx + 12, Plot.Top + 11, fmtG)
                    lx += 24 + g.MeasureString(s.Label, Font).Width
                Next
            Next
            fmtD.Dispose() : fmtG.Dispose() : fmtC.Dispose()
        End Sub

        ' Group 1 takes the darker shade of the colour its series has in group 0.
        Private Function CouleurSerie(ByVal gi As Integer, ByVal s As ChartDataSeries) As Color
            Dim c As Color = Couleur(mGroups(gi).ChartData.IndexOf(s))
            If gi = 0 Then Return c
            Return Color.FromArgb(c.R * 2 \ 3, c.G * 2 \ 3, c.B * 2 \ 3)
        End Function

        ' The axis range: set by SetMinMax, or from the data (with 0) rounded to round steps.
        Private Shared Sub Bornes(ByVal a As Axis, ByVal dMin As Double, ByVal dMax As Double, ByRef bMin As Double, ByRef bMax As Double)
            If dMax <= dMin Then dMax = dMin + 1
            Dim pas As Double = Pas_Rond((dMax - dMin) / 5)
            bMin = If(a.AutoMin, Math.Floor(dMin / pas) * pas, a.Min)
            bMax = If(a.AutoMax, Math.Ceiling(dMax / pas) * pas, a.Max)
            If bMax <= bMin Then bMax = bMin + 1
        End Sub

        Private Shared Function Pas_Rond(ByVal brut As Double) As Double
            Dim p As Double = Math.Pow(10, Math.Floor(Math.Log10(brut)))
            For Each m As Double In {1, 2, 2.5, 5, 10}
                If brut <= m * p Then Return m * p
            Next
            Return 10 * p
        End Function

        Private Shared Function Graduer(ByVal vMin As Double, ByVal vMax As Double) As List(Of Double)
            Dim l As New List(Of Double)
            Dim pas As Double = Pas_Rond((vMax - vMin) / 5)
            Dim v As Double = Math.Ceiling(vMin / pas) * pas
            Do While v <= vMax + pas / 1000
                l.Add(If(Math.Abs(v) < pas / 1000, 0, v))
                v += pas
            Loop
            Return l
        End Function

        Private Function VersX(ByVal x As Double) As Single
            Return CSng(Plot.Left + (x - XMin) * Plot.Width / (XMax - XMin))
        End Function

        Private Function VersY(ByVal y As Double, ByVal gi As Integer) As Single
            Return CSng(Plot.Bottom - (y - YMin(gi)) * Plot.Height / (YMax(gi) - YMin(gi)))
        End Function
    End Class

    ''' <summary>The designer's mouse interaction settings, kept as they were set.</summary>
    Public Class Interaction
        Public Property RotateData As String
        Public Property ScaleData As String
        Public Property TranslationData As String
        Public Property ZoomData As String
    End Class

    Public Class Area
        Private mX, mY, mY2 As Axis

        Friend Sub New(ByVal chart As C1Chart)
            mX = New Axis(chart) : mY = New Axis(chart) : mY2 = New Axis(chart)
        End Sub

        Public ReadOnly Property AxisX As Axis
            Get
                Return mX
            End Get
        End Property

        Public ReadOnly Property AxisY As Axis
            Get
                Return mY
            End Get
        End Property

        Public ReadOnly Property AxisY2 As Axis
            Get
                Return mY2
            End Get
        End Property
    End Class

    Public Class Axis
        Private mChart As C1Chart
        Private mMin, mMax As Double
        Private mMinAffiche, mMaxAffiche As Double
        Private mAutoMin As Boolean = True, mAutoMax As Boolean = True
        Private mLabels As ValueLabelsCollection

        Friend Sub New(ByVal chart As C1Chart)
            mChart = chart
            mLabels = New ValueLabelsCollection(chart)
        End Sub

        Public ReadOnly Property ValueLabels As ValueLabelsCollection
            Get
                Return mLabels
            End Get
        End Property

        ''' <summary>Fixes the range; AutoMin and AutoMax then are False.</summary>
        Public Sub SetMinMax(ByVal min As Double, ByVal max As Double)
            mMin = min : mMax = max
            mAutoMin = False : mAutoMax = False
            mChart.Changer()
        End Sub

        ' Drawing the chart records the range it used, which Min and Max give while automatic.
        Friend Sub Afficher(ByVal min As Double, ByVal max As Double)
            mMinAffiche = min : mMaxAffiche = max
        End Sub

        ''' <summary>The axis minimum: as set, or as last drawn while AutoMin.</summary>
        Public Property Min As Double
            Get
                Return If(mAutoMin, mMinAffiche, mMin)
            End Get
            Set(ByVal value As Double)
                mMin = value : mAutoMin = False : mChart.Changer()
            End Set
        End Property

        Public Property Max As Double
            Get
                Return If(mAutoMax, mMaxAffiche, mMax)
            End Get
            Set(ByVal value As Double)
                mMax = value : mAutoMax = False : mChart.Changer()
            End Set
        End Property

        ''' <summary>True: the minimum follows the data.</summary>
        Public Property AutoMin As Boolean
            Get
                Return mAutoMin
            End Get
            Set(ByVal value As Boolean)
                mAutoMin = value : mChart.Changer()
            End Set
        End Property

        Public Property AutoMax As Boolean
            Get
                Return mAutoMax
            End Get
            Set(ByVal value As Boolean)
                mAutoMax = value : mChart.Changer()
            End Set
        End Property
    End Class

    Public Class ValueLabel
        Public ReadOnly NumericValue As Double
        Public ReadOnly Text As String

        Friend Sub New(ByVal value As Double, ByVal text As String)
            NumericValue = value
            Me.Text = text
        End Sub
    End Class

    ''' <summary>Texts shown on the axis in place of the numbers, at given values.</summary>
    Public Class ValueLabelsCollection
        Inherits Collection(Of ValueLabel)
        Private mChart As C1Chart

        Friend Sub New(ByVal chart As C1Chart)
            mChart = chart
        End Sub

        Public Overloads Function Add(ByVal value As Double, ByVal text As String) As ValueLabel
            Dim l As New ValueLabel(value, text)
            MyBase.Add(l)
            Return l
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ValueLabel)
            MyBase.InsertItem(index, item) : mChart.Changer()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mChart.Changer()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index) : mChart.Changer()
        End Sub
    End Class

    ''' <summary>The chart's two groups: 0 drawn against AxisY, 1 against AxisY2.</summary>
    Public Class ChartGroupsCollection
        Implements IEnumerable

        Private mGroups() As ChartGroup

        Friend Sub New(ByVal chart As C1Chart)
            mGroups = {New ChartGroup(chart, 0, Chart2DTypeEnum.Bar), New ChartGroup(chart, 1, Chart2DTypeEnum.XYPlot)}
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartGroup
            Get
                Return mGroups(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mGroups.Length
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mGroups.GetEnumerator()
        End Function
    End Class

    Public Class ChartGroup
        Private mChart As C1Chart
        Private mIndex As Integer
        Private mType As Chart2DTypeEnum
        Private mData As ChartDataSeriesCollection

        Friend Sub New(ByVal chart As C1Chart, ByVal index As Integer, ByVal type As Chart2DTypeEnum)
            mChart = chart : mIndex = index : mType = type
            mData = New ChartDataSeriesCollection(chart)
        End Sub

        Public Property ChartType As Chart2DTypeEnum
            Get
                Return mType
            End Get
            Set(ByVal value As Chart2DTypeEnum)
                mType = value : mChart.Changer()
            End Set
        End Property

        Public ReadOnly Property ChartData As ChartDataSeriesCollection
            Get
                Return mData
            End Get
        End Property

        ''' <summary>Turns a point of the control (pixels) into data values on this group's axes,
        ''' as last drawn. False outside the plot or for a pie.</summary>
        Public Function CoordToDataCoord(ByVal x As Integer, ByVal y As Integer, ByRef dataX As Double, ByRef dataY As Double) As Boolean
            Dim p As Rectangle = mChart.Plot
            If mType = Chart2DTypeEnum.Pie OrElse p.Width < 2 OrElse p.Height < 2 Then Return False
            dataX = mChart.XMin + (x - p.Left) * (mChart.XMax - mChart.XMin) / p.Width
            dataY = mChart.YMin(mIndex) + (p.Bottom - y) * (mChart.YMax(mIndex) - mChart.YMin(mIndex)) / p.Height
            Return p.Contains(x, y)
        End Function
    End Class

    ''' <summary>A group's series. With no saved designer settings to create them from, a series
    ''' is created when it is first asked for by index.</summary>
    Public Class ChartDataSeriesCollection
        Inherits Collection(Of ChartDataSeries)
        Private mChart As C1Chart

        Friend Sub New(ByVal chart As C1Chart)
            mChart = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ChartDataSeries
            Get
                Do While Count <= index
                    AddNewSeries()
                Loop
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function AddNewSeries() As ChartDataSeries
            Dim s As New ChartDataSeries(mChart)
            Add(s)
            Return s
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ChartDataSeries)
            MyBase.InsertItem(index, item) : mChart.Changer()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mChart.Changer()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index) : mChart.Changer()
        End Sub
    End Class

    Public Class ChartDataSeries
        Private mChart As C1Chart
        Private mLabel As String = ""
        Private mPointLabel As String = ""
        Private mPoints As PointDataCollection

        Friend Sub New(ByVal chart As C1Chart)
            mChart = chart
            mPoints = New PointDataCollection(chart)
        End Sub

        ''' <summary>The series' name in the legend.</summary>
        Public Property Label As String
            Get
                Return mLabel
            End Get
            Set(ByVal value As String)
                mLabel = value : mChart.Changer()
            End Set
        End Property

        ''' <summary>Text written on the series' slice of a pie.</summary>
        Public Property PointLabel As String
            Get
                Return mPointLabel
            End Get
            Set(ByVal value As String)
                mPointLabel = value : mChart.Changer()
            End Set
        End Property

        Public ReadOnly Property PointData As PointDataCollection
            Get
                Return mPoints
            End Get
        End Property
    End Class

    Public Class PointDataCollection
        Inherits Collection(Of PointF)
        Private mChart As C1Chart

        Friend Sub New(ByVal chart As C1Chart)
            mChart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As PointF)
            MyBase.InsertItem(index, item) : mChart.Changer()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As PointF)
            MyBase.SetItem(index, item) : mChart.Changer()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mChart.Changer()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index) : mChart.Changer()
        End Sub
    End Class

End Namespace
