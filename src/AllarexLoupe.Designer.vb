Partial Class AllarexLoupe
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            If Not IsNothing(Tab) Then
                If TypeOf (Tab) Is IDisposable Then DirectCast(Tab, IDisposable).Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Friend WithEvents PicOff As System.Windows.Forms.PictureBox
    Friend WithEvents PicOn As System.Windows.Forms.PictureBox
    Friend WithEvents txtRecherche As System.Windows.Forms.TextBox
    Friend WithEvents PicRecherche As System.Windows.Forms.PictureBox
    Friend WithEvents PicAnnuler As System.Windows.Forms.PictureBox
    Friend WithEvents PicBordure As System.Windows.Forms.PictureBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AllarexLoupe))
        Me.PicOff = New System.Windows.Forms.PictureBox
        Me.PicOn = New System.Windows.Forms.PictureBox
        Me.txtRecherche = New System.Windows.Forms.TextBox
        Me.PicRecherche = New System.Windows.Forms.PictureBox
        Me.PicAnnuler = New System.Windows.Forms.PictureBox
        Me.PicBordure = New System.Windows.Forms.PictureBox
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'PicOff
        '
        Me.PicOff.BackColor = System.Drawing.Color.Silver
        Me.PicOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicOff.Image = CType(resources.GetObject("PicOff.Image"), System.Drawing.Image)
        Me.PicOff.Location = New System.Drawing.Point(0, 0)
        Me.PicOff.Name = "PicOff"
        Me.PicOff.Size = New System.Drawing.Size(14, 14)
        Me.PicOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOff.TabIndex = 37
        Me.PicOff.TabStop = False
        '
        'PicOn
        '
        Me.PicOn.BackColor = System.Drawing.Color.Silver
        Me.PicOn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicOn.Image = CType(resources.GetObject("PicOn.Image"), System.Drawing.Image)
        Me.PicOn.Location = New System.Drawing.Point(0, 0)
        Me.PicOn.Name = "PicOn"
        Me.PicOn.Size = New System.Drawing.Size(14, 14)
        Me.PicOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOn.TabIndex = 38
        Me.PicOn.TabStop = False
        '
        'txtRecherche
        '
        Me.txtRecherche.Location = New System.Drawing.Point(8, 48)
        Me.txtRecherche.Name = "txtRecherche"
        Me.txtRecherche.TabIndex = 39
        Me.txtRecherche.Text = ""
        Me.txtRecherche.Visible = False
        '
        'PicRecherche
        '
        Me.PicRecherche.BackColor = System.Drawing.Color.Silver
        Me.PicRecherche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicRecherche.Image = CType(resources.GetObject("PicRecherche.Image"), System.Drawing.Image)
        Me.PicRecherche.Location = New System.Drawing.Point(125, 63)
        Me.PicRecherche.Name = "PicRecherche"
        Me.PicRecherche.Size = New System.Drawing.Size(12, 12)
        Me.PicRecherche.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRecherche.TabIndex = 40
        Me.PicRecherche.TabStop = False
        Me.PicRecherche.Visible = False
        '
        'PicAnnuler
        '
        Me.PicAnnuler.BackColor = System.Drawing.Color.Silver
        Me.PicAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicAnnuler.Image = CType(resources.GetObject("PicAnnuler.Image"), System.Drawing.Image)
        Me.PicAnnuler.Location = New System.Drawing.Point(184, 64)
        Me.PicAnnuler.Name = "PicAnnuler"
        Me.PicAnnuler.Size = New System.Drawing.Size(12, 12)
        Me.PicAnnuler.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAnnuler.TabIndex = 41
        Me.PicAnnuler.TabStop = False
        Me.PicAnnuler.Visible = False
        '
        'PicBordure
        '
        Me.PicBordure.Image = CType(resources.GetObject("PicBordure.Image"), System.Drawing.Image)
        Me.PicBordure.Location = New System.Drawing.Point(128, 104)
        Me.PicBordure.Name = "PicBordure"
        Me.PicBordure.Size = New System.Drawing.Size(200, 3)
        Me.PicBordure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBordure.TabIndex = 42
        Me.PicBordure.TabStop = False
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 300
        '
        'AllarexLoupe
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.PicBordure)
        Me.Controls.Add(Me.PicAnnuler)
        Me.Controls.Add(Me.PicRecherche)
        Me.Controls.Add(Me.txtRecherche)
        Me.Controls.Add(Me.PicOff)
        Me.Controls.Add(Me.PicOn)
        Me.Name = "AllarexLoupe"
        Me.Size = New System.Drawing.Size(14, 14)
        Me.ResumeLayout(False)

    End Sub

End Class
