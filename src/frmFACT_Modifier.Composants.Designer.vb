Partial Class frmFACT_Modifier
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Vous pouvez la modifier à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmFACT_Modifier))
        Me.ImageList = New ImageList(Me.components)
        Me.PictureBox22 = New PictureBox
        Me.PictureBox5 = New PictureBox
        Me.lblTitre = New Label
        Me.PictureBox4 = New PictureBox
        Me.PictureBox3 = New PictureBox
        Me.PictureBox2 = New PictureBox
        Me.Panel_Entete = New Panel
        Me.cmdTab_Info_Legal = New Button
        Me.AllarexGroupBox3 = New AllarexGroupBox
        Me.lblCLIENT_TVAIntra = New Label
        Me.Label3 = New Label
        Me.lblCLIENT_Num = New Label
        Me.txtFact_Client_Adresse = New AllarexTexteBox
        Me.Label4 = New Label
        Me.lblCLIENT_ID = New Label
        Me.cmdClient_Ajouter = New AllarexBoutonPopup
        Me.txtFact_Client_Nom = New AllarexTexteBox
        Me.cmdClient_Selectionner = New AllarexBoutonPopup
        Me.cmdFact_Client_Modifier = New AllarexBoutonPopup
        Me.chkCLIENT_Save = New CheckBox
        Me.cmdTab_Commentaire_Perso = New Button
        Me.cmdReference_Modifier = New AllarexBoutonPopup
        Me.cmdTab_Commentaire_Client = New Button
        Me.CmdReferenceMonter = New AllarexBoutonPopup
        Me.txtFact_Commentaire_Client = New AllarexTexteBox
        Me.txtFact_Commentaire_Perso = New AllarexTexteBox
        Me.txtFact_Info_Legal = New AllarexTexteBox
        Me.AllarexGroupBox6 = New AllarexGroupBox
        Me.AllarexGroupBox5 = New AllarexGroupBox
        Me.Label16 = New Label
        Me.txtFACT_Num = New AllarexTexteBox
        Me.cmdPROJET_TYPE_ID = New LinkLabel
        Me.Label1 = New Label
        Me.txtFACT_Libelle = New AllarexTexteBox
        Me.Label2 = New Label
        Me.Panel1 = New Panel
        Me.OptTypeAvoir = New RadioButton
        Me.OptTypeFacture = New RadioButton
        Me.cmbFACT_TVA = New ComboBox
        Me.Label5 = New Label
        Me.txtFACT_Remarque = New AllarexTexteBox
        Me.cldFACT_Date = New DateTimePicker
        Me.cmbFACT_Regl = New ComboBox
        Me.Label7 = New Label
        Me.OptTVADefaut = New RadioButton
        Me.lblTVA = New Label
        Me.cmdFACT_Tva = New AllarexBoutonPopup
        Me.OptTVAForcer = New RadioButton
        Me.cmdFACT_MRegl = New AllarexBoutonPopup
        Me.Label6 = New Label
        Me.CmdReferenceDescendre = New AllarexBoutonPopup
        Me.CmdReferenceAjouter = New AllarexBoutonPopup
        Me.CmdReferenceSupprimer = New AllarexBoutonPopup
        Me.TabReference = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.AllarexGroupBox4 = New AllarexGroupBox
        Me.ImageList_Small = New ImageList(Me.components)
        Me.Panel_Corp = New Panel
        Me.TabCorp = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.cmdforcage = New AllarexBoutonPopup
        Me.Label17 = New Label
        Me.cmdCoeff = New AllarexBoutonPopup
        Me.cmdCorp_Descendre = New AllarexBoutonPopup
        Me.cmdCorp_Monter = New AllarexBoutonPopup
        Me.Label9 = New Label
        Me.cmdCorp_Enregistrer_Modele = New AllarexBoutonPopup
        Me.cmdCorp_Ouvrir_Modele = New AllarexBoutonPopup
        Me.Label8 = New Label
        Me.cmdCorp_Inserer_Ligne = New AllarexBoutonPopup
        Me.cmdCorp_Ligne_Effacer = New AllarexBoutonPopup
        Me.cmdCorp_Supprimer_Ligne = New AllarexBoutonPopup
        Me.cmdCorp_Ajouter_Ligne = New AllarexBoutonPopup
        Me.ImageListCorp = New ImageList(Me.components)
        Me.TabPIED_TVA = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Label10 = New Label
        Me.Label11 = New Label
        Me.Label12 = New Label
        Me.Label13 = New Label
        Me.Label14 = New Label
        Me.TabHT = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.TabTTC = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.lblTot_HTBrut = New Label
        Me.Label15 = New Label
        Me.lblTot_HTnet = New Label
        Me.lblTot_TVA = New Label
        Me.lblTot_TTCBrut = New Label
        Me.lblFACT_ID = New Label
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdTTC_Ajouter = New AllarexBoutonPopup
        Me.cmdTTC_Supprimer = New AllarexBoutonPopup
        Me.cmdHT_Ajouter = New AllarexBoutonPopup
        Me.cmdHT_Supprimer = New AllarexBoutonPopup
        Me.cmdTab_EnTete = New Button
        Me.cmdTab_corp = New Button
        Me.cmdAjouter = New AllarexBoutonXP
        Me.CmdModifier = New AllarexBoutonXP
        Me.cmdAnnuler = New AllarexBoutonXP
        Me.GrpPIED_TVA = New AllarexGroupBox
        Me.AllarexGroupBox2 = New AllarexGroupBox
        Me.lblTot_TTCNet = New Label
        Me.AllarexGroupBox1 = New AllarexGroupBox
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Entete.SuspendLayout()
        Me.AllarexGroupBox3.SuspendLayout()
        Me.AllarexGroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TabReference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Corp.SuspendLayout()
        CType(Me.TabCorp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPIED_TVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabTTC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "Tab_Actif.png")
        Me.ImageList.Images.SetKeyName(1, "Tab_Inactif.png")
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 659)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(972, 55)
        Me.PictureBox22.TabIndex = 138
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 46)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(981, 4)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 135
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(818, 18)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(154, 29)
        Me.lblTitre.TabIndex = 134
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(804, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 133
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(451, 46)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(972, 46)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'Panel_Entete
        '
        Me.Panel_Entete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Info_Legal)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox3)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Commentaire_Perso)
        Me.Panel_Entete.Controls.Add(Me.cmdReference_Modifier)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Commentaire_Client)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceMonter)
        Me.Panel_Entete.Controls.Add(Me.txtFact_Commentaire_Client)
        Me.Panel_Entete.Controls.Add(Me.txtFact_Commentaire_Perso)
        Me.Panel_Entete.Controls.Add(Me.txtFact_Info_Legal)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox6)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox5)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceDescendre)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceAjouter)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceSupprimer)
        Me.Panel_Entete.Controls.Add(Me.TabReference)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox4)
        Me.Panel_Entete.Location = New System.Drawing.Point(12, 87)
        Me.Panel_Entete.Name = "Panel_Entete"
        Me.Panel_Entete.Size = New System.Drawing.Size(949, 416)
        Me.Panel_Entete.TabIndex = 147
        '
        'cmdTab_Info_Legal
        '
        Me.cmdTab_Info_Legal.BackColor = System.Drawing.Color.White
        Me.cmdTab_Info_Legal.BackgroundImage = CType(resources.GetObject("cmdTab_Info_Legal.BackgroundImage"), System.Drawing.Image)
        Me.cmdTab_Info_Legal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTab_Info_Legal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTab_Info_Legal.FlatAppearance.BorderSize = 0
        Me.cmdTab_Info_Legal.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdTab_Info_Legal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdTab_Info_Legal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdTab_Info_Legal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTab_Info_Legal.ForeColor = System.Drawing.Color.Black
        Me.cmdTab_Info_Legal.Location = New System.Drawing.Point(687, 209)
        Me.cmdTab_Info_Legal.Name = "cmdTab_Info_Legal"
        Me.cmdTab_Info_Legal.Size = New System.Drawing.Size(117, 21)
        Me.cmdTab_Info_Legal.TabIndex = 175
        Me.cmdTab_Info_Legal.Text = "     Info légales"
        Me.cmdTab_Info_Legal.UseVisualStyleBackColor = False
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_TVAIntra)
        Me.AllarexGroupBox3.Controls.Add(Me.Label3)
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_Num)
        Me.AllarexGroupBox3.Controls.Add(Me.txtFact_Client_Adresse)
        Me.AllarexGroupBox3.Controls.Add(Me.Label4)
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_ID)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdClient_Ajouter)
        Me.AllarexGroupBox3.Controls.Add(Me.txtFact_Client_Nom)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdClient_Selectionner)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdFact_Client_Modifier)
        Me.AllarexGroupBox3.Controls.Add(Me.chkCLIENT_Save)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(0, 259)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Client"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(408, 158)
        Me.AllarexGroupBox3.TabIndex = 160
        '
        'lblCLIENT_TVAIntra
        '
        Me.lblCLIENT_TVAIntra.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_TVAIntra.Location = New System.Drawing.Point(12, 117)
        Me.lblCLIENT_TVAIntra.Name = "lblCLIENT_TVAIntra"
        Me.lblCLIENT_TVAIntra.Size = New System.Drawing.Size(54, 18)
        Me.lblCLIENT_TVAIntra.TabIndex = 169
        Me.lblCLIENT_TVAIntra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_TVAIntra.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Adresse :"
        '
        'lblCLIENT_Num
        '
        Me.lblCLIENT_Num.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_Num.Location = New System.Drawing.Point(19, 98)
        Me.lblCLIENT_Num.Name = "lblCLIENT_Num"
        Me.lblCLIENT_Num.Size = New System.Drawing.Size(54, 19)
        Me.lblCLIENT_Num.TabIndex = 167
        Me.lblCLIENT_Num.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_Num.Visible = False
        '
        'txtFact_Client_Adresse
        '
        Me.txtFact_Client_Adresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFact_Client_Adresse.Argument = Nothing
        Me.txtFact_Client_Adresse.Location = New System.Drawing.Point(80, 36)
        Me.txtFact_Client_Adresse.MaxLength = 255
        Me.txtFact_Client_Adresse.Multiline = True
        Me.txtFact_Client_Adresse.Name = "txtFact_Client_Adresse"
        Me.txtFact_Client_Adresse.Size = New System.Drawing.Size(286, 81)
        Me.txtFact_Client_Adresse.TabIndex = 157
        Me.txtFact_Client_Adresse.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Nom :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCLIENT_ID
        '
        Me.lblCLIENT_ID.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_ID.Location = New System.Drawing.Point(12, 65)
        Me.lblCLIENT_ID.Name = "lblCLIENT_ID"
        Me.lblCLIENT_ID.Size = New System.Drawing.Size(54, 18)
        Me.lblCLIENT_ID.TabIndex = 166
        Me.lblCLIENT_ID.Text = "0"
        Me.lblCLIENT_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_ID.Visible = False
        '
        'cmdClient_Ajouter
        '
        Me.cmdClient_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Ajouter.ImageBouton = CType(resources.GetObject("cmdClient_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Ajouter.Location = New System.Drawing.Point(372, 42)
        Me.cmdClient_Ajouter.Name = "cmdClient_Ajouter"
        Me.cmdClient_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Ajouter.TabIndex = 165
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Ajouter, "Ajouter un client")
        Me.cmdClient_Ajouter.ToolTipText = "Ajouter un client"
        '
        'txtFact_Client_Nom
        '
        Me.txtFact_Client_Nom.Argument = Nothing
        Me.txtFact_Client_Nom.Location = New System.Drawing.Point(80, 13)
        Me.txtFact_Client_Nom.MaxLength = 50
        Me.txtFact_Client_Nom.Name = "txtFact_Client_Nom"
        Me.txtFact_Client_Nom.Size = New System.Drawing.Size(286, 20)
        Me.txtFact_Client_Nom.TabIndex = 156
        Me.txtFact_Client_Nom.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdClient_Selectionner
        '
        Me.cmdClient_Selectionner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Selectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Selectionner.ImageBouton = CType(resources.GetObject("cmdClient_Selectionner.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Selectionner.Location = New System.Drawing.Point(372, 13)
        Me.cmdClient_Selectionner.Name = "cmdClient_Selectionner"
        Me.cmdClient_Selectionner.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Selectionner.TabIndex = 158
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Selectionner, "Sélectionner un client")
        Me.cmdClient_Selectionner.ToolTipText = ""
        '
        'cmdFact_Client_Modifier
        '
        Me.cmdFact_Client_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFact_Client_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFact_Client_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFact_Client_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFact_Client_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFact_Client_Modifier.ImageBouton = CType(resources.GetObject("cmdFact_Client_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdFact_Client_Modifier.Location = New System.Drawing.Point(372, 76)
        Me.cmdFact_Client_Modifier.Name = "cmdFact_Client_Modifier"
        Me.cmdFact_Client_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdFact_Client_Modifier.TabIndex = 159
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFact_Client_Modifier, "Modifier les coordonnées du client")
        Me.cmdFact_Client_Modifier.ToolTipText = "Modifier les coordonnées"
        '
        'chkCLIENT_Save
        '
        Me.chkCLIENT_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCLIENT_Save.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkCLIENT_Save.Location = New System.Drawing.Point(80, 117)
        Me.chkCLIENT_Save.Name = "chkCLIENT_Save"
        Me.chkCLIENT_Save.Size = New System.Drawing.Size(288, 35)
        Me.chkCLIENT_Save.TabIndex = 160
        Me.chkCLIENT_Save.Text = "Sauvegarder automatiquement le nom et l'adresse si le client n'est pas répertorié." & _
            ""
        '
        'cmdTab_Commentaire_Perso
        '
        Me.cmdTab_Commentaire_Perso.BackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Perso.BackgroundImage = CType(resources.GetObject("cmdTab_Commentaire_Perso.BackgroundImage"), System.Drawing.Image)
        Me.cmdTab_Commentaire_Perso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTab_Commentaire_Perso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTab_Commentaire_Perso.FlatAppearance.BorderSize = 0
        Me.cmdTab_Commentaire_Perso.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Perso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Perso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Perso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTab_Commentaire_Perso.ForeColor = System.Drawing.Color.Black
        Me.cmdTab_Commentaire_Perso.Location = New System.Drawing.Point(551, 209)
        Me.cmdTab_Commentaire_Perso.Name = "cmdTab_Commentaire_Perso"
        Me.cmdTab_Commentaire_Perso.Size = New System.Drawing.Size(130, 21)
        Me.cmdTab_Commentaire_Perso.TabIndex = 174
        Me.cmdTab_Commentaire_Perso.Text = "     Commentaire perso"
        Me.cmdTab_Commentaire_Perso.UseVisualStyleBackColor = False
        '
        'cmdReference_Modifier
        '
        Me.cmdReference_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReference_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReference_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdReference_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdReference_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdReference_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdReference_Modifier.ImageBouton = CType(resources.GetObject("cmdReference_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdReference_Modifier.Location = New System.Drawing.Point(910, 58)
        Me.cmdReference_Modifier.Name = "cmdReference_Modifier"
        Me.cmdReference_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdReference_Modifier.TabIndex = 56
        Me.C1SuperTooltip1.SetToolTip(Me.cmdReference_Modifier, "Modifier une référence")
        Me.cmdReference_Modifier.ToolTipText = "Modifier une référence"
        '
        'cmdTab_Commentaire_Client
        '
        Me.cmdTab_Commentaire_Client.BackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Client.BackgroundImage = CType(resources.GetObject("cmdTab_Commentaire_Client.BackgroundImage"), System.Drawing.Image)
        Me.cmdTab_Commentaire_Client.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTab_Commentaire_Client.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTab_Commentaire_Client.FlatAppearance.BorderSize = 0
        Me.cmdTab_Commentaire_Client.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Client.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Client.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Client.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTab_Commentaire_Client.ForeColor = System.Drawing.Color.White
        Me.cmdTab_Commentaire_Client.Location = New System.Drawing.Point(420, 209)
        Me.cmdTab_Commentaire_Client.Name = "cmdTab_Commentaire_Client"
        Me.cmdTab_Commentaire_Client.Size = New System.Drawing.Size(125, 21)
        Me.cmdTab_Commentaire_Client.TabIndex = 173
        Me.cmdTab_Commentaire_Client.Text = "     Commentaire client"
        Me.cmdTab_Commentaire_Client.UseVisualStyleBackColor = False
        '
        'CmdReferenceMonter
        '
        Me.CmdReferenceMonter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReferenceMonter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceMonter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceMonter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceMonter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceMonter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceMonter.ImageBouton = CType(resources.GetObject("CmdReferenceMonter.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceMonter.Location = New System.Drawing.Point(910, 127)
        Me.CmdReferenceMonter.Name = "CmdReferenceMonter"
        Me.CmdReferenceMonter.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceMonter.TabIndex = 55
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceMonter, "Monter la référence d'un cran")
        Me.CmdReferenceMonter.ToolTipText = "Monter la référence d'un cran"
        '
        'txtFact_Commentaire_Client
        '
        Me.txtFact_Commentaire_Client.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFact_Commentaire_Client.Argument = Nothing
        Me.txtFact_Commentaire_Client.Location = New System.Drawing.Point(420, 237)
        Me.txtFact_Commentaire_Client.MaxLength = 0
        Me.txtFact_Commentaire_Client.Multiline = True
        Me.txtFact_Commentaire_Client.Name = "txtFact_Commentaire_Client"
        Me.txtFact_Commentaire_Client.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFact_Commentaire_Client.Size = New System.Drawing.Size(511, 168)
        Me.txtFact_Commentaire_Client.TabIndex = 147
        Me.txtFact_Commentaire_Client.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtFact_Commentaire_Perso
        '
        Me.txtFact_Commentaire_Perso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFact_Commentaire_Perso.Argument = Nothing
        Me.txtFact_Commentaire_Perso.Location = New System.Drawing.Point(420, 237)
        Me.txtFact_Commentaire_Perso.MaxLength = 0
        Me.txtFact_Commentaire_Perso.Multiline = True
        Me.txtFact_Commentaire_Perso.Name = "txtFact_Commentaire_Perso"
        Me.txtFact_Commentaire_Perso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFact_Commentaire_Perso.Size = New System.Drawing.Size(511, 168)
        Me.txtFact_Commentaire_Perso.TabIndex = 149
        Me.txtFact_Commentaire_Perso.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtFact_Info_Legal
        '
        Me.txtFact_Info_Legal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFact_Info_Legal.Argument = Nothing
        Me.txtFact_Info_Legal.Location = New System.Drawing.Point(420, 237)
        Me.txtFact_Info_Legal.MaxLength = 0
        Me.txtFact_Info_Legal.Multiline = True
        Me.txtFact_Info_Legal.Name = "txtFact_Info_Legal"
        Me.txtFact_Info_Legal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFact_Info_Legal.Size = New System.Drawing.Size(511, 168)
        Me.txtFact_Info_Legal.TabIndex = 148
        Me.txtFact_Info_Legal.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox6
        '
        Me.AllarexGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox6.AutoSize = True
        Me.AllarexGroupBox6.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox6.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox6.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox6.Location = New System.Drawing.Point(408, 219)
        Me.AllarexGroupBox6.Name = "AllarexGroupBox6"
        Me.AllarexGroupBox6.Nom = ""
        Me.AllarexGroupBox6.Size = New System.Drawing.Size(535, 198)
        Me.AllarexGroupBox6.TabIndex = 59
        '
        'AllarexGroupBox5
        '
        Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox5.AutoSize = True
        Me.AllarexGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.AllarexGroupBox5.Controls.Add(Me.Label16)
        Me.AllarexGroupBox5.Controls.Add(Me.txtFACT_Num)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdPROJET_TYPE_ID)
        Me.AllarexGroupBox5.Controls.Add(Me.Label1)
        Me.AllarexGroupBox5.Controls.Add(Me.txtFACT_Libelle)
        Me.AllarexGroupBox5.Controls.Add(Me.Label2)
        Me.AllarexGroupBox5.Controls.Add(Me.Panel1)
        Me.AllarexGroupBox5.Controls.Add(Me.cmbFACT_TVA)
        Me.AllarexGroupBox5.Controls.Add(Me.Label5)
        Me.AllarexGroupBox5.Controls.Add(Me.txtFACT_Remarque)
        Me.AllarexGroupBox5.Controls.Add(Me.cldFACT_Date)
        Me.AllarexGroupBox5.Controls.Add(Me.cmbFACT_Regl)
        Me.AllarexGroupBox5.Controls.Add(Me.Label7)
        Me.AllarexGroupBox5.Controls.Add(Me.OptTVADefaut)
        Me.AllarexGroupBox5.Controls.Add(Me.lblTVA)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdFACT_Tva)
        Me.AllarexGroupBox5.Controls.Add(Me.OptTVAForcer)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdFACT_MRegl)
        Me.AllarexGroupBox5.Controls.Add(Me.Label6)
        Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox5.Location = New System.Drawing.Point(0, 12)
        Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
        Me.AllarexGroupBox5.Nom = "Informations générales"
        Me.AllarexGroupBox5.Size = New System.Drawing.Size(408, 241)
        Me.AllarexGroupBox5.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(14, 213)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "Type de projet :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFACT_Num
        '
        Me.txtFACT_Num.Argument = Nothing
        Me.txtFACT_Num.Location = New System.Drawing.Point(114, 21)
        Me.txtFACT_Num.MaxLength = 50
        Me.txtFACT_Num.Name = "txtFACT_Num"
        Me.txtFACT_Num.Size = New System.Drawing.Size(284, 20)
        Me.txtFACT_Num.TabIndex = 0
        Me.txtFACT_Num.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdPROJET_TYPE_ID
        '
        Me.cmdPROJET_TYPE_ID.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdPROJET_TYPE_ID.LinkColor = System.Drawing.Color.Navy
        Me.cmdPROJET_TYPE_ID.Location = New System.Drawing.Point(111, 214)
        Me.cmdPROJET_TYPE_ID.Name = "cmdPROJET_TYPE_ID"
        Me.cmdPROJET_TYPE_ID.Size = New System.Drawing.Size(287, 18)
        Me.cmdPROJET_TYPE_ID.TabIndex = 165
        Me.cmdPROJET_TYPE_ID.TabStop = True
        Me.cmdPROJET_TYPE_ID.Tag = "-1"
        Me.cmdPROJET_TYPE_ID.Text = "Aucun"
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPROJET_TYPE_ID, "Permet d'attacher la facture à un type de projet")
        Me.cmdPROJET_TYPE_ID.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Numéro :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFACT_Libelle
        '
        Me.txtFACT_Libelle.Argument = Nothing
        Me.txtFACT_Libelle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFACT_Libelle.Location = New System.Drawing.Point(247, 75)
        Me.txtFACT_Libelle.MaxLength = 30
        Me.txtFACT_Libelle.Name = "txtFACT_Libelle"
        Me.txtFACT_Libelle.Size = New System.Drawing.Size(147, 20)
        Me.txtFACT_Libelle.TabIndex = 5
        Me.txtFACT_Libelle.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Date :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptTypeAvoir)
        Me.Panel1.Controls.Add(Me.OptTypeFacture)
        Me.Panel1.Location = New System.Drawing.Point(114, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 23)
        Me.Panel1.TabIndex = 2
        '
        'OptTypeAvoir
        '
        Me.OptTypeAvoir.Location = New System.Drawing.Point(72, 3)
        Me.OptTypeAvoir.Name = "OptTypeAvoir"
        Me.OptTypeAvoir.Size = New System.Drawing.Size(55, 18)
        Me.OptTypeAvoir.TabIndex = 4
        Me.OptTypeAvoir.Text = "Avoir"
        '
        'OptTypeFacture
        '
        Me.OptTypeFacture.Checked = True
        Me.OptTypeFacture.Location = New System.Drawing.Point(0, 3)
        Me.OptTypeFacture.Name = "OptTypeFacture"
        Me.OptTypeFacture.Size = New System.Drawing.Size(77, 18)
        Me.OptTypeFacture.TabIndex = 3
        Me.OptTypeFacture.TabStop = True
        Me.OptTypeFacture.Text = "Facture"
        '
        'cmbFACT_TVA
        '
        Me.cmbFACT_TVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFACT_TVA.Location = New System.Drawing.Point(192, 156)
        Me.cmbFACT_TVA.Name = "cmbFACT_TVA"
        Me.cmbFACT_TVA.Size = New System.Drawing.Size(174, 21)
        Me.cmbFACT_TVA.TabIndex = 153
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Libellé :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFACT_Remarque
        '
        Me.txtFACT_Remarque.Argument = Nothing
        Me.txtFACT_Remarque.Location = New System.Drawing.Point(114, 186)
        Me.txtFACT_Remarque.MaxLength = 100
        Me.txtFACT_Remarque.Name = "txtFACT_Remarque"
        Me.txtFACT_Remarque.Size = New System.Drawing.Size(284, 20)
        Me.txtFACT_Remarque.TabIndex = 9
        Me.txtFACT_Remarque.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cldFACT_Date
        '
        Me.cldFACT_Date.Location = New System.Drawing.Point(114, 49)
        Me.cldFACT_Date.Name = "cldFACT_Date"
        Me.cldFACT_Date.Size = New System.Drawing.Size(218, 20)
        Me.cldFACT_Date.TabIndex = 1
        '
        'cmbFACT_Regl
        '
        Me.cmbFACT_Regl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFACT_Regl.Location = New System.Drawing.Point(114, 104)
        Me.cmbFACT_Regl.Name = "cmbFACT_Regl"
        Me.cmbFACT_Regl.Size = New System.Drawing.Size(252, 21)
        Me.cmbFACT_Regl.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(14, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "Remarque :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptTVADefaut
        '
        Me.OptTVADefaut.Checked = True
        Me.OptTVADefaut.Location = New System.Drawing.Point(114, 132)
        Me.OptTVADefaut.Name = "OptTVADefaut"
        Me.OptTVADefaut.Size = New System.Drawing.Size(192, 18)
        Me.OptTVADefaut.TabIndex = 7
        Me.OptTVADefaut.TabStop = True
        Me.OptTVADefaut.Text = "Utiliser les taux par défaut"
        '
        'lblTVA
        '
        Me.lblTVA.AutoSize = True
        Me.lblTVA.ForeColor = System.Drawing.Color.Navy
        Me.lblTVA.Location = New System.Drawing.Point(12, 133)
        Me.lblTVA.Name = "lblTVA"
        Me.lblTVA.Size = New System.Drawing.Size(25, 13)
        Me.lblTVA.TabIndex = 150
        Me.lblTVA.Text = "<> :"
        Me.lblTVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFACT_Tva
        '
        Me.cmdFACT_Tva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFACT_Tva.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFACT_Tva.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFACT_Tva.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFACT_Tva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFACT_Tva.ImageBouton = CType(resources.GetObject("cmdFACT_Tva.ImageBouton"), System.Drawing.Image)
        Me.cmdFACT_Tva.Location = New System.Drawing.Point(372, 156)
        Me.cmdFACT_Tva.Name = "cmdFACT_Tva"
        Me.cmdFACT_Tva.Size = New System.Drawing.Size(22, 22)
        Me.cmdFACT_Tva.TabIndex = 162
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFACT_Tva, "Gestion des taxes")
        Me.cmdFACT_Tva.ToolTipText = "Taxes"
        '
        'OptTVAForcer
        '
        Me.OptTVAForcer.Location = New System.Drawing.Point(114, 158)
        Me.OptTVAForcer.Name = "OptTVAForcer"
        Me.OptTVAForcer.Size = New System.Drawing.Size(60, 19)
        Me.OptTVAForcer.TabIndex = 8
        Me.OptTVAForcer.Text = "Forcé"
        Me.OptTVAForcer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdFACT_MRegl
        '
        Me.cmdFACT_MRegl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFACT_MRegl.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFACT_MRegl.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFACT_MRegl.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFACT_MRegl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFACT_MRegl.ImageBouton = CType(resources.GetObject("cmdFACT_MRegl.ImageBouton"), System.Drawing.Image)
        Me.cmdFACT_MRegl.Location = New System.Drawing.Point(372, 104)
        Me.cmdFACT_MRegl.Name = "cmdFACT_MRegl"
        Me.cmdFACT_MRegl.Size = New System.Drawing.Size(22, 22)
        Me.cmdFACT_MRegl.TabIndex = 161
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFACT_MRegl, "Ajouter un mode de reglement")
        Me.cmdFACT_MRegl.ToolTipText = "Mode de reglement"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Règlement :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdReferenceDescendre
        '
        Me.CmdReferenceDescendre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReferenceDescendre.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceDescendre.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceDescendre.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceDescendre.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceDescendre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceDescendre.ImageBouton = CType(resources.GetObject("CmdReferenceDescendre.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceDescendre.Location = New System.Drawing.Point(910, 162)
        Me.CmdReferenceDescendre.Name = "CmdReferenceDescendre"
        Me.CmdReferenceDescendre.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceDescendre.TabIndex = 54
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceDescendre, "Descendre la référence d'un cran")
        Me.CmdReferenceDescendre.ToolTipText = "Descendre la référence d'un cran"
        '
        'CmdReferenceAjouter
        '
        Me.CmdReferenceAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReferenceAjouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceAjouter.ImageBouton = CType(resources.GetObject("CmdReferenceAjouter.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceAjouter.Location = New System.Drawing.Point(910, 29)
        Me.CmdReferenceAjouter.Name = "CmdReferenceAjouter"
        Me.CmdReferenceAjouter.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceAjouter.TabIndex = 53
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceAjouter, "Ajouter une référence")
        Me.CmdReferenceAjouter.ToolTipText = "Ajouter une référence"
        '
        'CmdReferenceSupprimer
        '
        Me.CmdReferenceSupprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReferenceSupprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceSupprimer.ImageBouton = CType(resources.GetObject("CmdReferenceSupprimer.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceSupprimer.Location = New System.Drawing.Point(910, 87)
        Me.CmdReferenceSupprimer.Name = "CmdReferenceSupprimer"
        Me.CmdReferenceSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceSupprimer.TabIndex = 52
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceSupprimer, "Supprimer une référence")
        Me.CmdReferenceSupprimer.ToolTipText = "Supprimer une référence"
        '
        'TabReference
        '
        Me.TabReference.AllowDelete = True
        Me.TabReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabReference.AutoClipboard = True
        Me.TabReference.BackColor = System.Drawing.Color.White
        Me.TabReference.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabReference.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabReference.BackColorFixed = System.Drawing.Color.Silver
        Me.TabReference.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabReference.Cols = 3
        Me.TabReference.ColumnInfo = resources.GetString("TabReference.ColumnInfo")
        Me.TabReference.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabReference.ExtendLastCol = True
        Me.TabReference.FixedCols = 0
        Me.TabReference.ForeColor = System.Drawing.Color.Black
        Me.TabReference.ForeColorFixed = System.Drawing.Color.Black
        Me.TabReference.ForeColorSel = System.Drawing.Color.White
        Me.TabReference.GridColor = System.Drawing.Color.Silver
        Me.TabReference.GridColorFixed = System.Drawing.Color.Black
        Me.TabReference.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabReference.Location = New System.Drawing.Point(420, 29)
        Me.TabReference.Name = "TabReference"
        Me.TabReference.NodeClosedPicture = Nothing
        Me.TabReference.NodeOpenPicture = Nothing
        Me.TabReference.OutlineCol = -1
        Me.TabReference.Rows = 1
        Me.TabReference.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabReference.Size = New System.Drawing.Size(487, 161)
        Me.TabReference.StyleInfo = resources.GetString("TabReference.StyleInfo")
        Me.TabReference.TabIndex = 51
        Me.TabReference.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexGroupBox4
        '
        Me.AllarexGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox4.AutoSize = True
        Me.AllarexGroupBox4.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox4.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox4.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox4.Location = New System.Drawing.Point(408, 12)
        Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
        Me.AllarexGroupBox4.Nom = "Références"
        Me.AllarexGroupBox4.Size = New System.Drawing.Size(535, 190)
        Me.AllarexGroupBox4.TabIndex = 8
        '
        'ImageList_Small
        '
        Me.ImageList_Small.ImageStream = CType(resources.GetObject("ImageList_Small.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Small.TransparentColor = System.Drawing.Color.White
        Me.ImageList_Small.Images.SetKeyName(0, "Tab_Actif_Small.png")
        Me.ImageList_Small.Images.SetKeyName(1, "Tab_Inactif_small.png")
        '
        'Panel_Corp
        '
        Me.Panel_Corp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Corp.Controls.Add(Me.TabCorp)
        Me.Panel_Corp.Controls.Add(Me.cmdforcage)
        Me.Panel_Corp.Controls.Add(Me.Label17)
        Me.Panel_Corp.Controls.Add(Me.cmdCoeff)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Descendre)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Monter)
        Me.Panel_Corp.Controls.Add(Me.Label9)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Enregistrer_Modele)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Ouvrir_Modele)
        Me.Panel_Corp.Controls.Add(Me.Label8)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Inserer_Ligne)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Ligne_Effacer)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Supprimer_Ligne)
        Me.Panel_Corp.Controls.Add(Me.cmdCorp_Ajouter_Ligne)
        Me.Panel_Corp.Location = New System.Drawing.Point(12, 87)
        Me.Panel_Corp.Name = "Panel_Corp"
        Me.Panel_Corp.Size = New System.Drawing.Size(949, 416)
        Me.Panel_Corp.TabIndex = 148
        '
        'TabCorp
        '
        Me.TabCorp.AllowAddNew = True
        Me.TabCorp.AllowDelete = True
        Me.TabCorp.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.flexResizeBoth
        Me.TabCorp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCorp.AutoClipboard = True
        Me.TabCorp.BackColor = System.Drawing.Color.White
        Me.TabCorp.BackColorAlternate = System.Drawing.Color.White
        Me.TabCorp.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabCorp.BackColorFixed = System.Drawing.Color.Silver
        Me.TabCorp.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabCorp.Cols = 1
        Me.TabCorp.ColumnInfo = "1,0,0,0,0,85,Columns:"
        Me.TabCorp.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabCorp.ExtendLastCol = True
        Me.TabCorp.FixedCols = 0
        Me.TabCorp.ForeColor = System.Drawing.Color.Black
        Me.TabCorp.ForeColorFixed = System.Drawing.Color.Black
        Me.TabCorp.ForeColorSel = System.Drawing.Color.White
        Me.TabCorp.GridColor = System.Drawing.Color.Silver
        Me.TabCorp.GridColorFixed = System.Drawing.Color.Black
        Me.TabCorp.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabCorp.Location = New System.Drawing.Point(6, 6)
        Me.TabCorp.Name = "TabCorp"
        Me.TabCorp.NodeClosedPicture = Nothing
        Me.TabCorp.NodeOpenPicture = Nothing
        Me.TabCorp.OutlineCol = -1
        Me.TabCorp.Rows = 2
        Me.TabCorp.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.TabCorp.Size = New System.Drawing.Size(937, 376)
        Me.TabCorp.StyleInfo = resources.GetString("TabCorp.StyleInfo")
        Me.TabCorp.TabIndex = 81
        Me.TabCorp.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdforcage
        '
        Me.cmdforcage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdforcage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdforcage.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdforcage.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdforcage.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdforcage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdforcage.ImageBouton = CType(resources.GetObject("cmdforcage.ImageBouton"), System.Drawing.Image)
        Me.cmdforcage.Location = New System.Drawing.Point(498, 388)
        Me.cmdforcage.Name = "cmdforcage"
        Me.cmdforcage.Size = New System.Drawing.Size(18, 18)
        Me.cmdforcage.TabIndex = 96
        Me.C1SuperTooltip1.SetToolTip(Me.cmdforcage, "Forcer les valeurs de la ligne sélectionnée")
        Me.cmdforcage.ToolTipText = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(420, 388)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 23)
        Me.Label17.TabIndex = 95
        Me.Label17.Text = "Outils :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCoeff
        '
        Me.cmdCoeff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCoeff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCoeff.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCoeff.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCoeff.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCoeff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCoeff.ImageBouton = CType(resources.GetObject("cmdCoeff.ImageBouton"), System.Drawing.Image)
        Me.cmdCoeff.Location = New System.Drawing.Point(468, 388)
        Me.cmdCoeff.Name = "cmdCoeff"
        Me.cmdCoeff.Size = New System.Drawing.Size(18, 18)
        Me.cmdCoeff.TabIndex = 94
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCoeff, "Coefficienter le détail")
        Me.cmdCoeff.ToolTipText = ""
        '
        'cmdCorp_Descendre
        '
        Me.cmdCorp_Descendre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Descendre.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Descendre.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Descendre.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Descendre.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Descendre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Descendre.ImageBouton = CType(resources.GetObject("cmdCorp_Descendre.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Descendre.Location = New System.Drawing.Point(270, 388)
        Me.cmdCorp_Descendre.Name = "cmdCorp_Descendre"
        Me.cmdCorp_Descendre.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Descendre.TabIndex = 91
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Descendre, "Descendre la ligne d'un cran")
        Me.cmdCorp_Descendre.ToolTipText = ""
        '
        'cmdCorp_Monter
        '
        Me.cmdCorp_Monter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Monter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Monter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Monter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Monter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Monter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Monter.ImageBouton = CType(resources.GetObject("cmdCorp_Monter.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Monter.Location = New System.Drawing.Point(234, 388)
        Me.cmdCorp_Monter.Name = "cmdCorp_Monter"
        Me.cmdCorp_Monter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Monter.TabIndex = 90
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Monter, "Monter la ligne d'un cran")
        Me.cmdCorp_Monter.ToolTipText = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(6, 388)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 26)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Mise en page :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCorp_Enregistrer_Modele
        '
        Me.cmdCorp_Enregistrer_Modele.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Enregistrer_Modele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Enregistrer_Modele.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Enregistrer_Modele.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Enregistrer_Modele.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Enregistrer_Modele.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Enregistrer_Modele.ImageBouton = CType(resources.GetObject("cmdCorp_Enregistrer_Modele.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Enregistrer_Modele.Location = New System.Drawing.Point(390, 388)
        Me.cmdCorp_Enregistrer_Modele.Name = "cmdCorp_Enregistrer_Modele"
        Me.cmdCorp_Enregistrer_Modele.Size = New System.Drawing.Size(18, 18)
        Me.cmdCorp_Enregistrer_Modele.TabIndex = 88
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Enregistrer_Modele, "Enregistrer ce détail comme modèle")
        Me.cmdCorp_Enregistrer_Modele.ToolTipText = ""
        '
        'cmdCorp_Ouvrir_Modele
        '
        Me.cmdCorp_Ouvrir_Modele.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Ouvrir_Modele.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Ouvrir_Modele.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Ouvrir_Modele.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Ouvrir_Modele.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Ouvrir_Modele.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Ouvrir_Modele.ImageBouton = CType(resources.GetObject("cmdCorp_Ouvrir_Modele.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Ouvrir_Modele.Location = New System.Drawing.Point(360, 388)
        Me.cmdCorp_Ouvrir_Modele.Name = "cmdCorp_Ouvrir_Modele"
        Me.cmdCorp_Ouvrir_Modele.Size = New System.Drawing.Size(18, 18)
        Me.cmdCorp_Ouvrir_Modele.TabIndex = 87
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Ouvrir_Modele, "Ouvrir un modèle de détail")
        Me.cmdCorp_Ouvrir_Modele.ToolTipText = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(300, 388)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 26)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "Modèle :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCorp_Inserer_Ligne
        '
        Me.cmdCorp_Inserer_Ligne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Inserer_Ligne.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Inserer_Ligne.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Inserer_Ligne.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Inserer_Ligne.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Inserer_Ligne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Inserer_Ligne.ImageBouton = CType(resources.GetObject("cmdCorp_Inserer_Ligne.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Inserer_Ligne.Location = New System.Drawing.Point(138, 388)
        Me.cmdCorp_Inserer_Ligne.Name = "cmdCorp_Inserer_Ligne"
        Me.cmdCorp_Inserer_Ligne.Size = New System.Drawing.Size(18, 18)
        Me.cmdCorp_Inserer_Ligne.TabIndex = 85
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Inserer_Ligne, "Insérer une ligne")
        Me.cmdCorp_Inserer_Ligne.ToolTipText = ""
        '
        'cmdCorp_Ligne_Effacer
        '
        Me.cmdCorp_Ligne_Effacer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Ligne_Effacer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Ligne_Effacer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Ligne_Effacer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Ligne_Effacer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Ligne_Effacer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Ligne_Effacer.ImageBouton = CType(resources.GetObject("cmdCorp_Ligne_Effacer.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Ligne_Effacer.Location = New System.Drawing.Point(204, 388)
        Me.cmdCorp_Ligne_Effacer.Name = "cmdCorp_Ligne_Effacer"
        Me.cmdCorp_Ligne_Effacer.Size = New System.Drawing.Size(18, 18)
        Me.cmdCorp_Ligne_Effacer.TabIndex = 84
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Ligne_Effacer, "Effacer une ligne")
        Me.cmdCorp_Ligne_Effacer.ToolTipText = ""
        '
        'cmdCorp_Supprimer_Ligne
        '
        Me.cmdCorp_Supprimer_Ligne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Supprimer_Ligne.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Supprimer_Ligne.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Supprimer_Ligne.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Supprimer_Ligne.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Supprimer_Ligne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Supprimer_Ligne.ImageBouton = CType(resources.GetObject("cmdCorp_Supprimer_Ligne.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Supprimer_Ligne.Location = New System.Drawing.Point(168, 388)
        Me.cmdCorp_Supprimer_Ligne.Name = "cmdCorp_Supprimer_Ligne"
        Me.cmdCorp_Supprimer_Ligne.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Supprimer_Ligne.TabIndex = 83
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Supprimer_Ligne, "Supprimer une ligne")
        Me.cmdCorp_Supprimer_Ligne.ToolTipText = ""
        '
        'cmdCorp_Ajouter_Ligne
        '
        Me.cmdCorp_Ajouter_Ligne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCorp_Ajouter_Ligne.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCorp_Ajouter_Ligne.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCorp_Ajouter_Ligne.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCorp_Ajouter_Ligne.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCorp_Ajouter_Ligne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCorp_Ajouter_Ligne.ImageBouton = CType(resources.GetObject("cmdCorp_Ajouter_Ligne.ImageBouton"), System.Drawing.Image)
        Me.cmdCorp_Ajouter_Ligne.Location = New System.Drawing.Point(102, 388)
        Me.cmdCorp_Ajouter_Ligne.Name = "cmdCorp_Ajouter_Ligne"
        Me.cmdCorp_Ajouter_Ligne.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Ajouter_Ligne.TabIndex = 82
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Ajouter_Ligne, "Ajouter une ligne")
        Me.cmdCorp_Ajouter_Ligne.ToolTipText = ""
        '
        'ImageListCorp
        '
        Me.ImageListCorp.ImageStream = CType(resources.GetObject("ImageListCorp.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListCorp.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListCorp.Images.SetKeyName(0, "")
        Me.ImageListCorp.Images.SetKeyName(1, "")
        Me.ImageListCorp.Images.SetKeyName(2, "")
        Me.ImageListCorp.Images.SetKeyName(3, "")
        Me.ImageListCorp.Images.SetKeyName(4, "")
        Me.ImageListCorp.Images.SetKeyName(5, "")
        Me.ImageListCorp.Images.SetKeyName(6, "")
        Me.ImageListCorp.Images.SetKeyName(7, "")
        '
        'TabPIED_TVA
        '
        Me.TabPIED_TVA.AllowBigSelection = False
        Me.TabPIED_TVA.AllowSelection = False
        Me.TabPIED_TVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPIED_TVA.AutoClipboard = True
        Me.TabPIED_TVA.BackColor = System.Drawing.Color.White
        Me.TabPIED_TVA.BackColorAlternate = System.Drawing.Color.White
        Me.TabPIED_TVA.BackColorBkg = System.Drawing.Color.White
        Me.TabPIED_TVA.BackColorFixed = System.Drawing.Color.Silver
        Me.TabPIED_TVA.BackColorSel = System.Drawing.Color.White
        Me.TabPIED_TVA.Cols = 3
        Me.TabPIED_TVA.ColumnInfo = resources.GetString("TabPIED_TVA.ColumnInfo")
        Me.TabPIED_TVA.ExtendLastCol = True
        Me.TabPIED_TVA.FixedCols = 0
        Me.TabPIED_TVA.ForeColor = System.Drawing.Color.Black
        Me.TabPIED_TVA.ForeColorFixed = System.Drawing.Color.Black
        Me.TabPIED_TVA.ForeColorSel = System.Drawing.Color.Black
        Me.TabPIED_TVA.GridColor = System.Drawing.Color.Silver
        Me.TabPIED_TVA.GridColorFixed = System.Drawing.Color.Black
        Me.TabPIED_TVA.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabPIED_TVA.Location = New System.Drawing.Point(13, 526)
        Me.TabPIED_TVA.Name = "TabPIED_TVA"
        Me.TabPIED_TVA.NodeClosedPicture = Nothing
        Me.TabPIED_TVA.NodeOpenPicture = Nothing
        Me.TabPIED_TVA.OutlineCol = -1
        Me.TabPIED_TVA.Rows = 1
        Me.TabPIED_TVA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TabPIED_TVA.ShowErrors = True
        Me.TabPIED_TVA.Size = New System.Drawing.Size(234, 123)
        Me.TabPIED_TVA.StyleInfo = resources.GetString("TabPIED_TVA.StyleInfo")
        Me.TabPIED_TVA.TabIndex = 149
        Me.TabPIED_TVA.TreeColor = System.Drawing.Color.DarkGray
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(271, 532)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 17)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Total HT Brut :"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(271, 636)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Total HT Net :"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(619, 526)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 18)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "Total TVA :"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(619, 549)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 18)
        Me.Label13.TabIndex = 154
        Me.Label13.Text = "Total TTC :"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(619, 636)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 17)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "Net à payer :"
        '
        'TabHT
        '
        Me.TabHT.AllowDelete = True
        Me.TabHT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabHT.AutoClipboard = True
        Me.TabHT.BackColor = System.Drawing.Color.White
        Me.TabHT.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabHT.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabHT.BackColorFixed = System.Drawing.Color.Silver
        Me.TabHT.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabHT.Cols = 3
        Me.TabHT.ColumnInfo = resources.GetString("TabHT.ColumnInfo")
        Me.TabHT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabHT.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabHT.ExtendLastCol = True
        Me.TabHT.FixedCols = 0
        Me.TabHT.ForeColor = System.Drawing.Color.Black
        Me.TabHT.ForeColorFixed = System.Drawing.Color.Black
        Me.TabHT.ForeColorSel = System.Drawing.Color.White
        Me.TabHT.GridColor = System.Drawing.Color.Silver
        Me.TabHT.GridColorFixed = System.Drawing.Color.Black
        Me.TabHT.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabHT.Location = New System.Drawing.Point(271, 549)
        Me.TabHT.Name = "TabHT"
        Me.TabHT.NodeClosedPicture = Nothing
        Me.TabHT.NodeOpenPicture = Nothing
        Me.TabHT.OutlineCol = -1
        Me.TabHT.Rows = 2
        Me.TabHT.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabHT.Size = New System.Drawing.Size(318, 81)
        Me.TabHT.StyleInfo = resources.GetString("TabHT.StyleInfo")
        Me.TabHT.TabIndex = 156
        Me.C1SuperTooltip1.SetToolTip(Me.TabHT, resources.GetString("TabHT.ToolTip"))
        Me.TabHT.TreeColor = System.Drawing.Color.DarkGray
        '
        'TabTTC
        '
        Me.TabTTC.AllowDelete = True
        Me.TabTTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabTTC.AutoClipboard = True
        Me.TabTTC.BackColor = System.Drawing.Color.White
        Me.TabTTC.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabTTC.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabTTC.BackColorFixed = System.Drawing.Color.Silver
        Me.TabTTC.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabTTC.Cols = 3
        Me.TabTTC.ColumnInfo = resources.GetString("TabTTC.ColumnInfo")
        Me.TabTTC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabTTC.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabTTC.ExtendLastCol = True
        Me.TabTTC.FixedCols = 0
        Me.TabTTC.ForeColor = System.Drawing.Color.Black
        Me.TabTTC.ForeColorFixed = System.Drawing.Color.Black
        Me.TabTTC.ForeColorSel = System.Drawing.Color.White
        Me.TabTTC.GridColor = System.Drawing.Color.Silver
        Me.TabTTC.GridColorFixed = System.Drawing.Color.Black
        Me.TabTTC.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabTTC.Location = New System.Drawing.Point(619, 567)
        Me.TabTTC.Name = "TabTTC"
        Me.TabTTC.NodeClosedPicture = Nothing
        Me.TabTTC.NodeOpenPicture = Nothing
        Me.TabTTC.OutlineCol = -1
        Me.TabTTC.Rows = 2
        Me.TabTTC.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabTTC.Size = New System.Drawing.Size(318, 63)
        Me.TabTTC.StyleInfo = resources.GetString("TabTTC.StyleInfo")
        Me.TabTTC.TabIndex = 157
        Me.C1SuperTooltip1.SetToolTip(Me.TabTTC, resources.GetString("TabTTC.ToolTip"))
        Me.TabTTC.TreeColor = System.Drawing.Color.DarkGray
        '
        'lblTot_HTBrut
        '
        Me.lblTot_HTBrut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_HTBrut.Location = New System.Drawing.Point(367, 532)
        Me.lblTot_HTBrut.Name = "lblTot_HTBrut"
        Me.lblTot_HTBrut.Size = New System.Drawing.Size(216, 17)
        Me.lblTot_HTBrut.TabIndex = 162
        Me.lblTot_HTBrut.Text = "000p"
        Me.lblTot_HTBrut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblTot_HTnet
        '
        Me.lblTot_HTnet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_HTnet.Location = New System.Drawing.Point(361, 636)
        Me.lblTot_HTnet.Name = "lblTot_HTnet"
        Me.lblTot_HTnet.Size = New System.Drawing.Size(222, 17)
        Me.lblTot_HTnet.TabIndex = 163
        Me.lblTot_HTnet.Text = "000p"
        Me.lblTot_HTnet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTot_TVA
        '
        Me.lblTot_TVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TVA.Location = New System.Drawing.Point(715, 526)
        Me.lblTot_TVA.Name = "lblTot_TVA"
        Me.lblTot_TVA.Size = New System.Drawing.Size(216, 18)
        Me.lblTot_TVA.TabIndex = 164
        Me.lblTot_TVA.Text = "000p"
        Me.lblTot_TVA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTot_TTCBrut
        '
        Me.lblTot_TTCBrut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TTCBrut.Location = New System.Drawing.Point(715, 549)
        Me.lblTot_TTCBrut.Name = "lblTot_TTCBrut"
        Me.lblTot_TTCBrut.Size = New System.Drawing.Size(216, 18)
        Me.lblTot_TTCBrut.TabIndex = 165
        Me.lblTot_TTCBrut.Text = "000p"
        Me.lblTot_TTCBrut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFACT_ID
        '
        Me.lblFACT_ID.Location = New System.Drawing.Point(64, 665)
        Me.lblFACT_ID.Name = "lblFACT_ID"
        Me.lblFACT_ID.Size = New System.Drawing.Size(120, 27)
        Me.lblFACT_ID.TabIndex = 170
        Me.lblFACT_ID.Text = "0"
        Me.lblFACT_ID.Visible = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdTTC_Ajouter
        '
        Me.cmdTTC_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTTC_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdTTC_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdTTC_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdTTC_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdTTC_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTTC_Ajouter.ImageBouton = CType(resources.GetObject("cmdTTC_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdTTC_Ajouter.Location = New System.Drawing.Point(937, 567)
        Me.cmdTTC_Ajouter.Name = "cmdTTC_Ajouter"
        Me.cmdTTC_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdTTC_Ajouter.TabIndex = 161
        Me.C1SuperTooltip1.SetToolTip(Me.cmdTTC_Ajouter, "Ajouter une ligne dans le total TTC")
        Me.cmdTTC_Ajouter.ToolTipText = ""
        '
        'cmdTTC_Supprimer
        '
        Me.cmdTTC_Supprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTTC_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdTTC_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdTTC_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdTTC_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdTTC_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTTC_Supprimer.ImageBouton = CType(resources.GetObject("cmdTTC_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdTTC_Supprimer.Location = New System.Drawing.Point(937, 596)
        Me.cmdTTC_Supprimer.Name = "cmdTTC_Supprimer"
        Me.cmdTTC_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdTTC_Supprimer.TabIndex = 160
        Me.C1SuperTooltip1.SetToolTip(Me.cmdTTC_Supprimer, "Supprimer une ligne dans le total TTC")
        Me.cmdTTC_Supprimer.ToolTipText = ""
        '
        'cmdHT_Ajouter
        '
        Me.cmdHT_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHT_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdHT_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdHT_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdHT_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdHT_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdHT_Ajouter.ImageBouton = CType(resources.GetObject("cmdHT_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdHT_Ajouter.Location = New System.Drawing.Point(589, 549)
        Me.cmdHT_Ajouter.Name = "cmdHT_Ajouter"
        Me.cmdHT_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdHT_Ajouter.TabIndex = 159
        Me.C1SuperTooltip1.SetToolTip(Me.cmdHT_Ajouter, "Ajouter une ligne dans le total HT")
        Me.cmdHT_Ajouter.ToolTipText = ""
        '
        'cmdHT_Supprimer
        '
        Me.cmdHT_Supprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHT_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdHT_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdHT_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdHT_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdHT_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdHT_Supprimer.ImageBouton = CType(resources.GetObject("cmdHT_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdHT_Supprimer.Location = New System.Drawing.Point(589, 578)
        Me.cmdHT_Supprimer.Name = "cmdHT_Supprimer"
        Me.cmdHT_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdHT_Supprimer.TabIndex = 158
        Me.C1SuperTooltip1.SetToolTip(Me.cmdHT_Supprimer, "Supprimer une ligne dans le total HT")
        Me.cmdHT_Supprimer.ToolTipText = ""
        '
        'cmdTab_EnTete
        '
        Me.cmdTab_EnTete.BackColor = System.Drawing.Color.White
        Me.cmdTab_EnTete.BackgroundImage = CType(resources.GetObject("cmdTab_EnTete.BackgroundImage"), System.Drawing.Image)
        Me.cmdTab_EnTete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTab_EnTete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTab_EnTete.FlatAppearance.BorderSize = 0
        Me.cmdTab_EnTete.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdTab_EnTete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdTab_EnTete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdTab_EnTete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTab_EnTete.ForeColor = System.Drawing.Color.White
        Me.cmdTab_EnTete.Location = New System.Drawing.Point(13, 59)
        Me.cmdTab_EnTete.Name = "cmdTab_EnTete"
        Me.cmdTab_EnTete.Size = New System.Drawing.Size(146, 26)
        Me.cmdTab_EnTete.TabIndex = 171
        Me.cmdTab_EnTete.Text = "En-tête"
        Me.cmdTab_EnTete.UseVisualStyleBackColor = False
        '
        'cmdTab_corp
        '
        Me.cmdTab_corp.BackColor = System.Drawing.Color.White
        Me.cmdTab_corp.BackgroundImage = CType(resources.GetObject("cmdTab_corp.BackgroundImage"), System.Drawing.Image)
        Me.cmdTab_corp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTab_corp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTab_corp.FlatAppearance.BorderSize = 0
        Me.cmdTab_corp.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cmdTab_corp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.cmdTab_corp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdTab_corp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTab_corp.ForeColor = System.Drawing.Color.Black
        Me.cmdTab_corp.Location = New System.Drawing.Point(165, 59)
        Me.cmdTab_corp.Name = "cmdTab_corp"
        Me.cmdTab_corp.Size = New System.Drawing.Size(146, 26)
        Me.cmdTab_corp.TabIndex = 172
        Me.cmdTab_corp.Text = "Corp - Détails"
        Me.cmdTab_corp.UseVisualStyleBackColor = False
        '
        'cmdAjouter
        '
        Me.cmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAjouter.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAjouter.CommandArgument = Nothing
        Me.cmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAjouter.Location = New System.Drawing.Point(781, 665)
        Me.cmdAjouter.Name = "cmdAjouter"
        Me.cmdAjouter.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAjouter.Picture_File = CType(resources.GetObject("cmdAjouter.Picture_File"), System.Drawing.Image)
        Me.cmdAjouter.Size = New System.Drawing.Size(86, 37)
        Me.cmdAjouter.TabIndex = 169
        Me.cmdAjouter.Texte = "Ajouter"
        Me.cmdAjouter.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAjouter.ToolTipText = Nothing
        '
        'CmdModifier
        '
        Me.CmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(781, 665)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(86, 37)
        Me.CmdModifier.TabIndex = 168
        Me.CmdModifier.Texte = "Modifier"
        Me.CmdModifier.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAnnuler.Location = New System.Drawing.Point(877, 665)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(86, 37)
        Me.cmdAnnuler.TabIndex = 167
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'GrpPIED_TVA
        '
        Me.GrpPIED_TVA.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.GrpPIED_TVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPIED_TVA.AutoSize = True
        Me.GrpPIED_TVA.BackColor = System.Drawing.Color.White
        Me.GrpPIED_TVA.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GrpPIED_TVA.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.GrpPIED_TVA.Location = New System.Drawing.Point(1, 509)
        Me.GrpPIED_TVA.Name = "GrpPIED_TVA"
        Me.GrpPIED_TVA.Nom = "Tva "
        Me.GrpPIED_TVA.Size = New System.Drawing.Size(258, 150)
        Me.GrpPIED_TVA.TabIndex = 146
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.lblTot_TTCNet)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(259, 509)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Récapitulatifs "
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(714, 150)
        Me.AllarexGroupBox2.TabIndex = 150
        '
        'lblTot_TTCNet
        '
        Me.lblTot_TTCNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TTCNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot_TTCNet.Location = New System.Drawing.Point(456, 127)
        Me.lblTot_TTCNet.Name = "lblTot_TTCNet"
        Me.lblTot_TTCNet.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lblTot_TTCNet.Size = New System.Drawing.Size(216, 17)
        Me.lblTot_TTCNet.TabIndex = 166
        Me.lblTot_TTCNet.Text = "000p"
        Me.lblTot_TTCNet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 75)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(972, 434)
        Me.AllarexGroupBox1.TabIndex = 141
        '
        'frmFACT_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(972, 711)
        Me.Controls.Add(Me.cmdTab_corp)
        Me.Controls.Add(Me.lblFACT_ID)
        Me.Controls.Add(Me.cmdTab_EnTete)
        Me.Controls.Add(Me.cmdAjouter)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.cmdTTC_Ajouter)
        Me.Controls.Add(Me.cmdTTC_Supprimer)
        Me.Controls.Add(Me.cmdHT_Ajouter)
        Me.Controls.Add(Me.cmdHT_Supprimer)
        Me.Controls.Add(Me.TabTTC)
        Me.Controls.Add(Me.TabHT)
        Me.Controls.Add(Me.TabPIED_TVA)
        Me.Controls.Add(Me.GrpPIED_TVA)
        Me.Controls.Add(Me.lblTot_TTCBrut)
        Me.Controls.Add(Me.lblTot_TVA)
        Me.Controls.Add(Me.lblTot_HTnet)
        Me.Controls.Add(Me.lblTot_HTBrut)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.Controls.Add(Me.Panel_Entete)
        Me.Controls.Add(Me.Panel_Corp)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmFACT_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Entete.ResumeLayout(False)
        Me.Panel_Entete.PerformLayout()
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        Me.AllarexGroupBox5.ResumeLayout(False)
        Me.AllarexGroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.TabReference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Corp.ResumeLayout(False)
        CType(Me.TabCorp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPIED_TVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabTTC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
