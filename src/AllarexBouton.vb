''' <summary>
''' Ce que les boutons dessinés AllarexBoutonXP et AllarexBoutonPopup ont en commun : l'état de la
''' souris (Survol, Enfonce), qui redessine le bouton, et l'infobulle ToolTipText.
''' </summary>
Public Class AllarexBouton
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the text as given. The ToolTip is created only when the first non-empty text is set.
    ''' Once it exists, every later value, including an empty one, is passed on to it.
    ''' </summary>
    Private pToolTipText As String
    Private pToolTip As ToolTip
    ''' <summary>
    ''' Subclasses read these two flags in their OnPaint. Each handler below that changes them also
    ''' calls Invalidate, so the look follows the mouse.
    ''' </summary>
    Protected Survol As Boolean
    Protected Enfonce As Boolean

    Public Sub New()
        MyBase.New()
        ' With user painting, double buffering and ResizeRedraw, subclasses draw everything
        ' themselves and repaint whenever the size changes.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property ToolTipText() As String
        Get
            Return pToolTipText
        End Get
        Set(ByVal Valeur As String)
            pToolTipText = Valeur
            If pToolTip Is Nothing AndAlso Not String.IsNullOrEmpty(Valeur) Then pToolTip = New ToolTip()
            If Not pToolTip Is Nothing Then pToolTip.SetToolTip(Me, Valeur)
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        Survol = True
        Me.Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        Survol = False
        ' Leaving also clears Enfonce, so a button pressed and then dragged off does not stay
        ' drawn as pressed.
        Enfonce = False
        Me.Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Only the left button gives the pressed look. Both statements after Then belong to the
        ' If.
        If e.Button = MouseButtons.Left Then Enfonce = True : Me.Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Enfonce = False
        Me.Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        Me.Invalidate()
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The lazily created ToolTip is released only on an explicit dispose.
        If disposing AndAlso Not pToolTip Is Nothing Then pToolTip.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
