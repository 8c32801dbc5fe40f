''' <summary>
''' Petit bouton image (ImageBouton) : le fond prend CouleurFond et la bordure CouleurBordure au
''' survol de la souris, CouleurClick quand il est enfoncé. Son événement Click ne passe que sender.
''' </summary>
Public Class AllarexBoutonPopup
    Inherits AllarexBouton

    ''' <summary>
    ''' Shadows hides the inherited Click for code that uses this type. Handlers get only sender,
    ''' while MyBase.OnClick still raises the base event.
    ''' </summary>
    Public Shadows Event Click(ByVal sender As Object)

    Private pImageBouton As Image
    ''' <summary>
    ''' Default hover fill; CouleurBordure and CouleurClick below are the default frame and pressed
    ''' fill.
    ''' </summary>
    Private pCouleurFond As Color = Color.FromArgb(173, 173, 214)
    Private pCouleurBordure As Color = Color.FromArgb(0, 0, 132)
    Private pCouleurClick As Color = Color.FromArgb(132, 132, 198)

    Public Sub New()
        MyBase.New()
        ' Default size for a small icon button.
        Me.Size = New Size(24, 24)
    End Sub

    Public Property ImageBouton() As Image
        Get
            Return pImageBouton
        End Get
        Set(ByVal Valeur As Image)
            pImageBouton = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property CouleurFond() As Color
        Get
            Return pCouleurFond
        End Get
        Set(ByVal Valeur As Color)
            pCouleurFond = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property CouleurBordure() As Color
        Get
            Return pCouleurBordure
        End Get
        Set(ByVal Valeur As Color)
            pCouleurBordure = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property CouleurClick() As Color
        Get
            Return pCouleurClick
        End Get
        Set(ByVal Valeur As Color)
            pCouleurClick = Valeur
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        ' The base Click is raised first, then this class's own Click, so both kinds of subscriber
        ' are called.
        MyBase.OnClick(e)
        RaiseEvent Click(Me)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim Cadre As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        ' The fill is drawn only when enabled and hovered or pressed, and pressed takes
        ' CouleurClick over the hover colour. Otherwise only the frame and image are drawn.
        If Me.Enabled AndAlso (Survol Or Enfonce) Then
            Using Pinceau As New SolidBrush(If(Enfonce, pCouleurClick, pCouleurFond))
                g.FillRectangle(Pinceau, Cadre)
            End Using
        End If
        ' Le cadre reste visible : il montre le bouton même quand son image est vide.
        Using Crayon As New Pen(pCouleurBordure)
            g.DrawRectangle(Crayon, Cadre)
        End Using
        If Not pImageBouton Is Nothing Then
            ' Centres the image. For a 24-pixel button and a 16-pixel image, x = (24 - 16) \ 2 =
            ' 4. An image larger than the button gets a negative offset.
            Dim x As Integer = (Me.Width - pImageBouton.Width) \ 2
            Dim y As Integer = (Me.Height - pImageBouton.Height) \ 2
            If Me.Enabled Then
                g.DrawImage(pImageBouton, x, y, pImageBouton.Width, pImageBouton.Height)
            Else
                ' When disabled, a greyed copy is drawn over BackColor instead of the image.
                ControlPaint.DrawImageDisabled(g, pImageBouton, x, y, Me.BackColor)
            End If
        End If
    End Sub

End Class
