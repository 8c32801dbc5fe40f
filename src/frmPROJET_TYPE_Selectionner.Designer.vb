<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPROJET_TYPE_Selectionner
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPROJET_TYPE_Selectionner))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        Me.AllarexLoupe1 = New AllarexLoupe()
        Me.TabPROJET_TYPE = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdExcel = New AllarexBoutonPopup()
        Me.cmdPdf = New AllarexBoutonPopup()
        Me.cmdImprimer = New AllarexBoutonPopup()
        Me.cmdPROJET_TYPE_Modifier = New AllarexBoutonPopup()
        Me.cmdPROJET_TYPE_Ajouter = New AllarexBoutonPopup()
        Me.cmdPROJET_TYPE_Supprimer = New AllarexBoutonPopup()
        Me.cmdPROJET_TYPE_Rechercher = New AllarexBoutonPopup()
        Me.txtPROJET_TYPE_Rechercher = New AllarexTexteBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdSelectionner_Aucun = New AllarexBoutonXP()
        Me.cmdSelectionner = New AllarexBoutonXP()
        Me.cmdTous = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        CType(Me.TabPROJET_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblTitre.Location = New System.Drawing.Point(441, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(165, 24)
        Me.lblTitre.TabIndex = 31
        Me.lblTitre.Text = "Sélection d'un type de projet"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(427, 8)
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
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 410)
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
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.AllarexLoupe1)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdExcel)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPdf)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdImprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPROJET_TYPE_Modifier)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPROJET_TYPE_Ajouter)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPROJET_TYPE_Supprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPROJET_TYPE_Rechercher)
        Me.AllarexGroupBox1.Controls.Add(Me.TabPROJET_TYPE)
        Me.AllarexGroupBox1.Controls.Add(Me.txtPROJET_TYPE_Rechercher)
        Me.AllarexGroupBox1.Controls.Add(Me.Label5)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 43)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(579, 361)
        Me.AllarexGroupBox1.TabIndex = 0
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabPROJET_TYPE
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(535, 42)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 36
        '
        'TabPROJET_TYPE
        '
        Me.TabPROJET_TYPE.AutoClipboard = True
        Me.TabPROJET_TYPE.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabPROJET_TYPE.BackColor = System.Drawing.Color.White
        Me.TabPROJET_TYPE.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabPROJET_TYPE.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabPROJET_TYPE.BackColorFixed = System.Drawing.Color.Silver
        Me.TabPROJET_TYPE.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabPROJET_TYPE.Cols = 2
        Me.TabPROJET_TYPE.ColumnInfo = resources.GetString("TabPROJET_TYPE.ColumnInfo")
        Me.TabPROJET_TYPE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPROJET_TYPE.ExtendLastCol = True
        Me.TabPROJET_TYPE.FixedCols = 0
        Me.TabPROJET_TYPE.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabPROJET_TYPE.ForeColor = System.Drawing.Color.Black
        Me.TabPROJET_TYPE.ForeColorFixed = System.Drawing.Color.Black
        Me.TabPROJET_TYPE.ForeColorSel = System.Drawing.Color.White
        Me.TabPROJET_TYPE.GridColor = System.Drawing.Color.Silver
        Me.TabPROJET_TYPE.GridColorFixed = System.Drawing.Color.Black
        Me.TabPROJET_TYPE.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabPROJET_TYPE.Location = New System.Drawing.Point(10, 39)
        Me.TabPROJET_TYPE.Name = "TabPROJET_TYPE"
        Me.TabPROJET_TYPE.NodeClosedPicture = Nothing
        Me.TabPROJET_TYPE.NodeOpenPicture = Nothing
        Me.TabPROJET_TYPE.OutlineCol = -1
        Me.TabPROJET_TYPE.Rows = 1
        Me.TabPROJET_TYPE.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabPROJET_TYPE.Size = New System.Drawing.Size(559, 286)
        Me.TabPROJET_TYPE.StyleInfo = resources.GetString("TabPROJET_TYPE.StyleInfo")
        Me.TabPROJET_TYPE.TabIndex = 35
        Me.TabPROJET_TYPE.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(519, 331)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 183
        Me.cmdExcel.Tag = ""
        Me.cmdExcel.ToolTipText = ""
        '
        'cmdPdf
        '
        Me.cmdPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(551, 331)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 182
        Me.cmdPdf.Tag = ""
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdImprimer
        '
        Me.cmdImprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(487, 331)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 181
        Me.cmdImprimer.Tag = ""
        Me.cmdImprimer.ToolTipText = ""
        '
        'cmdPROJET_TYPE_Modifier
        '
        Me.cmdPROJET_TYPE_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPROJET_TYPE_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPROJET_TYPE_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPROJET_TYPE_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPROJET_TYPE_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPROJET_TYPE_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPROJET_TYPE_Modifier.ImageBouton = CType(resources.GetObject("cmdPROJET_TYPE_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdPROJET_TYPE_Modifier.Location = New System.Drawing.Point(38, 331)
        Me.cmdPROJET_TYPE_Modifier.Name = "cmdPROJET_TYPE_Modifier"
        Me.cmdPROJET_TYPE_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdPROJET_TYPE_Modifier.TabIndex = 3
        Me.cmdPROJET_TYPE_Modifier.ToolTipText = "Modifier un type de projet"
        '
        'cmdPROJET_TYPE_Ajouter
        '
        Me.cmdPROJET_TYPE_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPROJET_TYPE_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPROJET_TYPE_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPROJET_TYPE_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPROJET_TYPE_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPROJET_TYPE_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPROJET_TYPE_Ajouter.ImageBouton = CType(resources.GetObject("cmdPROJET_TYPE_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdPROJET_TYPE_Ajouter.Location = New System.Drawing.Point(10, 331)
        Me.cmdPROJET_TYPE_Ajouter.Name = "cmdPROJET_TYPE_Ajouter"
        Me.cmdPROJET_TYPE_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdPROJET_TYPE_Ajouter.TabIndex = 2
        Me.cmdPROJET_TYPE_Ajouter.ToolTipText = "Ajouter un type de projet"
        '
        'cmdPROJET_TYPE_Supprimer
        '
        Me.cmdPROJET_TYPE_Supprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPROJET_TYPE_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPROJET_TYPE_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPROJET_TYPE_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPROJET_TYPE_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPROJET_TYPE_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPROJET_TYPE_Supprimer.ImageBouton = CType(resources.GetObject("cmdPROJET_TYPE_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdPROJET_TYPE_Supprimer.Location = New System.Drawing.Point(66, 331)
        Me.cmdPROJET_TYPE_Supprimer.Name = "cmdPROJET_TYPE_Supprimer"
        Me.cmdPROJET_TYPE_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdPROJET_TYPE_Supprimer.TabIndex = 4
        Me.cmdPROJET_TYPE_Supprimer.ToolTipText = "Supprimer  un type de projet"
        '
        'cmdPROJET_TYPE_Rechercher
        '
        Me.cmdPROJET_TYPE_Rechercher.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPROJET_TYPE_Rechercher.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPROJET_TYPE_Rechercher.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPROJET_TYPE_Rechercher.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPROJET_TYPE_Rechercher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPROJET_TYPE_Rechercher.ImageBouton = CType(resources.GetObject("cmdPROJET_TYPE_Rechercher.ImageBouton"), System.Drawing.Image)
        Me.cmdPROJET_TYPE_Rechercher.Location = New System.Drawing.Point(548, 13)
        Me.cmdPROJET_TYPE_Rechercher.Name = "cmdPROJET_TYPE_Rechercher"
        Me.cmdPROJET_TYPE_Rechercher.Size = New System.Drawing.Size(17, 17)
        Me.cmdPROJET_TYPE_Rechercher.TabIndex = 1
        Me.cmdPROJET_TYPE_Rechercher.ToolTipText = ""
        '
        'txtPROJET_TYPE_Rechercher
        '
        Me.txtPROJET_TYPE_Rechercher.Argument = Nothing
        Me.txtPROJET_TYPE_Rechercher.Location = New System.Drawing.Point(222, 12)
        Me.txtPROJET_TYPE_Rechercher.MaxLength = 50
        Me.txtPROJET_TYPE_Rechercher.Name = "txtPROJET_TYPE_Rechercher"
        Me.txtPROJET_TYPE_Rechercher.Size = New System.Drawing.Size(320, 20)
        Me.txtPROJET_TYPE_Rechercher.TabIndex = 0
        Me.txtPROJET_TYPE_Rechercher.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(101, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 20)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Rechercher :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSelectionner_Aucun
        '
        Me.cmdSelectionner_Aucun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectionner_Aucun.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner_Aucun.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner_Aucun.CommandArgument = Nothing
        Me.cmdSelectionner_Aucun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner_Aucun.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner_Aucun.Location = New System.Drawing.Point(8, 418)
        Me.cmdSelectionner_Aucun.Name = "cmdSelectionner_Aucun"
        Me.cmdSelectionner_Aucun.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner_Aucun.Picture_File = CType(resources.GetObject("cmdSelectionner_Aucun.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner_Aucun.Size = New System.Drawing.Size(76, 32)
        Me.cmdSelectionner_Aucun.TabIndex = 1
        Me.cmdSelectionner_Aucun.Texte = "Aucun"
        Me.cmdSelectionner_Aucun.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner_Aucun.ToolTipText = Nothing
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(304, 418)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(195, 32)
        Me.cmdSelectionner.TabIndex = 3
        Me.cmdSelectionner.Texte = "Sélectionner ce type de projet"
        Me.cmdSelectionner.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner.ToolTipText = Nothing
        '
        'cmdTous
        '
        Me.cmdTous.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTous.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdTous.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdTous.CommandArgument = Nothing
        Me.cmdTous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTous.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdTous.Location = New System.Drawing.Point(90, 418)
        Me.cmdTous.Name = "cmdTous"
        Me.cmdTous.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdTous.Picture_File = CType(resources.GetObject("cmdTous.Picture_File"), System.Drawing.Image)
        Me.cmdTous.Size = New System.Drawing.Size(208, 32)
        Me.cmdTous.TabIndex = 2
        Me.cmdTous.Texte = "Sélectionner tous"
        Me.cmdTous.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdTous.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(507, 418)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 4
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'frmPROJET_TYPE_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(594, 459)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.cmdSelectionner_Aucun)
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
        Me.Name = "frmPROJET_TYPE_Selectionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner un type de projet"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        CType(Me.TabPROJET_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents TabPROJET_TYPE As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPROJET_TYPE_Rechercher As AllarexTexteBox
    Friend WithEvents cmdSelectionner_Aucun As AllarexBoutonXP
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents cmdPROJET_TYPE_Modifier As AllarexBoutonPopup
    Friend WithEvents cmdPROJET_TYPE_Ajouter As AllarexBoutonPopup
    Friend WithEvents cmdPROJET_TYPE_Supprimer As AllarexBoutonPopup
    Friend WithEvents cmdExcel As AllarexBoutonPopup
    Friend WithEvents cmdPdf As AllarexBoutonPopup
    Friend WithEvents cmdImprimer As AllarexBoutonPopup
    Friend WithEvents cmdPROJET_TYPE_Rechercher As AllarexBoutonPopup
End Class
