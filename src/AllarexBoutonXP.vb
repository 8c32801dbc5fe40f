''' <summary>
''' Bouton dessiné : un texte (Texte, TexteAlign) et une image (Picture_File, Picture_Align) sur un
''' fond Bouton_BackGround. Son DialogResult est gardé sans fermer la fenêtre : c'est le code de
''' chaque Click qui la ferme (des boutons Actualiser ou Ajouter portent Cancel). Il peut servir de CancelButton.
''' </summary>
Public Class AllarexBoutonXP
    Inherits AllarexBouton
    Implements System.Windows.Forms.IButtonControl

    ''' <summary>
    ''' Normal is the only state. Bouton_State stores it and repaints, but OnPaint does not read it.
    ''' </summary>
    Enum EtatDuBouton
        Normal
    End Enum

    ''' <summary>
    ''' One enum serves both TexteAlign and Picture_Align. For the picture, Centrer and
    ''' CentrerImage20px both centre the image.
    ''' </summary>
    Enum eTexteAlign
        Gauche
        Droite
        Centrer
        ' Centré dans la place laissée à droite d'une image de 20 pixels.
        CentrerImage20px
    End Enum

    Private pTexte As String = ""
    Private pTexteAlign As eTexteAlign = eTexteAlign.Centrer
    Private pPicture_File As Image
    Private pPicture_Align As eTexteAlign = eTexteAlign.Gauche
    Private pBouton_BackGround As Color = Color.FromArgb(0, 97, 140)
    Private pBouton_State As EtatDuBouton = EtatDuBouton.Normal
    Private pCommandArgument As String
    Private pDialogResult As System.Windows.Forms.DialogResult = System.Windows.Forms.DialogResult.None

    Public Sub New()
        MyBase.New()
        Me.Size = New Size(80, 32)
    End Sub

    Public Property Texte() As String
        Get
            Return pTexte
        End Get
        Set(ByVal Valeur As String)
            pTexte = Valeur
            Me.Invalidate()
        End Set
    End Property

    ' Le code écrit Text (« Suivant », « Terminer ») : c'est le texte affiché.
    Public Overrides Property Text() As String
        Get
            Return Texte
        End Get
        Set(ByVal Valeur As String)
            ' Setting Text goes through Texte, so the button repaints. The base control's own Text
            ' is not assigned.
            Texte = Valeur
        End Set
    End Property

    Public Property TexteAlign() As eTexteAlign
        Get
            Return pTexteAlign
        End Get
        Set(ByVal Valeur As eTexteAlign)
            pTexteAlign = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Picture_File() As Image
        Get
            Return pPicture_File
        End Get
        Set(ByVal Valeur As Image)
            pPicture_File = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Picture_Align() As eTexteAlign
        Get
            Return pPicture_Align
        End Get
        Set(ByVal Valeur As eTexteAlign)
            pPicture_Align = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Bouton_BackGround() As Color
        Get
            Return pBouton_BackGround
        End Get
        Set(ByVal Valeur As Color)
            pBouton_BackGround = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property Bouton_State() As EtatDuBouton
        Get
            Return pBouton_State
        End Get
        Set(ByVal Valeur As EtatDuBouton)
            pBouton_State = Valeur
            Me.Invalidate()
        End Set
    End Property

    Public Property CommandArgument() As String
        Get
            Return pCommandArgument
        End Get
        Set(ByVal Valeur As String)
            pCommandArgument = Valeur
        End Set
    End Property

    Public Property DialogResult() As System.Windows.Forms.DialogResult Implements IButtonControl.DialogResult
        Get
            Return pDialogResult
        End Get
        Set(ByVal Valeur As System.Windows.Forms.DialogResult)
            pDialogResult = Valeur
        End Set
    End Property

    ''' <summary>
    ''' Left empty, so being the form's default button changes nothing in the drawing.
    ''' </summary>
    Public Sub NotifyDefault(ByVal value As Boolean) Implements IButtonControl.NotifyDefault
    End Sub

    Public Sub PerformClick() Implements IButtonControl.PerformClick
        ' Does nothing when the control cannot be selected, for example when it is hidden or
        ' disabled. Otherwise it goes through OnClick, so the capture release below also applies.
        If Me.CanSelect Then Me.OnClick(EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        ' Mono raises Click before it lets the mouse go: a Click that waits in DoEvents (the
        ' e-commerce import) would otherwise get every later click of the screen.
        Me.Capture = False
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim Cadre As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        Dim Fond As Color = pBouton_BackGround
        ' Priority is disabled, then pressed, then hover. A button both hovered and pressed is
        ' darkened by 0.1 and not lightened.
        If Not Me.Enabled Then
            Fond = Color.Gray
        ElseIf Enfonce Then
            Fond = ControlPaint.Dark(Fond, 0.1)
        ElseIf Survol Then
            Fond = ControlPaint.Light(Fond, 0.3)
        End If
        Using Pinceau As New SolidBrush(Fond)
            g.FillRectangle(Pinceau, Cadre)
        End Using
        ' The border is the current fill darkened by 0.2, so it follows the state: grey when
        ' disabled, darker when pressed.
        Using Crayon As New Pen(ControlPaint.Dark(Fond, 0.2))
            g.DrawRectangle(Crayon, Cadre)
        End Using

        ' While pressed, the image and text shift one pixel right and down.
        Dim Decalage As Integer = If(Enfonce, 1, 0)
        If Not pPicture_File Is Nothing Then
            Dim x As Integer
            Select Case pPicture_Align
                Case eTexteAlign.Gauche
                    x = 4
                Case eTexteAlign.Droite
                    ' Right alignment keeps a 4-pixel margin. With Width 80 and a 16-pixel image,
                    ' x = 80 - 16 - 4 = 60.
                    x = Me.Width - pPicture_File.Width - 4
                Case Else
                    ' Centrer and CentrerImage20px land here. With Width 80 and a 16-pixel image,
                    ' x = 32.
                    x = (Me.Width - pPicture_File.Width) \ 2
            End Select
            Dim y As Integer = (Me.Height - pPicture_File.Height) \ 2
            If Me.Enabled Then
                g.DrawImage(pPicture_File, x + Decalage, y + Decalage, pPicture_File.Width, pPicture_File.Height)
            Else
                ' The disabled image uses x and y without Decalage and is drawn over the grey
                ' fill.
                ControlPaint.DrawImageDisabled(g, pPicture_File, x, y, Fond)
            End If
        End If

        ' The text zone is inset by 4 pixels on each side, hence Width - 8, and spans the full
        ' height for VerticalCenter.
        Dim Zone As New Rectangle(4 + Decalage, Decalage, Me.Width - 8, Me.Height)
        Dim Format As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
        Select Case pTexteAlign
            Case eTexteAlign.Gauche
                Format = Format Or TextFormatFlags.Left
            Case eTexteAlign.Droite
                Format = Format Or TextFormatFlags.Right
            Case eTexteAlign.Centrer
                Format = Format Or TextFormatFlags.HorizontalCenter
            Case eTexteAlign.CentrerImage20px
                ' The text is centred in the space after the first 20 pixels. With Width 80, it
                ' centres in 60 pixels starting at x = 20.
                Zone = New Rectangle(20 + Decalage, Decalage, Me.Width - 20, Me.Height)
                Format = Format Or TextFormatFlags.HorizontalCenter
        End Select
        ' Texte blanc sur un fond foncé, de la couleur du thème sur un fond clair.
        Dim Encre As Color = If(Fond.GetBrightness() > 0.6, Color.FromArgb(0, 97, 140), Color.White)
        ' Disabled text is always Gainsboro, whatever the brightness test above chose.
        TextRenderer.DrawText(g, pTexte, Me.Font, Zone, If(Me.Enabled, Encre, Color.Gainsboro), Format)
    End Sub

End Class
