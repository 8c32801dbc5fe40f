<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeReglement_Modifier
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeReglement_Modifier))
        Me.CmdAjouter = New AllarexBoutonXP
        Me.cmdAnnuler = New AllarexBoutonXP
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.AllarexGroupBox1 = New AllarexGroupBox
        Me.TabReglementDet = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.cmdEnteteAjouter = New AllarexBoutonPopup
        Me.cmdEnteteSupprimer = New AllarexBoutonPopup
        Me.lblPart = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Groupe01 = New AllarexGroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbBanque = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdBanque = New AllarexBoutonPopup
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkEcheance_Devis = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPart = New AllarexTexteBox
        Me.OptEcheance_DecalageType01 = New System.Windows.Forms.RadioButton
        Me.txtEcheance_Jour = New AllarexTexteBox
        Me.OptEcheance_DecalageType02 = New System.Windows.Forms.RadioButton
        Me.chkEcheance_Automatique = New System.Windows.Forms.CheckBox
        Me.txtmREGLEMENTDet_Libelle = New AllarexTexteBox
        Me.txtEcheance_Decalage = New AllarexTexteBox
        Me.cmbModeReglement = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.OptEcheance_DecalageType03 = New System.Windows.Forms.RadioButton
        Me.Groupe02 = New AllarexGroupBox
        Me.lblExemple = New System.Windows.Forms.Label
        Me.AllarexGroupBox4 = New AllarexGroupBox
        Me.txtLibelle = New AllarexTexteBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdModifier = New AllarexBoutonXP
        Me.lblID = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        CType(Me.TabReglementDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Groupe01.SuspendLayout()
        Me.Groupe02.SuspendLayout()
        Me.AllarexGroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdAjouter
        '
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdAjouter.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAjouter.Location = New System.Drawing.Point(447, 480)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Picture_File = CType(resources.GetObject("CmdAjouter.Picture_File"), System.Drawing.Image)
        Me.CmdAjouter.Size = New System.Drawing.Size(81, 32)
        Me.CmdAjouter.TabIndex = 82
        Me.CmdAjouter.Texte = "Ajouter"
        Me.CmdAjouter.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdAjouter.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(536, 480)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(72, 32)
        Me.cmdAnnuler.TabIndex = 81
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-72, 472)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 80
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(624, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 78
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(448, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(176, 24)
        Me.lblTitre.TabIndex = 77
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(434, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 76
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(272, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 75
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-144, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(776, 40)
        Me.PictureBox2.TabIndex = 79
        Me.PictureBox2.TabStop = False
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.TabReglementDet)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdEnteteAjouter)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdEnteteSupprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.lblPart)
        Me.AllarexGroupBox1.Controls.Add(Me.Label6)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 96)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Etapes du règlement"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(248, 368)
        Me.AllarexGroupBox1.TabIndex = 83
        '
        'TabReglementDet
        '
        Me.TabReglementDet.AutoClipboard = True
        Me.TabReglementDet.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabReglementDet.BackColor = System.Drawing.Color.White
        Me.TabReglementDet.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabReglementDet.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabReglementDet.BackColorFixed = System.Drawing.Color.Silver
        Me.TabReglementDet.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabReglementDet.Cols = 9
        Me.TabReglementDet.ColumnInfo = resources.GetString("TabReglementDet.ColumnInfo")
        Me.TabReglementDet.ExtendLastCol = True
        Me.TabReglementDet.FixedCols = 0
        Me.TabReglementDet.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabReglementDet.ForeColor = System.Drawing.Color.Black
        Me.TabReglementDet.ForeColorFixed = System.Drawing.Color.Black
        Me.TabReglementDet.ForeColorSel = System.Drawing.Color.White
        Me.TabReglementDet.GridColor = System.Drawing.Color.Silver
        Me.TabReglementDet.GridColorFixed = System.Drawing.Color.Black
        Me.TabReglementDet.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabReglementDet.Location = New System.Drawing.Point(13, 24)
        Me.TabReglementDet.Name = "TabReglementDet"
        Me.TabReglementDet.NodeClosedPicture = Nothing
        Me.TabReglementDet.NodeOpenPicture = Nothing
        Me.TabReglementDet.OutlineCol = -1
        Me.TabReglementDet.Rows = 1
        Me.TabReglementDet.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabReglementDet.Size = New System.Drawing.Size(224, 306)
        Me.TabReglementDet.StyleInfo = resources.GetString("TabReglementDet.StyleInfo")
        Me.TabReglementDet.TabIndex = 84
        Me.TabReglementDet.TabStop = False
        Me.TabReglementDet.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdEnteteAjouter
        '
        Me.cmdEnteteAjouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdEnteteAjouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdEnteteAjouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdEnteteAjouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdEnteteAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEnteteAjouter.ImageBouton = CType(resources.GetObject("cmdEnteteAjouter.ImageBouton"), System.Drawing.Image)
        Me.cmdEnteteAjouter.Location = New System.Drawing.Point(11, 334)
        Me.cmdEnteteAjouter.Name = "cmdEnteteAjouter"
        Me.cmdEnteteAjouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdEnteteAjouter.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.cmdEnteteAjouter, "Ajouter une étape au mode de règlement")
        Me.cmdEnteteAjouter.ToolTipText = "Ajouter une étape"
        '
        'cmdEnteteSupprimer
        '
        Me.cmdEnteteSupprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdEnteteSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdEnteteSupprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdEnteteSupprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdEnteteSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEnteteSupprimer.ImageBouton = CType(resources.GetObject("cmdEnteteSupprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdEnteteSupprimer.Location = New System.Drawing.Point(40, 334)
        Me.cmdEnteteSupprimer.Name = "cmdEnteteSupprimer"
        Me.cmdEnteteSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdEnteteSupprimer.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.cmdEnteteSupprimer, "Supprimer l'étape sélectionnée")
        Me.cmdEnteteSupprimer.ToolTipText = ""
        '
        'lblPart
        '
        Me.lblPart.Location = New System.Drawing.Point(182, 336)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(55, 20)
        Me.lblPart.TabIndex = 92
        Me.lblPart.Text = "0,00 %"
        Me.lblPart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(68, 336)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 20)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "Parts restantes (%) :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Groupe01
        '
        Me.Groupe01.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Groupe01.AutoSize = True
        Me.Groupe01.BackColor = System.Drawing.Color.White
        Me.Groupe01.Controls.Add(Me.Label8)
        Me.Groupe01.Controls.Add(Me.Label7)
        Me.Groupe01.Controls.Add(Me.CmbBanque)
        Me.Groupe01.Controls.Add(Me.Label4)
        Me.Groupe01.Controls.Add(Me.cmdBanque)
        Me.Groupe01.Controls.Add(Me.Label1)
        Me.Groupe01.Controls.Add(Me.chkEcheance_Devis)
        Me.Groupe01.Controls.Add(Me.Label2)
        Me.Groupe01.Controls.Add(Me.txtPart)
        Me.Groupe01.Controls.Add(Me.OptEcheance_DecalageType01)
        Me.Groupe01.Controls.Add(Me.txtEcheance_Jour)
        Me.Groupe01.Controls.Add(Me.OptEcheance_DecalageType02)
        Me.Groupe01.Controls.Add(Me.chkEcheance_Automatique)
        Me.Groupe01.Controls.Add(Me.txtmREGLEMENTDet_Libelle)
        Me.Groupe01.Controls.Add(Me.txtEcheance_Decalage)
        Me.Groupe01.Controls.Add(Me.cmbModeReglement)
        Me.Groupe01.Controls.Add(Me.Label3)
        Me.Groupe01.Controls.Add(Me.OptEcheance_DecalageType03)
        Me.Groupe01.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Groupe01.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Groupe01.Location = New System.Drawing.Point(256, 96)
        Me.Groupe01.Name = "Groupe01"
        Me.Groupe01.Nom = "Détail de l'étape sélectionnée"
        Me.Groupe01.Size = New System.Drawing.Size(360, 272)
        Me.Groupe01.TabIndex = 85
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(219, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 20)
        Me.Label8.TabIndex = 295
        Me.Label8.Text = "du mois"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(30, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 294
        Me.Label7.Text = "Banque :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBanque
        '
        Me.CmbBanque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBanque.Enabled = False
        Me.CmbBanque.Location = New System.Drawing.Point(92, 222)
        Me.CmbBanque.Name = "CmbBanque"
        Me.CmbBanque.Size = New System.Drawing.Size(232, 21)
        Me.CmbBanque.TabIndex = 292
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Libellé de cette étape :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBanque
        '
        Me.cmdBanque.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdBanque.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdBanque.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdBanque.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdBanque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBanque.Enabled = False
        Me.cmdBanque.ImageBouton = CType(resources.GetObject("cmdBanque.ImageBouton"), System.Drawing.Image)
        Me.cmdBanque.Location = New System.Drawing.Point(328, 222)
        Me.cmdBanque.Name = "cmdBanque"
        Me.cmdBanque.Size = New System.Drawing.Size(22, 22)
        Me.cmdBanque.TabIndex = 293
        Me.ToolTip1.SetToolTip(Me.cmdBanque, "Gestion des comptes bancaires")
        Me.cmdBanque.ToolTipText = ""
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 20)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Part (%) : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEcheance_Devis
        '
        Me.chkEcheance_Devis.Enabled = False
        Me.chkEcheance_Devis.ForeColor = System.Drawing.Color.Navy
        Me.chkEcheance_Devis.Location = New System.Drawing.Point(12, 247)
        Me.chkEcheance_Devis.Name = "chkEcheance_Devis"
        Me.chkEcheance_Devis.Size = New System.Drawing.Size(336, 18)
        Me.chkEcheance_Devis.TabIndex = 113
        Me.chkEcheance_Devis.Text = "Cette échéance commence à la signature du devis (acompte)."
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Nombre de jours avant l'échéance :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPart
        '
        Me.txtPart.Argument = Nothing
        Me.txtPart.Enabled = False
        Me.txtPart.Location = New System.Drawing.Point(138, 48)
        Me.txtPart.MaxLength = 50
        Me.txtPart.Name = "txtPart"
        Me.txtPart.Size = New System.Drawing.Size(64, 20)
        Me.txtPart.TabIndex = 2
        Me.txtPart.Text = "100,00"
        Me.txtPart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPart.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'OptEcheance_DecalageType01
        '
        Me.OptEcheance_DecalageType01.Checked = True
        Me.OptEcheance_DecalageType01.Enabled = False
        Me.OptEcheance_DecalageType01.Location = New System.Drawing.Point(12, 101)
        Me.OptEcheance_DecalageType01.Name = "OptEcheance_DecalageType01"
        Me.OptEcheance_DecalageType01.Size = New System.Drawing.Size(338, 20)
        Me.OptEcheance_DecalageType01.TabIndex = 4
        Me.OptEcheance_DecalageType01.TabStop = True
        Me.OptEcheance_DecalageType01.Text = "L'échéance n'est pas décalée dans le temps"
        '
        'txtEcheance_Jour
        '
        Me.txtEcheance_Jour.Argument = Nothing
        Me.txtEcheance_Jour.Enabled = False
        Me.txtEcheance_Jour.Location = New System.Drawing.Point(208, 75)
        Me.txtEcheance_Jour.MaxLength = 50
        Me.txtEcheance_Jour.Name = "txtEcheance_Jour"
        Me.txtEcheance_Jour.Size = New System.Drawing.Size(40, 20)
        Me.txtEcheance_Jour.TabIndex = 3
        Me.txtEcheance_Jour.Text = "0"
        Me.txtEcheance_Jour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEcheance_Jour.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'OptEcheance_DecalageType02
        '
        Me.OptEcheance_DecalageType02.Enabled = False
        Me.OptEcheance_DecalageType02.Location = New System.Drawing.Point(12, 123)
        Me.OptEcheance_DecalageType02.Name = "OptEcheance_DecalageType02"
        Me.OptEcheance_DecalageType02.Size = New System.Drawing.Size(338, 20)
        Me.OptEcheance_DecalageType02.TabIndex = 5
        Me.OptEcheance_DecalageType02.Text = "L'échéance est prolongée jusqu'à la fin du mois"
        '
        'chkEcheance_Automatique
        '
        Me.chkEcheance_Automatique.Enabled = False
        Me.chkEcheance_Automatique.ForeColor = System.Drawing.Color.Navy
        Me.chkEcheance_Automatique.Location = New System.Drawing.Point(12, 200)
        Me.chkEcheance_Automatique.Name = "chkEcheance_Automatique"
        Me.chkEcheance_Automatique.Size = New System.Drawing.Size(312, 16)
        Me.chkEcheance_Automatique.TabIndex = 9
        Me.chkEcheance_Automatique.Text = "Cette étape est automatiquement ajoutée aux règlements."
        '
        'txtmREGLEMENTDet_Libelle
        '
        Me.txtmREGLEMENTDet_Libelle.Argument = Nothing
        Me.txtmREGLEMENTDet_Libelle.Enabled = False
        Me.txtmREGLEMENTDet_Libelle.Location = New System.Drawing.Point(138, 22)
        Me.txtmREGLEMENTDet_Libelle.MaxLength = 50
        Me.txtmREGLEMENTDet_Libelle.Name = "txtmREGLEMENTDet_Libelle"
        Me.txtmREGLEMENTDet_Libelle.Size = New System.Drawing.Size(212, 20)
        Me.txtmREGLEMENTDet_Libelle.TabIndex = 1
        Me.txtmREGLEMENTDet_Libelle.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtEcheance_Decalage
        '
        Me.txtEcheance_Decalage.Argument = Nothing
        Me.txtEcheance_Decalage.Enabled = False
        Me.txtEcheance_Decalage.Location = New System.Drawing.Point(173, 145)
        Me.txtEcheance_Decalage.MaxLength = 50
        Me.txtEcheance_Decalage.Name = "txtEcheance_Decalage"
        Me.txtEcheance_Decalage.Size = New System.Drawing.Size(40, 20)
        Me.txtEcheance_Decalage.TabIndex = 7
        Me.txtEcheance_Decalage.Text = "15"
        Me.txtEcheance_Decalage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEcheance_Decalage.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'cmbModeReglement
        '
        Me.cmbModeReglement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeReglement.Enabled = False
        Me.cmbModeReglement.Items.AddRange(New Object() {"A votre convenance", "Autre", "Carte bancaire", "Chèque", "Espèce", "Prélèvement", "Traite", "Virement"})
        Me.cmbModeReglement.Location = New System.Drawing.Point(138, 171)
        Me.cmbModeReglement.Name = "cmbModeReglement"
        Me.cmbModeReglement.Size = New System.Drawing.Size(212, 21)
        Me.cmbModeReglement.Sorted = True
        Me.cmbModeReglement.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 20)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Mode de règlement :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptEcheance_DecalageType03
        '
        Me.OptEcheance_DecalageType03.Enabled = False
        Me.OptEcheance_DecalageType03.Location = New System.Drawing.Point(12, 145)
        Me.OptEcheance_DecalageType03.Name = "OptEcheance_DecalageType03"
        Me.OptEcheance_DecalageType03.Size = New System.Drawing.Size(154, 20)
        Me.OptEcheance_DecalageType03.TabIndex = 6
        Me.OptEcheance_DecalageType03.Text = "L'échéance est reporté au"
        '
        'Groupe02
        '
        Me.Groupe02.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Groupe02.AutoSize = True
        Me.Groupe02.BackColor = System.Drawing.Color.White
        Me.Groupe02.Controls.Add(Me.lblExemple)
        Me.Groupe02.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Groupe02.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Groupe02.Location = New System.Drawing.Point(256, 376)
        Me.Groupe02.Name = "Groupe02"
        Me.Groupe02.Nom = "Exemple"
        Me.Groupe02.Size = New System.Drawing.Size(360, 88)
        Me.Groupe02.TabIndex = 106
        '
        'lblExemple
        '
        Me.lblExemple.Location = New System.Drawing.Point(12, 15)
        Me.lblExemple.Name = "lblExemple"
        Me.lblExemple.Size = New System.Drawing.Size(336, 64)
        Me.lblExemple.TabIndex = 107
        '
        'AllarexGroupBox4
        '
        Me.AllarexGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox4.AutoSize = True
        Me.AllarexGroupBox4.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox4.Controls.Add(Me.txtLibelle)
        Me.AllarexGroupBox4.Controls.Add(Me.Label5)
        Me.AllarexGroupBox4.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox4.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox4.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
        Me.AllarexGroupBox4.Nom = "Mode de paiement"
        Me.AllarexGroupBox4.Size = New System.Drawing.Size(608, 48)
        Me.AllarexGroupBox4.TabIndex = 108
        '
        'txtLibelle
        '
        Me.txtLibelle.Argument = Nothing
        Me.txtLibelle.Location = New System.Drawing.Point(201, 15)
        Me.txtLibelle.MaxLength = 50
        Me.txtLibelle.Name = "txtLibelle"
        Me.txtLibelle.Size = New System.Drawing.Size(397, 20)
        Me.txtLibelle.TabIndex = 0
        Me.txtLibelle.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(182, 20)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Libellé de ce mode de paiement :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdModifier
        '
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(447, 480)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Picture_File = CType(resources.GetObject("cmdModifier.Picture_File"), System.Drawing.Image)
        Me.cmdModifier.Size = New System.Drawing.Size(81, 32)
        Me.cmdModifier.TabIndex = 111
        Me.cmdModifier.Texte = "Modifier"
        Me.cmdModifier.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdModifier.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(16, 480)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(176, 24)
        Me.lblID.TabIndex = 112
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'frmModeReglement_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(618, 519)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.AllarexGroupBox4)
        Me.Controls.Add(Me.Groupe02)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Groupe01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModeReglement_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        CType(Me.TabReglementDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Groupe01.ResumeLayout(False)
        Me.Groupe01.PerformLayout()
        Me.Groupe02.ResumeLayout(False)
        Me.Groupe02.PerformLayout()
        Me.AllarexGroupBox4.ResumeLayout(False)
        Me.AllarexGroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdAjouter As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents TabReglementDet As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdEnteteAjouter As AllarexBoutonPopup
    Friend WithEvents cmdEnteteSupprimer As AllarexBoutonPopup
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPart As AllarexTexteBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbModeReglement As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtmREGLEMENTDet_Libelle As AllarexTexteBox
    Friend WithEvents txtEcheance_Jour As AllarexTexteBox
    Friend WithEvents OptEcheance_DecalageType01 As System.Windows.Forms.RadioButton
    Friend WithEvents OptEcheance_DecalageType02 As System.Windows.Forms.RadioButton
    Friend WithEvents OptEcheance_DecalageType03 As System.Windows.Forms.RadioButton
    Friend WithEvents txtEcheance_Decalage As AllarexTexteBox
    Friend WithEvents chkEcheance_Automatique As System.Windows.Forms.CheckBox
    Friend WithEvents lblExemple As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox4 As AllarexGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLibelle As AllarexTexteBox
    Friend WithEvents cmdModifier As AllarexBoutonXP
    Friend WithEvents Groupe01 As AllarexGroupBox
    Friend WithEvents Groupe02 As AllarexGroupBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents chkEcheance_Devis As System.Windows.Forms.CheckBox
    Friend WithEvents CmbBanque As System.Windows.Forms.ComboBox
    Friend WithEvents cmdBanque As AllarexBoutonPopup
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
