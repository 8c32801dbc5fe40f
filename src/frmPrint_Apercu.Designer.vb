<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint_Apercu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint_Apercu))
        Me.Apercu = New System.Windows.Forms.PrintPreviewControl()
        Me.cmdConfiguration = New PrileTor.AllarexBoutonXP()
        Me.cmdQuitter = New PrileTor.AllarexBoutonXP()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Zoom = New System.Windows.Forms.TrackBar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.cmbShowPage = New System.Windows.Forms.ComboBox()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
        Me.cmdSuivant = New PrileTor.AllarexBoutonXP()
        Me.AllarexBoutonXP1 = New PrileTor.AllarexBoutonXP()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.AllarexBoutonXP2 = New PrileTor.AllarexBoutonXP()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Zoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Apercu
        '
        Me.Apercu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Apercu.AutoZoom = False
        Me.Apercu.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Apercu.Location = New System.Drawing.Point(0, 48)
        Me.Apercu.Name = "Apercu"
        Me.Apercu.Size = New System.Drawing.Size(696, 536)
        Me.Apercu.TabIndex = 10
        '
        'cmdConfiguration
        '
        Me.cmdConfiguration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfiguration.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdConfiguration.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdConfiguration.CommandArgument = Nothing
        Me.cmdConfiguration.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdConfiguration.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdConfiguration.Location = New System.Drawing.Point(376, 592)
        Me.cmdConfiguration.Name = "cmdConfiguration"
        Me.cmdConfiguration.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdConfiguration.Picture_File = CType(resources.GetObject("cmdConfiguration.Picture_File"), System.Drawing.Image)
        Me.cmdConfiguration.Size = New System.Drawing.Size(103, 32)
        Me.cmdConfiguration.TabIndex = 23
        Me.cmdConfiguration.Texte = "Configuration"
        Me.cmdConfiguration.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdConfiguration.ToolTipText = Nothing
        '
        'cmdQuitter
        '
        Me.cmdQuitter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuitter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdQuitter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdQuitter.CommandArgument = Nothing
        Me.cmdQuitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdQuitter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdQuitter.Location = New System.Drawing.Point(592, 592)
        Me.cmdQuitter.Name = "cmdQuitter"
        Me.cmdQuitter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdQuitter.Picture_File = CType(resources.GetObject("cmdQuitter.Picture_File"), System.Drawing.Image)
        Me.cmdQuitter.Size = New System.Drawing.Size(96, 32)
        Me.cmdQuitter.TabIndex = 22
        Me.cmdQuitter.Texte = "Fermer"
        Me.cmdQuitter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdQuitter.ToolTipText = Nothing
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox3.Location = New System.Drawing.Point(-24, 584)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(760, 48)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(448, 48)
        Me.PictureBox6.TabIndex = 21
        Me.PictureBox6.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(448, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Zoom
        '
        Me.Zoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Zoom.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Zoom.LargeChange = 100
        Me.Zoom.Location = New System.Drawing.Point(32, 584)
        Me.Zoom.Maximum = 500
        Me.Zoom.Name = "Zoom"
        Me.Zoom.Size = New System.Drawing.Size(240, 45)
        Me.Zoom.SmallChange = 10
        Me.Zoom.TabIndex = 24
        Me.Zoom.TickFrequency = 100
        Me.Zoom.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Zoom.Value = 100
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(264, 584)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 592)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 26
        Me.PictureBox4.TabStop = False
        '
        'cmbShowPage
        '
        Me.cmbShowPage.DisplayMember = "1"
        Me.cmbShowPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowPage.Items.AddRange(New Object() {"1", "2", "4", "8", "12"})
        Me.cmbShowPage.Location = New System.Drawing.Point(16, 16)
        Me.cmbShowPage.Name = "cmbShowPage"
        Me.cmbShowPage.Size = New System.Drawing.Size(64, 21)
        Me.cmbShowPage.TabIndex = 28
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.White
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.ForeColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Nombre de pages à afficher"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(168, 48)
        Me.AllarexGroupBox1.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(88, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 21)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "page(s)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.White
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox2.ForeColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(176, 0)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Page en cours"
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(136, 48)
        Me.AllarexGroupBox2.TabIndex = 33
        '
        'cmdSuivant
        '
        Me.cmdSuivant.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdSuivant.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cmdSuivant.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSuivant.CommandArgument = Nothing
        Me.cmdSuivant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSuivant.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSuivant.Location = New System.Drawing.Point(192, 16)
        Me.cmdSuivant.Name = "cmdSuivant"
        Me.cmdSuivant.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSuivant.Picture_File = CType(resources.GetObject("cmdSuivant.Picture_File"), System.Drawing.Image)
        Me.cmdSuivant.Size = New System.Drawing.Size(32, 24)
        Me.cmdSuivant.TabIndex = 34
        Me.cmdSuivant.Texte = ""
        Me.cmdSuivant.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSuivant.ToolTipText = Nothing
        '
        'AllarexBoutonXP1
        '
        Me.AllarexBoutonXP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexBoutonXP1.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexBoutonXP1.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.AllarexBoutonXP1.CommandArgument = Nothing
        Me.AllarexBoutonXP1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AllarexBoutonXP1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AllarexBoutonXP1.Location = New System.Drawing.Point(264, 16)
        Me.AllarexBoutonXP1.Name = "AllarexBoutonXP1"
        Me.AllarexBoutonXP1.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.AllarexBoutonXP1.Picture_File = CType(resources.GetObject("AllarexBoutonXP1.Picture_File"), System.Drawing.Image)
        Me.AllarexBoutonXP1.Size = New System.Drawing.Size(32, 24)
        Me.AllarexBoutonXP1.TabIndex = 35
        Me.AllarexBoutonXP1.Texte = ""
        Me.AllarexBoutonXP1.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.AllarexBoutonXP1.ToolTipText = Nothing
        '
        'lblPage
        '
        Me.lblPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.White
        Me.lblPage.Location = New System.Drawing.Point(224, 16)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(40, 24)
        Me.lblPage.TabIndex = 36
        Me.lblPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AllarexBoutonXP2
        '
        Me.AllarexBoutonXP2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexBoutonXP2.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexBoutonXP2.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.AllarexBoutonXP2.CommandArgument = Nothing
        Me.AllarexBoutonXP2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AllarexBoutonXP2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AllarexBoutonXP2.Location = New System.Drawing.Point(488, 592)
        Me.AllarexBoutonXP2.Name = "AllarexBoutonXP2"
        Me.AllarexBoutonXP2.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.AllarexBoutonXP2.Picture_File = CType(resources.GetObject("AllarexBoutonXP2.Picture_File"), System.Drawing.Image)
        Me.AllarexBoutonXP2.Size = New System.Drawing.Size(95, 32)
        Me.AllarexBoutonXP2.TabIndex = 37
        Me.AllarexBoutonXP2.Texte = "Imprimer"
        Me.AllarexBoutonXP2.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.AllarexBoutonXP2.ToolTipText = Nothing
        '
        'frmPrint_Apercu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.cmdQuitter
        Me.ClientSize = New System.Drawing.Size(696, 629)
        Me.Controls.Add(Me.AllarexBoutonXP2)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.AllarexBoutonXP1)
        Me.Controls.Add(Me.cmdSuivant)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbShowPage)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Zoom)
        Me.Controls.Add(Me.cmdConfiguration)
        Me.Controls.Add(Me.cmdQuitter)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Apercu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPrint_Apercu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aperçu avant impression"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Zoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Apercu As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents cmdConfiguration As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdQuitter As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Zoom As System.Windows.Forms.TrackBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbShowPage As System.Windows.Forms.ComboBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
    Friend WithEvents cmdSuivant As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexBoutonXP1 As PrileTor.AllarexBoutonXP
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents AllarexBoutonXP2 As PrileTor.AllarexBoutonXP
End Class
