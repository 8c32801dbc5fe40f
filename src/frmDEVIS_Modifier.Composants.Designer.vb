Partial Class frmDEVIS_Modifier
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDEVIS_Modifier))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel_Entete = New System.Windows.Forms.Panel()
        Me.cmdTab_Info_Legal = New System.Windows.Forms.Button()
        Me.AllarexGroupBox7 = New PrileTor.AllarexGroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cldACCORD_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.optAccord_Refuse = New System.Windows.Forms.RadioButton()
        Me.optACCORD_Accepte = New System.Windows.Forms.RadioButton()
        Me.optACCORD_Attente = New System.Windows.Forms.RadioButton()
        Me.cmdTab_Commentaire_Perso = New System.Windows.Forms.Button()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.lblCLIENT_TVAIntra = New System.Windows.Forms.Label()
        Me.txtDEVIS_Client_Adresse = New PrileTor.AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCLIENT_Num = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDEVIS_Client_Nom = New PrileTor.AllarexTexteBox()
        Me.lblCLIENT_ID = New System.Windows.Forms.Label()
        Me.cmdClient_Selectionner = New PrileTor.AllarexBoutonPopup()
        Me.chkCLIENT_Save = New System.Windows.Forms.CheckBox()
        Me.cmdClient_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdDEVIS_Client_Modifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdTab_Commentaire_Client = New System.Windows.Forms.Button()
        Me.cmdReference_Modifier = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceMonter = New PrileTor.AllarexBoutonPopup()
        Me.txtDEVIS_Commentaire_Client = New PrileTor.AllarexTexteBox()
        Me.txtDEVIS_Commentaire_Perso = New PrileTor.AllarexTexteBox()
        Me.txtDEVIS_Info_Legal = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox6 = New PrileTor.AllarexGroupBox()
        Me.AllarexGroupBox5 = New PrileTor.AllarexGroupBox()
        Me.lblTVA = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDEVIS_Libelle = New PrileTor.AllarexTexteBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OptTypeCommande = New System.Windows.Forms.RadioButton()
        Me.OptTypeDevis = New System.Windows.Forms.RadioButton()
        Me.cmdPROJET_TYPE_ID = New System.Windows.Forms.LinkLabel()
        Me.txtDEVIS_Num = New PrileTor.AllarexTexteBox()
        Me.txtDEVIS_Remarque = New PrileTor.AllarexTexteBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbDEVIS_Regl = New System.Windows.Forms.ComboBox()
        Me.OptTVADefaut = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OptTVAForcer = New System.Windows.Forms.RadioButton()
        Me.cmbDEVIS_TVA = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDEVIS_Tva = New PrileTor.AllarexBoutonPopup()
        Me.cldDEVIS_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdDEVIS_MRegl = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceDescendre = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceAjouter = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceSupprimer = New PrileTor.AllarexBoutonPopup()
        Me.TabReference = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexGroupBox4 = New PrileTor.AllarexGroupBox()
        Me.ImageList_Small = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel_Corp = New System.Windows.Forms.Panel()
        Me.cmdforcage = New PrileTor.AllarexBoutonPopup()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdCoeff = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Descendre = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Monter = New PrileTor.AllarexBoutonPopup()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdCorp_Enregistrer_Modele = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Ouvrir_Modele = New PrileTor.AllarexBoutonPopup()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdCorp_Inserer_Ligne = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Ligne_Effacer = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Supprimer_Ligne = New PrileTor.AllarexBoutonPopup()
        Me.cmdCorp_Ajouter_Ligne = New PrileTor.AllarexBoutonPopup()
        Me.TabCorp = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ImageListCorp = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPIED_TVA = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabHT = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.TabTTC = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.lblTot_HTBrut = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTot_HTnet = New System.Windows.Forms.Label()
        Me.lblTot_TVA = New System.Windows.Forms.Label()
        Me.lblTot_TTCBrut = New System.Windows.Forms.Label()
        Me.lblDEVIS_ID = New System.Windows.Forms.Label()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdTTC_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdHT_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdHT_Supprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdTab_corp = New System.Windows.Forms.Button()
        Me.cmdTab_EnTete = New System.Windows.Forms.Button()
        Me.cmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.CmdModifier = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.cmdTTC_Supprimer = New PrileTor.AllarexBoutonPopup()
        Me.GrpPIED_TVA = New PrileTor.AllarexGroupBox()
        Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
        Me.lblTot_TTCNet = New System.Windows.Forms.Label()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Entete.SuspendLayout()
        Me.AllarexGroupBox7.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 588)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(856, 48)
        Me.PictureBox22.TabIndex = 138
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(864, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 135
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(728, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(128, 24)
        Me.lblTitre.TabIndex = 134
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(714, 16)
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
        Me.PictureBox3.Size = New System.Drawing.Size(376, 40)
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
        Me.PictureBox2.Size = New System.Drawing.Size(856, 40)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'Panel_Entete
        '
        Me.Panel_Entete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Info_Legal)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox7)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Commentaire_Perso)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox3)
        Me.Panel_Entete.Controls.Add(Me.cmdTab_Commentaire_Client)
        Me.Panel_Entete.Controls.Add(Me.cmdReference_Modifier)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceMonter)
        Me.Panel_Entete.Controls.Add(Me.txtDEVIS_Commentaire_Client)
        Me.Panel_Entete.Controls.Add(Me.txtDEVIS_Commentaire_Perso)
        Me.Panel_Entete.Controls.Add(Me.txtDEVIS_Info_Legal)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox6)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox5)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceDescendre)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceAjouter)
        Me.Panel_Entete.Controls.Add(Me.CmdReferenceSupprimer)
        Me.Panel_Entete.Controls.Add(Me.TabReference)
        Me.Panel_Entete.Controls.Add(Me.AllarexGroupBox4)
        Me.Panel_Entete.Location = New System.Drawing.Point(10, 75)
        Me.Panel_Entete.Name = "Panel_Entete"
        Me.Panel_Entete.Size = New System.Drawing.Size(837, 378)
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
        Me.cmdTab_Info_Legal.Location = New System.Drawing.Point(649, 180)
        Me.cmdTab_Info_Legal.Name = "cmdTab_Info_Legal"
        Me.cmdTab_Info_Legal.Size = New System.Drawing.Size(117, 21)
        Me.cmdTab_Info_Legal.TabIndex = 178
        Me.cmdTab_Info_Legal.Text = "     Info légales"
        Me.cmdTab_Info_Legal.UseVisualStyleBackColor = False
        '
        'AllarexGroupBox7
        '
        Me.AllarexGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox7.AutoSize = True
        Me.AllarexGroupBox7.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox7.Controls.Add(Me.Panel2)
        Me.AllarexGroupBox7.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox7.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox7.Location = New System.Drawing.Point(369, 336)
        Me.AllarexGroupBox7.Name = "AllarexGroupBox7"
        Me.AllarexGroupBox7.Nom = "Acceptation"
        Me.AllarexGroupBox7.Size = New System.Drawing.Size(462, 40)
        Me.AllarexGroupBox7.TabIndex = 169
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.cldACCORD_Date)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.optAccord_Refuse)
        Me.Panel2.Controls.Add(Me.optACCORD_Accepte)
        Me.Panel2.Controls.Add(Me.optACCORD_Attente)
        Me.Panel2.Location = New System.Drawing.Point(12, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(431, 20)
        Me.Panel2.TabIndex = 170
        '
        'cldACCORD_Date
        '
        Me.cldACCORD_Date.Location = New System.Drawing.Point(243, 0)
        Me.cldACCORD_Date.Name = "cldACCORD_Date"
        Me.cldACCORD_Date.Size = New System.Drawing.Size(175, 20)
        Me.cldACCORD_Date.TabIndex = 58
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(219, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 20)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Le "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optAccord_Refuse
        '
        Me.optAccord_Refuse.Location = New System.Drawing.Point(155, 0)
        Me.optAccord_Refuse.Name = "optAccord_Refuse"
        Me.optAccord_Refuse.Size = New System.Drawing.Size(64, 20)
        Me.optAccord_Refuse.TabIndex = 19
        Me.optAccord_Refuse.Text = "Refusé"
        '
        'optACCORD_Accepte
        '
        Me.optACCORD_Accepte.Location = New System.Drawing.Point(80, 0)
        Me.optACCORD_Accepte.Name = "optACCORD_Accepte"
        Me.optACCORD_Accepte.Size = New System.Drawing.Size(67, 20)
        Me.optACCORD_Accepte.TabIndex = 18
        Me.optACCORD_Accepte.Text = "Accepté"
        '
        'optACCORD_Attente
        '
        Me.optACCORD_Attente.Checked = True
        Me.optACCORD_Attente.Location = New System.Drawing.Point(0, 0)
        Me.optACCORD_Attente.Name = "optACCORD_Attente"
        Me.optACCORD_Attente.Size = New System.Drawing.Size(80, 20)
        Me.optACCORD_Attente.TabIndex = 17
        Me.optACCORD_Attente.TabStop = True
        Me.optACCORD_Attente.Text = "En Attente"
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
        Me.cmdTab_Commentaire_Perso.Location = New System.Drawing.Point(513, 180)
        Me.cmdTab_Commentaire_Perso.Name = "cmdTab_Commentaire_Perso"
        Me.cmdTab_Commentaire_Perso.Size = New System.Drawing.Size(130, 21)
        Me.cmdTab_Commentaire_Perso.TabIndex = 177
        Me.cmdTab_Commentaire_Perso.Text = "     Commentaire perso"
        Me.cmdTab_Commentaire_Perso.UseVisualStyleBackColor = False
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_TVAIntra)
        Me.AllarexGroupBox3.Controls.Add(Me.txtDEVIS_Client_Adresse)
        Me.AllarexGroupBox3.Controls.Add(Me.Label4)
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_Num)
        Me.AllarexGroupBox3.Controls.Add(Me.Label3)
        Me.AllarexGroupBox3.Controls.Add(Me.txtDEVIS_Client_Nom)
        Me.AllarexGroupBox3.Controls.Add(Me.lblCLIENT_ID)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdClient_Selectionner)
        Me.AllarexGroupBox3.Controls.Add(Me.chkCLIENT_Save)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdClient_Ajouter)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdDEVIS_Client_Modifier)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(0, 243)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Client"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(370, 135)
        Me.AllarexGroupBox3.TabIndex = 155
        '
        'lblCLIENT_TVAIntra
        '
        Me.lblCLIENT_TVAIntra.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_TVAIntra.Location = New System.Drawing.Point(8, 75)
        Me.lblCLIENT_TVAIntra.Name = "lblCLIENT_TVAIntra"
        Me.lblCLIENT_TVAIntra.Size = New System.Drawing.Size(45, 16)
        Me.lblCLIENT_TVAIntra.TabIndex = 171
        Me.lblCLIENT_TVAIntra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_TVAIntra.Visible = False
        '
        'txtDEVIS_Client_Adresse
        '
        Me.txtDEVIS_Client_Adresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDEVIS_Client_Adresse.Argument = Nothing
        Me.txtDEVIS_Client_Adresse.Location = New System.Drawing.Point(67, 34)
        Me.txtDEVIS_Client_Adresse.MaxLength = 255
        Me.txtDEVIS_Client_Adresse.Multiline = True
        Me.txtDEVIS_Client_Adresse.Name = "txtDEVIS_Client_Adresse"
        Me.txtDEVIS_Client_Adresse.Size = New System.Drawing.Size(268, 61)
        Me.txtDEVIS_Client_Adresse.TabIndex = 157
        Me.txtDEVIS_Client_Adresse.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(10, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Nom :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCLIENT_Num
        '
        Me.lblCLIENT_Num.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_Num.Location = New System.Drawing.Point(8, 75)
        Me.lblCLIENT_Num.Name = "lblCLIENT_Num"
        Me.lblCLIENT_Num.Size = New System.Drawing.Size(45, 16)
        Me.lblCLIENT_Num.TabIndex = 167
        Me.lblCLIENT_Num.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_Num.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Adresse :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEVIS_Client_Nom
        '
        Me.txtDEVIS_Client_Nom.Argument = Nothing
        Me.txtDEVIS_Client_Nom.Location = New System.Drawing.Point(67, 14)
        Me.txtDEVIS_Client_Nom.MaxLength = 50
        Me.txtDEVIS_Client_Nom.Name = "txtDEVIS_Client_Nom"
        Me.txtDEVIS_Client_Nom.Size = New System.Drawing.Size(268, 20)
        Me.txtDEVIS_Client_Nom.TabIndex = 156
        Me.txtDEVIS_Client_Nom.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'lblCLIENT_ID
        '
        Me.lblCLIENT_ID.BackColor = System.Drawing.Color.White
        Me.lblCLIENT_ID.Location = New System.Drawing.Point(10, 59)
        Me.lblCLIENT_ID.Name = "lblCLIENT_ID"
        Me.lblCLIENT_ID.Size = New System.Drawing.Size(45, 16)
        Me.lblCLIENT_ID.TabIndex = 166
        Me.lblCLIENT_ID.Text = "0"
        Me.lblCLIENT_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCLIENT_ID.Visible = False
        '
        'cmdClient_Selectionner
        '
        Me.cmdClient_Selectionner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Selectionner.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Selectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Selectionner.ImageBouton = CType(resources.GetObject("cmdClient_Selectionner.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Selectionner.Location = New System.Drawing.Point(341, 14)
        Me.cmdClient_Selectionner.Name = "cmdClient_Selectionner"
        Me.cmdClient_Selectionner.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Selectionner.TabIndex = 158
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Selectionner, "Sélectionner un client")
        Me.cmdClient_Selectionner.ToolTipText = "Sélectionner un client"
        '
        'chkCLIENT_Save
        '
        Me.chkCLIENT_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCLIENT_Save.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkCLIENT_Save.Location = New System.Drawing.Point(67, 97)
        Me.chkCLIENT_Save.Name = "chkCLIENT_Save"
        Me.chkCLIENT_Save.Size = New System.Drawing.Size(268, 30)
        Me.chkCLIENT_Save.TabIndex = 160
        Me.chkCLIENT_Save.Text = "Sauvegarder automatiquement le nom et l'adresse si le client n'est pas répertorié." &
    ""
        '
        'cmdClient_Ajouter
        '
        Me.cmdClient_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Ajouter.ImageBouton = CType(resources.GetObject("cmdClient_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Ajouter.Location = New System.Drawing.Point(341, 39)
        Me.cmdClient_Ajouter.Name = "cmdClient_Ajouter"
        Me.cmdClient_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Ajouter.TabIndex = 165
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Ajouter, "Ajouter un client")
        Me.cmdClient_Ajouter.ToolTipText = "Ajouter un client"
        '
        'cmdDEVIS_Client_Modifier
        '
        Me.cmdDEVIS_Client_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDEVIS_Client_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdDEVIS_Client_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdDEVIS_Client_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdDEVIS_Client_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDEVIS_Client_Modifier.ImageBouton = CType(resources.GetObject("cmdDEVIS_Client_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdDEVIS_Client_Modifier.Location = New System.Drawing.Point(341, 69)
        Me.cmdDEVIS_Client_Modifier.Name = "cmdDEVIS_Client_Modifier"
        Me.cmdDEVIS_Client_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdDEVIS_Client_Modifier.TabIndex = 159
        Me.C1SuperTooltip1.SetToolTip(Me.cmdDEVIS_Client_Modifier, "Modifier les coordonnées du client")
        Me.cmdDEVIS_Client_Modifier.ToolTipText = "Modifier les coordonnées"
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
        Me.cmdTab_Commentaire_Client.Location = New System.Drawing.Point(382, 180)
        Me.cmdTab_Commentaire_Client.Name = "cmdTab_Commentaire_Client"
        Me.cmdTab_Commentaire_Client.Size = New System.Drawing.Size(125, 21)
        Me.cmdTab_Commentaire_Client.TabIndex = 176
        Me.cmdTab_Commentaire_Client.Text = "     Commentaire client"
        Me.cmdTab_Commentaire_Client.UseVisualStyleBackColor = False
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
        Me.cmdReference_Modifier.Location = New System.Drawing.Point(802, 50)
        Me.cmdReference_Modifier.Name = "cmdReference_Modifier"
        Me.cmdReference_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdReference_Modifier.TabIndex = 56
        Me.C1SuperTooltip1.SetToolTip(Me.cmdReference_Modifier, "Modifier une référence")
        Me.cmdReference_Modifier.ToolTipText = "Modifier une référence"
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
        Me.CmdReferenceMonter.Location = New System.Drawing.Point(802, 110)
        Me.CmdReferenceMonter.Name = "CmdReferenceMonter"
        Me.CmdReferenceMonter.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceMonter.TabIndex = 55
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceMonter, "Monter la référence d'un cran")
        Me.CmdReferenceMonter.ToolTipText = ""
        '
        'txtDEVIS_Commentaire_Client
        '
        Me.txtDEVIS_Commentaire_Client.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDEVIS_Commentaire_Client.Argument = Nothing
        Me.txtDEVIS_Commentaire_Client.Location = New System.Drawing.Point(381, 205)
        Me.txtDEVIS_Commentaire_Client.MaxLength = 0
        Me.txtDEVIS_Commentaire_Client.Multiline = True
        Me.txtDEVIS_Commentaire_Client.Name = "txtDEVIS_Commentaire_Client"
        Me.txtDEVIS_Commentaire_Client.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDEVIS_Commentaire_Client.Size = New System.Drawing.Size(441, 123)
        Me.txtDEVIS_Commentaire_Client.TabIndex = 147
        Me.txtDEVIS_Commentaire_Client.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtDEVIS_Commentaire_Perso
        '
        Me.txtDEVIS_Commentaire_Perso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDEVIS_Commentaire_Perso.Argument = Nothing
        Me.txtDEVIS_Commentaire_Perso.Location = New System.Drawing.Point(381, 205)
        Me.txtDEVIS_Commentaire_Perso.MaxLength = 0
        Me.txtDEVIS_Commentaire_Perso.Multiline = True
        Me.txtDEVIS_Commentaire_Perso.Name = "txtDEVIS_Commentaire_Perso"
        Me.txtDEVIS_Commentaire_Perso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDEVIS_Commentaire_Perso.Size = New System.Drawing.Size(441, 115)
        Me.txtDEVIS_Commentaire_Perso.TabIndex = 149
        Me.txtDEVIS_Commentaire_Perso.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtDEVIS_Info_Legal
        '
        Me.txtDEVIS_Info_Legal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDEVIS_Info_Legal.Argument = Nothing
        Me.txtDEVIS_Info_Legal.Location = New System.Drawing.Point(381, 205)
        Me.txtDEVIS_Info_Legal.MaxLength = 0
        Me.txtDEVIS_Info_Legal.Multiline = True
        Me.txtDEVIS_Info_Legal.Name = "txtDEVIS_Info_Legal"
        Me.txtDEVIS_Info_Legal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDEVIS_Info_Legal.Size = New System.Drawing.Size(441, 123)
        Me.txtDEVIS_Info_Legal.TabIndex = 148
        Me.txtDEVIS_Info_Legal.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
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
        Me.AllarexGroupBox6.Location = New System.Drawing.Point(369, 192)
        Me.AllarexGroupBox6.Name = "AllarexGroupBox6"
        Me.AllarexGroupBox6.Nom = ""
        Me.AllarexGroupBox6.Size = New System.Drawing.Size(462, 144)
        Me.AllarexGroupBox6.TabIndex = 59
        '
        'AllarexGroupBox5
        '
        Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox5.AutoSize = True
        Me.AllarexGroupBox5.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox5.Controls.Add(Me.lblTVA)
        Me.AllarexGroupBox5.Controls.Add(Me.Label18)
        Me.AllarexGroupBox5.Controls.Add(Me.txtDEVIS_Libelle)
        Me.AllarexGroupBox5.Controls.Add(Me.Panel1)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdPROJET_TYPE_ID)
        Me.AllarexGroupBox5.Controls.Add(Me.txtDEVIS_Num)
        Me.AllarexGroupBox5.Controls.Add(Me.txtDEVIS_Remarque)
        Me.AllarexGroupBox5.Controls.Add(Me.Label7)
        Me.AllarexGroupBox5.Controls.Add(Me.cmbDEVIS_Regl)
        Me.AllarexGroupBox5.Controls.Add(Me.OptTVADefaut)
        Me.AllarexGroupBox5.Controls.Add(Me.Label2)
        Me.AllarexGroupBox5.Controls.Add(Me.Label5)
        Me.AllarexGroupBox5.Controls.Add(Me.OptTVAForcer)
        Me.AllarexGroupBox5.Controls.Add(Me.cmbDEVIS_TVA)
        Me.AllarexGroupBox5.Controls.Add(Me.Label1)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdDEVIS_Tva)
        Me.AllarexGroupBox5.Controls.Add(Me.cldDEVIS_Date)
        Me.AllarexGroupBox5.Controls.Add(Me.Label6)
        Me.AllarexGroupBox5.Controls.Add(Me.cmdDEVIS_MRegl)
        Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox5.Location = New System.Drawing.Point(0, 10)
        Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
        Me.AllarexGroupBox5.Nom = "Informations générales"
        Me.AllarexGroupBox5.Size = New System.Drawing.Size(371, 230)
        Me.AllarexGroupBox5.TabIndex = 9
        '
        'lblTVA
        '
        Me.lblTVA.ForeColor = System.Drawing.Color.Navy
        Me.lblTVA.Location = New System.Drawing.Point(10, 122)
        Me.lblTVA.Name = "lblTVA"
        Me.lblTVA.Size = New System.Drawing.Size(86, 20)
        Me.lblTVA.TabIndex = 150
        Me.lblTVA.Text = "<> :"
        Me.lblTVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(10, 197)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 20)
        Me.Label18.TabIndex = 166
        Me.Label18.Text = "Type de projet :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEVIS_Libelle
        '
        Me.txtDEVIS_Libelle.Argument = Nothing
        Me.txtDEVIS_Libelle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDEVIS_Libelle.Location = New System.Drawing.Point(261, 71)
        Me.txtDEVIS_Libelle.MaxLength = 30
        Me.txtDEVIS_Libelle.Name = "txtDEVIS_Libelle"
        Me.txtDEVIS_Libelle.Size = New System.Drawing.Size(99, 20)
        Me.txtDEVIS_Libelle.TabIndex = 5
        Me.txtDEVIS_Libelle.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptTypeCommande)
        Me.Panel1.Controls.Add(Me.OptTypeDevis)
        Me.Panel1.Location = New System.Drawing.Point(102, 71)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(153, 20)
        Me.Panel1.TabIndex = 2
        Me.Panel1.TabStop = True
        '
        'OptTypeCommande
        '
        Me.OptTypeCommande.Location = New System.Drawing.Point(59, 2)
        Me.OptTypeCommande.Name = "OptTypeCommande"
        Me.OptTypeCommande.Size = New System.Drawing.Size(91, 16)
        Me.OptTypeCommande.TabIndex = 4
        Me.OptTypeCommande.TabStop = True
        Me.OptTypeCommande.Text = "Commande"
        '
        'OptTypeDevis
        '
        Me.OptTypeDevis.Checked = True
        Me.OptTypeDevis.Location = New System.Drawing.Point(0, 2)
        Me.OptTypeDevis.Name = "OptTypeDevis"
        Me.OptTypeDevis.Size = New System.Drawing.Size(54, 16)
        Me.OptTypeDevis.TabIndex = 3
        Me.OptTypeDevis.TabStop = True
        Me.OptTypeDevis.Text = "Devis"
        '
        'cmdPROJET_TYPE_ID
        '
        Me.cmdPROJET_TYPE_ID.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdPROJET_TYPE_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPROJET_TYPE_ID.AutoEllipsis = True
        Me.cmdPROJET_TYPE_ID.LinkColor = System.Drawing.Color.Navy
        Me.cmdPROJET_TYPE_ID.Location = New System.Drawing.Point(99, 197)
        Me.cmdPROJET_TYPE_ID.Name = "cmdPROJET_TYPE_ID"
        Me.cmdPROJET_TYPE_ID.Size = New System.Drawing.Size(262, 20)
        Me.cmdPROJET_TYPE_ID.TabIndex = 167
        Me.cmdPROJET_TYPE_ID.TabStop = True
        Me.cmdPROJET_TYPE_ID.Tag = "-1"
        Me.cmdPROJET_TYPE_ID.Text = "Aucun"
        Me.cmdPROJET_TYPE_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPROJET_TYPE_ID, "Permet d'attacher la facture à un type de projet")
        Me.cmdPROJET_TYPE_ID.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'txtDEVIS_Num
        '
        Me.txtDEVIS_Num.Argument = Nothing
        Me.txtDEVIS_Num.Location = New System.Drawing.Point(102, 19)
        Me.txtDEVIS_Num.MaxLength = 50
        Me.txtDEVIS_Num.Name = "txtDEVIS_Num"
        Me.txtDEVIS_Num.Size = New System.Drawing.Size(258, 20)
        Me.txtDEVIS_Num.TabIndex = 0
        Me.txtDEVIS_Num.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtDEVIS_Remarque
        '
        Me.txtDEVIS_Remarque.Argument = Nothing
        Me.txtDEVIS_Remarque.Location = New System.Drawing.Point(102, 174)
        Me.txtDEVIS_Remarque.MaxLength = 100
        Me.txtDEVIS_Remarque.Name = "txtDEVIS_Remarque"
        Me.txtDEVIS_Remarque.Size = New System.Drawing.Size(258, 20)
        Me.txtDEVIS_Remarque.TabIndex = 9
        Me.txtDEVIS_Remarque.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 20)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "Remarque :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDEVIS_Regl
        '
        Me.cmbDEVIS_Regl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEVIS_Regl.Location = New System.Drawing.Point(102, 97)
        Me.cmbDEVIS_Regl.Name = "cmbDEVIS_Regl"
        Me.cmbDEVIS_Regl.Size = New System.Drawing.Size(230, 21)
        Me.cmbDEVIS_Regl.TabIndex = 6
        '
        'OptTVADefaut
        '
        Me.OptTVADefaut.Checked = True
        Me.OptTVADefaut.Location = New System.Drawing.Point(102, 124)
        Me.OptTVADefaut.Name = "OptTVADefaut"
        Me.OptTVADefaut.Size = New System.Drawing.Size(258, 16)
        Me.OptTVADefaut.TabIndex = 7
        Me.OptTVADefaut.TabStop = True
        Me.OptTVADefaut.Text = "Utiliser les taux par défaut"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Date :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(10, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Libellé :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptTVAForcer
        '
        Me.OptTVAForcer.Location = New System.Drawing.Point(102, 148)
        Me.OptTVAForcer.Name = "OptTVAForcer"
        Me.OptTVAForcer.Size = New System.Drawing.Size(76, 16)
        Me.OptTVAForcer.TabIndex = 8
        Me.OptTVAForcer.Text = "Forcé"
        Me.OptTVAForcer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbDEVIS_TVA
        '
        Me.cmbDEVIS_TVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEVIS_TVA.Location = New System.Drawing.Point(184, 146)
        Me.cmbDEVIS_TVA.Name = "cmbDEVIS_TVA"
        Me.cmbDEVIS_TVA.Size = New System.Drawing.Size(148, 21)
        Me.cmbDEVIS_TVA.TabIndex = 153
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Numéro :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDEVIS_Tva
        '
        Me.cmdDEVIS_Tva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDEVIS_Tva.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdDEVIS_Tva.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdDEVIS_Tva.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdDEVIS_Tva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDEVIS_Tva.ImageBouton = CType(resources.GetObject("cmdDEVIS_Tva.ImageBouton"), System.Drawing.Image)
        Me.cmdDEVIS_Tva.Location = New System.Drawing.Point(338, 146)
        Me.cmdDEVIS_Tva.Name = "cmdDEVIS_Tva"
        Me.cmdDEVIS_Tva.Size = New System.Drawing.Size(22, 22)
        Me.cmdDEVIS_Tva.TabIndex = 162
        Me.C1SuperTooltip1.SetToolTip(Me.cmdDEVIS_Tva, "Gestion des taxes")
        Me.cmdDEVIS_Tva.ToolTipText = "Taxes"
        '
        'cldDEVIS_Date
        '
        Me.cldDEVIS_Date.Location = New System.Drawing.Point(102, 45)
        Me.cldDEVIS_Date.Name = "cldDEVIS_Date"
        Me.cldDEVIS_Date.Size = New System.Drawing.Size(206, 20)
        Me.cldDEVIS_Date.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(10, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = "Règlement :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDEVIS_MRegl
        '
        Me.cmdDEVIS_MRegl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDEVIS_MRegl.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdDEVIS_MRegl.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdDEVIS_MRegl.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdDEVIS_MRegl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDEVIS_MRegl.ImageBouton = CType(resources.GetObject("cmdDEVIS_MRegl.ImageBouton"), System.Drawing.Image)
        Me.cmdDEVIS_MRegl.Location = New System.Drawing.Point(338, 96)
        Me.cmdDEVIS_MRegl.Name = "cmdDEVIS_MRegl"
        Me.cmdDEVIS_MRegl.Size = New System.Drawing.Size(22, 22)
        Me.cmdDEVIS_MRegl.TabIndex = 161
        Me.C1SuperTooltip1.SetToolTip(Me.cmdDEVIS_MRegl, "Ajouter un mode de reglement")
        Me.cmdDEVIS_MRegl.ToolTipText = "Mode de reglement"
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
        Me.CmdReferenceDescendre.Location = New System.Drawing.Point(802, 140)
        Me.CmdReferenceDescendre.Name = "CmdReferenceDescendre"
        Me.CmdReferenceDescendre.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceDescendre.TabIndex = 54
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceDescendre, "Descendre la référence d'un cran")
        Me.CmdReferenceDescendre.ToolTipText = ""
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
        Me.CmdReferenceAjouter.Location = New System.Drawing.Point(802, 25)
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
        Me.CmdReferenceSupprimer.Location = New System.Drawing.Point(802, 75)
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
        Me.TabReference.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridRaisedSoft
        Me.TabReference.Location = New System.Drawing.Point(381, 25)
        Me.TabReference.Name = "TabReference"
        Me.TabReference.NodeClosedPicture = Nothing
        Me.TabReference.NodeOpenPicture = Nothing
        Me.TabReference.OutlineCol = -1
        Me.TabReference.Rows = 1
        Me.TabReference.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabReference.Size = New System.Drawing.Size(421, 140)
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
        Me.AllarexGroupBox4.Location = New System.Drawing.Point(369, 10)
        Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
        Me.AllarexGroupBox4.Nom = "Références"
        Me.AllarexGroupBox4.Size = New System.Drawing.Size(463, 165)
        Me.AllarexGroupBox4.TabIndex = 8
        '
        'ImageList_Small
        '
        Me.ImageList_Small.ImageStream = CType(resources.GetObject("ImageList_Small.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Small.TransparentColor = System.Drawing.Color.White
        Me.ImageList_Small.Images.SetKeyName(0, "")
        Me.ImageList_Small.Images.SetKeyName(1, "")
        '
        'Panel_Corp
        '
        Me.Panel_Corp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.Panel_Corp.Controls.Add(Me.TabCorp)
        Me.Panel_Corp.Location = New System.Drawing.Point(10, 75)
        Me.Panel_Corp.Name = "Panel_Corp"
        Me.Panel_Corp.Size = New System.Drawing.Size(837, 378)
        Me.Panel_Corp.TabIndex = 148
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
        Me.cmdforcage.Location = New System.Drawing.Point(416, 352)
        Me.cmdforcage.Name = "cmdforcage"
        Me.cmdforcage.Size = New System.Drawing.Size(18, 18)
        Me.cmdforcage.TabIndex = 97
        Me.C1SuperTooltip1.SetToolTip(Me.cmdforcage, "Forcer les valeurs de la ligne sélectionnée")
        Me.cmdforcage.ToolTipText = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(352, 352)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 24)
        Me.Label17.TabIndex = 93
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
        Me.cmdCoeff.Location = New System.Drawing.Point(392, 352)
        Me.cmdCoeff.Name = "cmdCoeff"
        Me.cmdCoeff.Size = New System.Drawing.Size(18, 18)
        Me.cmdCoeff.TabIndex = 92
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
        Me.cmdCorp_Descendre.Location = New System.Drawing.Point(225, 353)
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
        Me.cmdCorp_Monter.Location = New System.Drawing.Point(195, 353)
        Me.cmdCorp_Monter.Name = "cmdCorp_Monter"
        Me.cmdCorp_Monter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Monter.TabIndex = 90
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Monter, "Monter la ligne d'un cran")
        Me.cmdCorp_Monter.ToolTipText = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(5, 353)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 23)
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
        Me.cmdCorp_Enregistrer_Modele.Location = New System.Drawing.Point(325, 353)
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
        Me.cmdCorp_Ouvrir_Modele.Location = New System.Drawing.Point(300, 353)
        Me.cmdCorp_Ouvrir_Modele.Name = "cmdCorp_Ouvrir_Modele"
        Me.cmdCorp_Ouvrir_Modele.Size = New System.Drawing.Size(18, 18)
        Me.cmdCorp_Ouvrir_Modele.TabIndex = 87
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Ouvrir_Modele, "Ouvrir un modèle de détail")
        Me.cmdCorp_Ouvrir_Modele.ToolTipText = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(250, 353)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 23)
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
        Me.cmdCorp_Inserer_Ligne.Location = New System.Drawing.Point(115, 353)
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
        Me.cmdCorp_Ligne_Effacer.Location = New System.Drawing.Point(170, 353)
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
        Me.cmdCorp_Supprimer_Ligne.Location = New System.Drawing.Point(140, 353)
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
        Me.cmdCorp_Ajouter_Ligne.Location = New System.Drawing.Point(85, 353)
        Me.cmdCorp_Ajouter_Ligne.Name = "cmdCorp_Ajouter_Ligne"
        Me.cmdCorp_Ajouter_Ligne.Size = New System.Drawing.Size(22, 22)
        Me.cmdCorp_Ajouter_Ligne.TabIndex = 82
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCorp_Ajouter_Ligne, "Ajouter une ligne")
        Me.cmdCorp_Ajouter_Ligne.ToolTipText = ""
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
        Me.TabCorp.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridRaisedSoft
        Me.TabCorp.Location = New System.Drawing.Point(5, 5)
        Me.TabCorp.Name = "TabCorp"
        Me.TabCorp.NodeClosedPicture = Nothing
        Me.TabCorp.NodeOpenPicture = Nothing
        Me.TabCorp.OutlineCol = -1
        Me.TabCorp.Rows = 2
        Me.TabCorp.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.TabCorp.Size = New System.Drawing.Size(827, 343)
        Me.TabCorp.StyleInfo = resources.GetString("TabCorp.StyleInfo")
        Me.TabCorp.TabIndex = 81
        Me.TabCorp.TreeColor = System.Drawing.Color.DarkGray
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
        Me.TabPIED_TVA.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridRaisedSoft
        Me.TabPIED_TVA.Location = New System.Drawing.Point(57, 473)
        Me.TabPIED_TVA.Name = "TabPIED_TVA"
        Me.TabPIED_TVA.NodeClosedPicture = Nothing
        Me.TabPIED_TVA.NodeOpenPicture = Nothing
        Me.TabPIED_TVA.OutlineCol = -1
        Me.TabPIED_TVA.Rows = 1
        Me.TabPIED_TVA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TabPIED_TVA.ShowErrors = True
        Me.TabPIED_TVA.Size = New System.Drawing.Size(195, 106)
        Me.TabPIED_TVA.StyleInfo = resources.GetString("TabPIED_TVA.StyleInfo")
        Me.TabPIED_TVA.TabIndex = 149
        Me.TabPIED_TVA.TreeColor = System.Drawing.Color.DarkGray
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(272, 478)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 15)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Total HT Brut :"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(272, 568)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 15)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Total HT Net :"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(562, 473)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 15)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "Total TVA :"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(562, 493)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 15)
        Me.Label13.TabIndex = 154
        Me.Label13.Text = "Total TTC :"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(562, 568)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 15)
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
        Me.TabHT.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridRaisedSoft
        Me.TabHT.Location = New System.Drawing.Point(272, 493)
        Me.TabHT.Name = "TabHT"
        Me.TabHT.NodeClosedPicture = Nothing
        Me.TabHT.NodeOpenPicture = Nothing
        Me.TabHT.OutlineCol = -1
        Me.TabHT.Rows = 2
        Me.TabHT.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabHT.Size = New System.Drawing.Size(265, 70)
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
        Me.TabTTC.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridRaisedSoft
        Me.TabTTC.Location = New System.Drawing.Point(562, 508)
        Me.TabTTC.Name = "TabTTC"
        Me.TabTTC.NodeClosedPicture = Nothing
        Me.TabTTC.NodeOpenPicture = Nothing
        Me.TabTTC.OutlineCol = -1
        Me.TabTTC.Rows = 1
        Me.TabTTC.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabTTC.Size = New System.Drawing.Size(265, 55)
        Me.TabTTC.StyleInfo = resources.GetString("TabTTC.StyleInfo")
        Me.TabTTC.TabIndex = 157
        Me.C1SuperTooltip1.SetToolTip(Me.TabTTC, resources.GetString("TabTTC.ToolTip"))
        Me.TabTTC.TreeColor = System.Drawing.Color.DarkGray
        '
        'lblTot_HTBrut
        '
        Me.lblTot_HTBrut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_HTBrut.Location = New System.Drawing.Point(352, 478)
        Me.lblTot_HTBrut.Name = "lblTot_HTBrut"
        Me.lblTot_HTBrut.Size = New System.Drawing.Size(180, 15)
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
        Me.lblTot_HTnet.Location = New System.Drawing.Point(347, 568)
        Me.lblTot_HTnet.Name = "lblTot_HTnet"
        Me.lblTot_HTnet.Size = New System.Drawing.Size(185, 15)
        Me.lblTot_HTnet.TabIndex = 163
        Me.lblTot_HTnet.Text = "000p"
        Me.lblTot_HTnet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTot_TVA
        '
        Me.lblTot_TVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TVA.Location = New System.Drawing.Point(642, 473)
        Me.lblTot_TVA.Name = "lblTot_TVA"
        Me.lblTot_TVA.Size = New System.Drawing.Size(180, 15)
        Me.lblTot_TVA.TabIndex = 164
        Me.lblTot_TVA.Text = "000p"
        Me.lblTot_TVA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTot_TTCBrut
        '
        Me.lblTot_TTCBrut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TTCBrut.Location = New System.Drawing.Point(642, 493)
        Me.lblTot_TTCBrut.Name = "lblTot_TTCBrut"
        Me.lblTot_TTCBrut.Size = New System.Drawing.Size(180, 15)
        Me.lblTot_TTCBrut.TabIndex = 165
        Me.lblTot_TTCBrut.Text = "000p"
        Me.lblTot_TTCBrut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDEVIS_ID
        '
        Me.lblDEVIS_ID.Location = New System.Drawing.Point(43, 601)
        Me.lblDEVIS_ID.Name = "lblDEVIS_ID"
        Me.lblDEVIS_ID.Size = New System.Drawing.Size(100, 23)
        Me.lblDEVIS_ID.TabIndex = 170
        Me.lblDEVIS_ID.Text = "0"
        Me.lblDEVIS_ID.Visible = False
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
        Me.cmdTTC_Ajouter.Location = New System.Drawing.Point(827, 508)
        Me.cmdTTC_Ajouter.Name = "cmdTTC_Ajouter"
        Me.cmdTTC_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdTTC_Ajouter.TabIndex = 161
        Me.C1SuperTooltip1.SetToolTip(Me.cmdTTC_Ajouter, "Ajouter une ligne dans le total TTC")
        Me.cmdTTC_Ajouter.ToolTipText = ""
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
        Me.cmdHT_Ajouter.Location = New System.Drawing.Point(537, 493)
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
        Me.cmdHT_Supprimer.Location = New System.Drawing.Point(537, 518)
        Me.cmdHT_Supprimer.Name = "cmdHT_Supprimer"
        Me.cmdHT_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdHT_Supprimer.TabIndex = 158
        Me.C1SuperTooltip1.SetToolTip(Me.cmdHT_Supprimer, "Supprimer une ligne dans le total HT")
        Me.cmdHT_Supprimer.ToolTipText = ""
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
        Me.cmdTab_corp.Location = New System.Drawing.Point(174, 49)
        Me.cmdTab_corp.Name = "cmdTab_corp"
        Me.cmdTab_corp.Size = New System.Drawing.Size(146, 26)
        Me.cmdTab_corp.TabIndex = 174
        Me.cmdTab_corp.Text = "Corp - Détails"
        Me.cmdTab_corp.UseVisualStyleBackColor = False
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
        Me.cmdTab_EnTete.Location = New System.Drawing.Point(22, 49)
        Me.cmdTab_EnTete.Name = "cmdTab_EnTete"
        Me.cmdTab_EnTete.Size = New System.Drawing.Size(146, 26)
        Me.cmdTab_EnTete.TabIndex = 173
        Me.cmdTab_EnTete.Text = "En-tête"
        Me.cmdTab_EnTete.UseVisualStyleBackColor = False
        '
        'cmdAjouter
        '
        Me.cmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAjouter.CommandArgument = Nothing
        Me.cmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAjouter.Location = New System.Drawing.Point(697, 593)
        Me.cmdAjouter.Name = "cmdAjouter"
        Me.cmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAjouter.Picture_File = CType(resources.GetObject("cmdAjouter.Picture_File"), System.Drawing.Image)
        Me.cmdAjouter.Size = New System.Drawing.Size(72, 32)
        Me.cmdAjouter.TabIndex = 169
        Me.cmdAjouter.Texte = "Ajouter"
        Me.cmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAjouter.ToolTipText = Nothing
        '
        'CmdModifier
        '
        Me.CmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(697, 593)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(72, 32)
        Me.CmdModifier.TabIndex = 168
        Me.CmdModifier.Texte = "Modifier"
        Me.CmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAnnuler.Location = New System.Drawing.Point(777, 593)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(72, 32)
        Me.cmdAnnuler.TabIndex = 167
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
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
        Me.cmdTTC_Supprimer.Location = New System.Drawing.Point(827, 533)
        Me.cmdTTC_Supprimer.Name = "cmdTTC_Supprimer"
        Me.cmdTTC_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdTTC_Supprimer.TabIndex = 160
        Me.cmdTTC_Supprimer.ToolTipText = "Supprimer une ligne dans le total TTC"
        '
        'GrpPIED_TVA
        '
        Me.GrpPIED_TVA.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.GrpPIED_TVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPIED_TVA.AutoSize = True
        Me.GrpPIED_TVA.BackColor = System.Drawing.Color.White
        Me.GrpPIED_TVA.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GrpPIED_TVA.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.GrpPIED_TVA.Location = New System.Drawing.Point(47, 458)
        Me.GrpPIED_TVA.Name = "GrpPIED_TVA"
        Me.GrpPIED_TVA.Nom = "Tva "
        Me.GrpPIED_TVA.Size = New System.Drawing.Size(215, 130)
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
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(262, 458)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Récapitulatifs "
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(595, 130)
        Me.AllarexGroupBox2.TabIndex = 150
        '
        'lblTot_TTCNet
        '
        Me.lblTot_TTCNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTot_TTCNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot_TTCNet.Location = New System.Drawing.Point(380, 110)
        Me.lblTot_TTCNet.Name = "lblTot_TTCNet"
        Me.lblTot_TTCNet.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lblTot_TTCNet.Size = New System.Drawing.Size(180, 15)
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
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 65)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(856, 393)
        Me.AllarexGroupBox1.TabIndex = 141
        '
        'frmDEVIS_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(856, 633)
        Me.Controls.Add(Me.cmdTab_corp)
        Me.Controls.Add(Me.cmdTab_EnTete)
        Me.Controls.Add(Me.lblDEVIS_ID)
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
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.Panel_Corp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmDEVIS_Modifier"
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
        Me.AllarexGroupBox7.ResumeLayout(False)
        Me.AllarexGroupBox7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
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
