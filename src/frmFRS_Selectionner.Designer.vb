<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFRS_Selectionner
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFRS_Selectionner))
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdTous = New AllarexBoutonXP()
        Me.cmdSelectionner = New AllarexBoutonXP()
        Me.TabFRS = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe1 = New AllarexLoupe()
        Me.AllarexLoupe2 = New AllarexLoupe()
        Me.AllarexLoupe3 = New AllarexLoupe()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFRS_Rechercher = New AllarexTexteBox()
        Me.cmdFRS_Rechercher = New AllarexBoutonPopup()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabFRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(507, 336)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 3
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(600, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 32
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(459, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(136, 24)
        Me.lblTitre.TabIndex = 31
        Me.lblTitre.Text = "Sélection d'un fournisseur"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(445, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 30
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, -6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(480, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 328)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(616, 72)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-12, -6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(644, 32)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'cmdTous
        '
        Me.cmdTous.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdTous.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdTous.CommandArgument = Nothing
        Me.cmdTous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTous.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdTous.Location = New System.Drawing.Point(90, 336)
        Me.cmdTous.Name = "cmdTous"
        Me.cmdTous.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdTous.Picture_File = CType(resources.GetObject("cmdTous.Picture_File"), System.Drawing.Image)
        Me.cmdTous.Size = New System.Drawing.Size(219, 32)
        Me.cmdTous.TabIndex = 1
        Me.cmdTous.Texte = "Sélectionner tous les fournisseurs"
        Me.cmdTous.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdTous.ToolTipText = Nothing
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(315, 336)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(184, 32)
        Me.cmdSelectionner.TabIndex = 2
        Me.cmdSelectionner.Texte = "Sélectionner ce fournisseur"
        Me.cmdSelectionner.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner.ToolTipText = Nothing
        '
        'TabFRS
        '
        Me.TabFRS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFRS.AutoClipboard = True
        Me.TabFRS.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabFRS.BackColor = System.Drawing.Color.White
        Me.TabFRS.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabFRS.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabFRS.BackColorFixed = System.Drawing.Color.Silver
        Me.TabFRS.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabFRS.Cols = 4
        Me.TabFRS.ColumnInfo = resources.GetString("TabFRS.ColumnInfo")
        Me.TabFRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabFRS.ExtendLastCol = True
        Me.TabFRS.FixedCols = 0
        Me.TabFRS.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabFRS.ForeColor = System.Drawing.Color.Black
        Me.TabFRS.ForeColorFixed = System.Drawing.Color.Black
        Me.TabFRS.ForeColorSel = System.Drawing.Color.White
        Me.TabFRS.GridColor = System.Drawing.Color.Silver
        Me.TabFRS.GridColorFixed = System.Drawing.Color.Black
        Me.TabFRS.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabFRS.Location = New System.Drawing.Point(8, 69)
        Me.TabFRS.Name = "TabFRS"
        Me.TabFRS.NodeClosedPicture = Nothing
        Me.TabFRS.NodeOpenPicture = Nothing
        Me.TabFRS.OutlineCol = -1
        Me.TabFRS.Rows = 1
        Me.TabFRS.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFRS.Size = New System.Drawing.Size(580, 253)
        Me.TabFRS.StyleInfo = resources.GetString("TabFRS.StyleInfo")
        Me.TabFRS.TabIndex = 35
        Me.TabFRS.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabFRS
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(98, 72)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 36
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabFRS
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(368, 72)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 37
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabFRS
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(554, 72)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(115, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 20)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Rechercher :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFRS_Rechercher
        '
        Me.txtFRS_Rechercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFRS_Rechercher.Argument = Nothing
        Me.txtFRS_Rechercher.Location = New System.Drawing.Point(240, 43)
        Me.txtFRS_Rechercher.MaxLength = 50
        Me.txtFRS_Rechercher.Name = "txtFRS_Rechercher"
        Me.txtFRS_Rechercher.Size = New System.Drawing.Size(320, 20)
        Me.txtFRS_Rechercher.TabIndex = 0
        Me.txtFRS_Rechercher.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdFRS_Rechercher
        '
        Me.cmdFRS_Rechercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFRS_Rechercher.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFRS_Rechercher.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFRS_Rechercher.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFRS_Rechercher.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFRS_Rechercher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFRS_Rechercher.ImageBouton = CType(resources.GetObject("cmdFRS_Rechercher.ImageBouton"), System.Drawing.Image)
        Me.cmdFRS_Rechercher.Location = New System.Drawing.Point(566, 43)
        Me.cmdFRS_Rechercher.Name = "cmdFRS_Rechercher"
        Me.cmdFRS_Rechercher.Size = New System.Drawing.Size(17, 17)
        Me.cmdFRS_Rechercher.TabIndex = 160
        Me.cmdFRS_Rechercher.ToolTipText = ""
        '
        'frmFRS_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(594, 375)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.cmdFRS_Rechercher)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFRS_Rechercher)
        Me.Controls.Add(Me.TabFRS)
        Me.Controls.Add(Me.cmdSelectionner)
        Me.Controls.Add(Me.cmdTous)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFRS_Selectionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner un fournisseur"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabFRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTous As AllarexBoutonXP
    Friend WithEvents cmdSelectionner As AllarexBoutonXP
    Friend WithEvents AllarexLoupe1 As AllarexLoupe
    Friend WithEvents AllarexLoupe2 As AllarexLoupe
    Friend WithEvents AllarexLoupe3 As AllarexLoupe
    Friend WithEvents TabFRS As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFRS_Rechercher As AllarexTexteBox
    Friend WithEvents cmdFRS_Rechercher As AllarexBoutonPopup
End Class
