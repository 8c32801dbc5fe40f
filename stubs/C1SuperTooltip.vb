' Stands in for ComponentOne's tooltip component (C1.Win.C1SuperTooltip): hands on to a WinForms
' ToolTip, drawn by its owner so that the Font and the border colours (Common.ToolTipBorderStyle)
' the designers set are used. Only what the program's files use is here.
Imports System.ComponentModel

Namespace C1.Win.C1SuperTooltip

    Public Class C1SuperTooltip
        Inherits Component

        Private ReadOnly mInfobulle As New ToolTip With {.OwnerDraw = True}

        Public Sub New()
            AddHandler mInfobulle.Popup, AddressOf Mesurer
            AddHandler mInfobulle.Draw, AddressOf Dessiner
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property Font As Font = Control.DefaultFont

        Public ReadOnly Property Common As New ReglagesCommuns

        Public Sub SetToolTip(control As Control, text As String)
            mInfobulle.SetToolTip(control, text)
        End Sub

        Private Sub Mesurer(sender As Object, e As PopupEventArgs)
            Dim taille = TextRenderer.MeasureText(mInfobulle.GetToolTip(e.AssociatedControl), Font)
            e.ToolTipSize = New Size(taille.Width + 8, taille.Height + 6)
        End Sub

        Private Sub Dessiner(sender As Object, e As DrawToolTipEventArgs)
            Dim bord = Common.ToolTipBorderStyle
            e.DrawBackground()
            ControlPaint.DrawBorder(e.Graphics, e.Bounds, bord.LeftColor, 1, ButtonBorderStyle.Solid, bord.TopColor, 1, ButtonBorderStyle.Solid,
                                    bord.RightColor, 1, ButtonBorderStyle.Solid, bord.BottomColor, 1, ButtonBorderStyle.Solid)
            ' The text is drawn as plain text, so HTML markup in it shows as written, unlike
            ' C1SuperTooltip, which renders HTML content.
            TextRenderer.DrawText(e.Graphics, e.ToolTipText, Font, e.Bounds, SystemColors.InfoText,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mInfobulle.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>What Common holds: the border of the tooltips.</summary>
    Public Class ReglagesCommuns
        Public ReadOnly Property ToolTipBorderStyle As New BordureInfobulle
    End Class

    Public Class BordureInfobulle
        Public Property TopColor As Color = SystemColors.WindowFrame
        Public Property LeftColor As Color = SystemColors.WindowFrame
        Public Property RightColor As Color = SystemColors.WindowFrame
        Public Property BottomColor As Color = SystemColors.WindowFrame
    End Class

End Namespace
