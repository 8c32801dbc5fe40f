''' <summary>
''' Cadre de regroupement : les contrôles enfants sont posés dedans, le titre (Nom) est écrit sur le
''' bord haut dans une étiquette dégradée de Couleur01 à Couleur02, le cadre est de Couleur02.
''' </summary>
Public Class AllarexGroupBox
    Inherits System.Windows.Forms.UserControl

    Private pNom As String = ""
    Private pCouleur01 As Color = Color.FromArgb(93, 159, 200)
    Private pCouleur02 As Color = Color.FromArgb(0, 97, 140)

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Nom() As String
        Get
            Return pNom
        End Get
        Set(ByVal Valeur As String)
            pNom = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Couleur01() As Color
        Get
            Return pCouleur01
        End Get
        Set(ByVal Valeur As Color)
            pCouleur01 = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Couleur02() As Color
        Get
            Return pCouleur02
        End Get
        Set(ByVal Valeur As Color)
            pCouleur02 = Valeur
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The base paints first, then the frame and label are drawn over it.
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Using Gras As New Font(Me.Font, FontStyle.Bold)
            ' Measured with the same bold font used to draw the title, so the label fits the text.
            Dim Taille As Size = TextRenderer.MeasureText(g, pNom, Gras)
            ' The frame's top edge starts at half the title height, so the label sits across it. A
            ' 16-pixel title puts the edge at y = 8.
            Dim Haut As Integer = Taille.Height \ 2
            Using Crayon As New Pen(pCouleur02)
                g.DrawRectangle(Crayon, 0, Haut, Me.Width - 1, Me.Height - Haut - 1)
            End Using
            ' With no title, only the frame is drawn. Exit Sub inside Using still disposes the
            ' bold font.
            If Len(pNom) = 0 Then Exit Sub
            ' The label starts at x = 8 and is 8 pixels wider than the text, leaving about 4
            ' pixels on each side of the centred title.
            Dim Etiquette As New Rectangle(8, 0, Taille.Width + 8, Taille.Height)
            Using Degrade As New Drawing2D.LinearGradientBrush(Etiquette, pCouleur01, pCouleur02, Drawing2D.LinearGradientMode.Horizontal)
                g.FillRectangle(Degrade, Etiquette)
            End Using
            TextRenderer.DrawText(g, pNom, Gras, Etiquette, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End Using
    End Sub

End Class
