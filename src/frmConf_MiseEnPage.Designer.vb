<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf_MiseEnPage
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode dispose pour nettoyer la liste des composants.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConf_MiseEnPage))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblLegal = New System.Windows.Forms.Label()
        Me.lblAdresse = New System.Windows.Forms.Label()
        Me.lblEntete = New System.Windows.Forms.Label()
        Me.lblDefaut = New System.Windows.Forms.Label()
        Me.lblRemarque = New System.Windows.Forms.Label()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.imgLogo_Droite = New System.Windows.Forms.PictureBox()
        Me.imgLogo_Gauche = New System.Windows.Forms.PictureBox()
        Me.ImgLogo = New System.Windows.Forms.PictureBox()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.imgLogo_Droite_Select = New System.Windows.Forms.PictureBox()
        Me.lblLogo_Droite = New System.Windows.Forms.Label()
        Me.imgLogo_Gauche_Select = New System.Windows.Forms.PictureBox()
        Me.lblLogo_Gauche = New System.Windows.Forms.Label()
        Me.imgLegal_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgLegal_Police = New System.Windows.Forms.PictureBox()
        Me.lblLegal_Texte = New System.Windows.Forms.Label()
        Me.imgAdresse_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgAdresse_Police = New System.Windows.Forms.PictureBox()
        Me.lblAdresse_Texte = New System.Windows.Forms.Label()
        Me.imgEntete_Fond = New System.Windows.Forms.PictureBox()
        Me.imgEntete_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgEntete_Police = New System.Windows.Forms.PictureBox()
        Me.lblEntete_Texte = New System.Windows.Forms.Label()
        Me.imgDefaut_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgDefaut_Police = New System.Windows.Forms.PictureBox()
        Me.lblDefaut_Texte = New System.Windows.Forms.Label()
        Me.imgRemarque_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgRemarque_Police = New System.Windows.Forms.PictureBox()
        Me.lblRemarque_Texte = New System.Windows.Forms.Label()
        Me.imgReference_Couleur = New System.Windows.Forms.PictureBox()
        Me.imgReference_Police = New System.Windows.Forms.PictureBox()
        Me.imgENTETE_3 = New System.Windows.Forms.PictureBox()
        Me.lblReference_Texte = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.optENTETE_2 = New System.Windows.Forms.RadioButton()
        Me.optENTETE_1 = New System.Windows.Forms.RadioButton()
        Me.optENTETE_3 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.imgLogo_Gauche_Delete = New System.Windows.Forms.PictureBox()
        Me.imgLogo_Droite_Delete = New System.Windows.Forms.PictureBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.imgENTETE_4 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkDOC_LOGO_PAGE_SUITE = New System.Windows.Forms.CheckBox()
        Me.chkREGL_SHOW_DEVIS_ECHEANCE = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDOC_IMAGE_PRINT_LARGEUR = New AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkREGL_SHOW_FACT_ECHEANCE = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkCONFIG_MP_ADRESSE_BORDURE = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkLigne = New System.Windows.Forms.CheckBox()
        Me.txtFACT_PRINT_ESPACE = New AllarexTexteBox()
        Me.txtDEVIS_PRINT_ESPACE = New AllarexTexteBox()
        Me.txtMarge_Haut = New AllarexTexteBox()
        Me.CmdModifier = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.optENTETE_4 = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.imgLogo_Droite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo_Gauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo_Droite_Select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo_Gauche_Select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLegal_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLegal_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAdresse_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAdresse_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEntete_Fond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEntete_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEntete_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefaut_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefaut_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRemarque_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRemarque_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgReference_Couleur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgReference_Police, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgENTETE_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo_Gauche_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo_Droite_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgENTETE_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(712, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 37
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(548, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(172, 24)
        Me.lblTitre.TabIndex = 36
        Me.lblTitre.Text = "Mise en page des documents"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(533, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(400, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(712, 40)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblLegal)
        Me.Panel1.Controls.Add(Me.lblAdresse)
        Me.Panel1.Controls.Add(Me.lblEntete)
        Me.Panel1.Controls.Add(Me.lblDefaut)
        Me.Panel1.Controls.Add(Me.lblRemarque)
        Me.Panel1.Controls.Add(Me.lblReference)
        Me.Panel1.Controls.Add(Me.imgLogo_Droite)
        Me.Panel1.Controls.Add(Me.imgLogo_Gauche)
        Me.Panel1.Controls.Add(Me.ImgLogo)
        Me.Panel1.Location = New System.Drawing.Point(384, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 376)
        Me.Panel1.TabIndex = 42
        '
        'lblLegal
        '
        Me.lblLegal.Location = New System.Drawing.Point(8, 248)
        Me.lblLegal.Name = "lblLegal"
        Me.lblLegal.Size = New System.Drawing.Size(296, 32)
        Me.lblLegal.TabIndex = 50
        Me.lblLegal.Text = "Informations légales"
        Me.lblLegal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdresse
        '
        Me.lblAdresse.Location = New System.Drawing.Point(8, 216)
        Me.lblAdresse.Name = "lblAdresse"
        Me.lblAdresse.Size = New System.Drawing.Size(296, 32)
        Me.lblAdresse.TabIndex = 49
        Me.lblAdresse.Text = "Adresse du client"
        Me.lblAdresse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEntete
        '
        Me.lblEntete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntete.Location = New System.Drawing.Point(8, 184)
        Me.lblEntete.Name = "lblEntete"
        Me.lblEntete.Size = New System.Drawing.Size(296, 32)
        Me.lblEntete.TabIndex = 48
        Me.lblEntete.Text = "  En-tête des colonnes  "
        Me.lblEntete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDefaut
        '
        Me.lblDefaut.Location = New System.Drawing.Point(8, 152)
        Me.lblDefaut.Name = "lblDefaut"
        Me.lblDefaut.Size = New System.Drawing.Size(296, 32)
        Me.lblDefaut.TabIndex = 47
        Me.lblDefaut.Text = "Par défaut (Corp des documents)"
        Me.lblDefaut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemarque
        '
        Me.lblRemarque.Location = New System.Drawing.Point(8, 120)
        Me.lblRemarque.Name = "lblRemarque"
        Me.lblRemarque.Size = New System.Drawing.Size(296, 32)
        Me.lblRemarque.TabIndex = 46
        Me.lblRemarque.Text = "Remarques (Info, promotions,...)"
        Me.lblRemarque.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReference
        '
        Me.lblReference.Location = New System.Drawing.Point(8, 88)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(296, 32)
        Me.lblReference.TabIndex = 45
        Me.lblReference.Text = "Références (Date, Numéro de facture, etc...)"
        Me.lblReference.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgLogo_Droite
        '
        Me.imgLogo_Droite.Location = New System.Drawing.Point(256, 320)
        Me.imgLogo_Droite.Name = "imgLogo_Droite"
        Me.imgLogo_Droite.Size = New System.Drawing.Size(48, 50)
        Me.imgLogo_Droite.TabIndex = 44
        Me.imgLogo_Droite.TabStop = False
        '
        'imgLogo_Gauche
        '
        Me.imgLogo_Gauche.Location = New System.Drawing.Point(8, 320)
        Me.imgLogo_Gauche.Name = "imgLogo_Gauche"
        Me.imgLogo_Gauche.Size = New System.Drawing.Size(48, 50)
        Me.imgLogo_Gauche.TabIndex = 43
        Me.imgLogo_Gauche.TabStop = False
        '
        'ImgLogo
        '
        Me.ImgLogo.Location = New System.Drawing.Point(12, 8)
        Me.ImgLogo.Name = "ImgLogo"
        Me.ImgLogo.Size = New System.Drawing.Size(288, 75)
        Me.ImgLogo.TabIndex = 42
        Me.ImgLogo.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(0, 599)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 69
        Me.PictureBox22.TabStop = False
        '
        'imgLogo_Droite_Select
        '
        Me.imgLogo_Droite_Select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLogo_Droite_Select.Image = CType(resources.GetObject("imgLogo_Droite_Select.Image"), System.Drawing.Image)
        Me.imgLogo_Droite_Select.Location = New System.Drawing.Point(168, 419)
        Me.imgLogo_Droite_Select.Name = "imgLogo_Droite_Select"
        Me.imgLogo_Droite_Select.Size = New System.Drawing.Size(12, 12)
        Me.imgLogo_Droite_Select.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLogo_Droite_Select.TabIndex = 97
        Me.imgLogo_Droite_Select.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLogo_Droite_Select, "Choisir un logo")
        '
        'lblLogo_Droite
        '
        Me.lblLogo_Droite.AutoSize = True
        Me.lblLogo_Droite.ForeColor = System.Drawing.Color.Black
        Me.lblLogo_Droite.Location = New System.Drawing.Point(13, 419)
        Me.lblLogo_Droite.Name = "lblLogo_Droite"
        Me.lblLogo_Droite.Size = New System.Drawing.Size(149, 13)
        Me.lblLogo_Droite.TabIndex = 96
        Me.lblLogo_Droite.Text = "Logo de pied de page à droite"
        '
        'imgLogo_Gauche_Select
        '
        Me.imgLogo_Gauche_Select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLogo_Gauche_Select.Image = CType(resources.GetObject("imgLogo_Gauche_Select.Image"), System.Drawing.Image)
        Me.imgLogo_Gauche_Select.Location = New System.Drawing.Point(178, 395)
        Me.imgLogo_Gauche_Select.Name = "imgLogo_Gauche_Select"
        Me.imgLogo_Gauche_Select.Size = New System.Drawing.Size(12, 12)
        Me.imgLogo_Gauche_Select.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLogo_Gauche_Select.TabIndex = 95
        Me.imgLogo_Gauche_Select.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLogo_Gauche_Select, "Choisir un logo")
        '
        'lblLogo_Gauche
        '
        Me.lblLogo_Gauche.AutoSize = True
        Me.lblLogo_Gauche.ForeColor = System.Drawing.Color.Black
        Me.lblLogo_Gauche.Location = New System.Drawing.Point(13, 395)
        Me.lblLogo_Gauche.Name = "lblLogo_Gauche"
        Me.lblLogo_Gauche.Size = New System.Drawing.Size(159, 13)
        Me.lblLogo_Gauche.TabIndex = 94
        Me.lblLogo_Gauche.Text = "Logo de pied de page à gauche"
        '
        'imgLegal_Couleur
        '
        Me.imgLegal_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLegal_Couleur.Image = CType(resources.GetObject("imgLegal_Couleur.Image"), System.Drawing.Image)
        Me.imgLegal_Couleur.Location = New System.Drawing.Point(135, 371)
        Me.imgLegal_Couleur.Name = "imgLegal_Couleur"
        Me.imgLegal_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgLegal_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLegal_Couleur.TabIndex = 93
        Me.imgLegal_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLegal_Couleur, "Modifier la couleur du texte")
        '
        'imgLegal_Police
        '
        Me.imgLegal_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLegal_Police.Image = CType(resources.GetObject("imgLegal_Police.Image"), System.Drawing.Image)
        Me.imgLegal_Police.Location = New System.Drawing.Point(119, 371)
        Me.imgLegal_Police.Name = "imgLegal_Police"
        Me.imgLegal_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgLegal_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLegal_Police.TabIndex = 92
        Me.imgLegal_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLegal_Police, "Modifier la police d'écriture")
        '
        'lblLegal_Texte
        '
        Me.lblLegal_Texte.AutoSize = True
        Me.lblLegal_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblLegal_Texte.Location = New System.Drawing.Point(13, 371)
        Me.lblLegal_Texte.Name = "lblLegal_Texte"
        Me.lblLegal_Texte.Size = New System.Drawing.Size(100, 13)
        Me.lblLegal_Texte.TabIndex = 91
        Me.lblLegal_Texte.Text = "Informations légales"
        '
        'imgAdresse_Couleur
        '
        Me.imgAdresse_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgAdresse_Couleur.Image = CType(resources.GetObject("imgAdresse_Couleur.Image"), System.Drawing.Image)
        Me.imgAdresse_Couleur.Location = New System.Drawing.Point(123, 347)
        Me.imgAdresse_Couleur.Name = "imgAdresse_Couleur"
        Me.imgAdresse_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgAdresse_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgAdresse_Couleur.TabIndex = 90
        Me.imgAdresse_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgAdresse_Couleur, "Modifier la couleur du texte")
        '
        'imgAdresse_Police
        '
        Me.imgAdresse_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgAdresse_Police.Image = CType(resources.GetObject("imgAdresse_Police.Image"), System.Drawing.Image)
        Me.imgAdresse_Police.Location = New System.Drawing.Point(107, 347)
        Me.imgAdresse_Police.Name = "imgAdresse_Police"
        Me.imgAdresse_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgAdresse_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgAdresse_Police.TabIndex = 89
        Me.imgAdresse_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgAdresse_Police, "Modifier la police d'écriture")
        '
        'lblAdresse_Texte
        '
        Me.lblAdresse_Texte.AutoSize = True
        Me.lblAdresse_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblAdresse_Texte.Location = New System.Drawing.Point(13, 347)
        Me.lblAdresse_Texte.Name = "lblAdresse_Texte"
        Me.lblAdresse_Texte.Size = New System.Drawing.Size(88, 13)
        Me.lblAdresse_Texte.TabIndex = 88
        Me.lblAdresse_Texte.Text = "Adresse du client"
        '
        'imgEntete_Fond
        '
        Me.imgEntete_Fond.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgEntete_Fond.Image = CType(resources.GetObject("imgEntete_Fond.Image"), System.Drawing.Image)
        Me.imgEntete_Fond.Location = New System.Drawing.Point(163, 323)
        Me.imgEntete_Fond.Name = "imgEntete_Fond"
        Me.imgEntete_Fond.Size = New System.Drawing.Size(12, 12)
        Me.imgEntete_Fond.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgEntete_Fond.TabIndex = 87
        Me.imgEntete_Fond.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgEntete_Fond, "Changer la couleur de fond")
        '
        'imgEntete_Couleur
        '
        Me.imgEntete_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgEntete_Couleur.Image = CType(resources.GetObject("imgEntete_Couleur.Image"), System.Drawing.Image)
        Me.imgEntete_Couleur.Location = New System.Drawing.Point(147, 323)
        Me.imgEntete_Couleur.Name = "imgEntete_Couleur"
        Me.imgEntete_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgEntete_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgEntete_Couleur.TabIndex = 86
        Me.imgEntete_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgEntete_Couleur, "Modifier la couleur du texte")
        '
        'imgEntete_Police
        '
        Me.imgEntete_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgEntete_Police.Image = CType(resources.GetObject("imgEntete_Police.Image"), System.Drawing.Image)
        Me.imgEntete_Police.Location = New System.Drawing.Point(131, 323)
        Me.imgEntete_Police.Name = "imgEntete_Police"
        Me.imgEntete_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgEntete_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgEntete_Police.TabIndex = 85
        Me.imgEntete_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgEntete_Police, "Modifier la police d'écriture")
        '
        'lblEntete_Texte
        '
        Me.lblEntete_Texte.AutoSize = True
        Me.lblEntete_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblEntete_Texte.Location = New System.Drawing.Point(13, 323)
        Me.lblEntete_Texte.Name = "lblEntete_Texte"
        Me.lblEntete_Texte.Size = New System.Drawing.Size(112, 13)
        Me.lblEntete_Texte.TabIndex = 84
        Me.lblEntete_Texte.Text = "En-têtes des colonnes"
        '
        'imgDefaut_Couleur
        '
        Me.imgDefaut_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDefaut_Couleur.Image = CType(resources.GetObject("imgDefaut_Couleur.Image"), System.Drawing.Image)
        Me.imgDefaut_Couleur.Location = New System.Drawing.Point(120, 299)
        Me.imgDefaut_Couleur.Name = "imgDefaut_Couleur"
        Me.imgDefaut_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgDefaut_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgDefaut_Couleur.TabIndex = 83
        Me.imgDefaut_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgDefaut_Couleur, "Modifier la couleur du texte")
        '
        'imgDefaut_Police
        '
        Me.imgDefaut_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDefaut_Police.Image = CType(resources.GetObject("imgDefaut_Police.Image"), System.Drawing.Image)
        Me.imgDefaut_Police.Location = New System.Drawing.Point(104, 299)
        Me.imgDefaut_Police.Name = "imgDefaut_Police"
        Me.imgDefaut_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgDefaut_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgDefaut_Police.TabIndex = 82
        Me.imgDefaut_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgDefaut_Police, "Modifier la police d'écriture")
        '
        'lblDefaut_Texte
        '
        Me.lblDefaut_Texte.AutoSize = True
        Me.lblDefaut_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblDefaut_Texte.Location = New System.Drawing.Point(13, 299)
        Me.lblDefaut_Texte.Name = "lblDefaut_Texte"
        Me.lblDefaut_Texte.Size = New System.Drawing.Size(85, 13)
        Me.lblDefaut_Texte.TabIndex = 81
        Me.lblDefaut_Texte.Text = "Texte par défaut"
        '
        'imgRemarque_Couleur
        '
        Me.imgRemarque_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgRemarque_Couleur.Image = CType(resources.GetObject("imgRemarque_Couleur.Image"), System.Drawing.Image)
        Me.imgRemarque_Couleur.Location = New System.Drawing.Point(198, 275)
        Me.imgRemarque_Couleur.Name = "imgRemarque_Couleur"
        Me.imgRemarque_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgRemarque_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgRemarque_Couleur.TabIndex = 80
        Me.imgRemarque_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgRemarque_Couleur, "Modifier la couleur du texte")
        '
        'imgRemarque_Police
        '
        Me.imgRemarque_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgRemarque_Police.Image = CType(resources.GetObject("imgRemarque_Police.Image"), System.Drawing.Image)
        Me.imgRemarque_Police.Location = New System.Drawing.Point(182, 275)
        Me.imgRemarque_Police.Name = "imgRemarque_Police"
        Me.imgRemarque_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgRemarque_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgRemarque_Police.TabIndex = 79
        Me.imgRemarque_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgRemarque_Police, "Modifier la police d'écriture")
        '
        'lblRemarque_Texte
        '
        Me.lblRemarque_Texte.AutoSize = True
        Me.lblRemarque_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblRemarque_Texte.Location = New System.Drawing.Point(13, 275)
        Me.lblRemarque_Texte.Name = "lblRemarque_Texte"
        Me.lblRemarque_Texte.Size = New System.Drawing.Size(163, 13)
        Me.lblRemarque_Texte.TabIndex = 78
        Me.lblRemarque_Texte.Text = "Ligne de remarque du document "
        '
        'imgReference_Couleur
        '
        Me.imgReference_Couleur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgReference_Couleur.Image = CType(resources.GetObject("imgReference_Couleur.Image"), System.Drawing.Image)
        Me.imgReference_Couleur.Location = New System.Drawing.Point(165, 251)
        Me.imgReference_Couleur.Name = "imgReference_Couleur"
        Me.imgReference_Couleur.Size = New System.Drawing.Size(12, 12)
        Me.imgReference_Couleur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgReference_Couleur.TabIndex = 77
        Me.imgReference_Couleur.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgReference_Couleur, "Modifier la couleur du texte")
        '
        'imgReference_Police
        '
        Me.imgReference_Police.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgReference_Police.Image = CType(resources.GetObject("imgReference_Police.Image"), System.Drawing.Image)
        Me.imgReference_Police.Location = New System.Drawing.Point(149, 251)
        Me.imgReference_Police.Name = "imgReference_Police"
        Me.imgReference_Police.Size = New System.Drawing.Size(12, 12)
        Me.imgReference_Police.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgReference_Police.TabIndex = 76
        Me.imgReference_Police.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgReference_Police, "Modifier la police d'écriture")
        '
        'imgENTETE_3
        '
        Me.imgENTETE_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgENTETE_3.Image = CType(resources.GetObject("imgENTETE_3.Image"), System.Drawing.Image)
        Me.imgENTETE_3.Location = New System.Drawing.Point(135, 197)
        Me.imgENTETE_3.Name = "imgENTETE_3"
        Me.imgENTETE_3.Size = New System.Drawing.Size(12, 12)
        Me.imgENTETE_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgENTETE_3.TabIndex = 75
        Me.imgENTETE_3.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgENTETE_3, "Choisir un logo")
        '
        'lblReference_Texte
        '
        Me.lblReference_Texte.AutoSize = True
        Me.lblReference_Texte.ForeColor = System.Drawing.Color.Black
        Me.lblReference_Texte.Location = New System.Drawing.Point(13, 251)
        Me.lblReference_Texte.Name = "lblReference_Texte"
        Me.lblReference_Texte.Size = New System.Drawing.Size(130, 13)
        Me.lblReference_Texte.TabIndex = 73
        Me.lblReference_Texte.Text = "Références du document "
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(360, 64)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'optENTETE_2
        '
        Me.optENTETE_2.Location = New System.Drawing.Point(25, 169)
        Me.optENTETE_2.Name = "optENTETE_2"
        Me.optENTETE_2.Size = New System.Drawing.Size(279, 20)
        Me.optENTETE_2.TabIndex = 99
        Me.optENTETE_2.Text = "Utiliser un papier à en-tête et laisser un espace de "
        '
        'optENTETE_1
        '
        Me.optENTETE_1.Location = New System.Drawing.Point(25, 143)
        Me.optENTETE_1.Name = "optENTETE_1"
        Me.optENTETE_1.Size = New System.Drawing.Size(344, 20)
        Me.optENTETE_1.TabIndex = 100
        Me.optENTETE_1.Text = "Afficher le nom de la société et son adresse"
        '
        'optENTETE_3
        '
        Me.optENTETE_3.Location = New System.Drawing.Point(25, 192)
        Me.optENTETE_3.Name = "optENTETE_3"
        Me.optENTETE_3.Size = New System.Drawing.Size(104, 20)
        Me.optENTETE_3.TabIndex = 101
        Me.optENTETE_3.Text = "Afficher un logo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "En-tête du document :"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(348, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "mm"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgLogo_Gauche_Delete
        '
        Me.imgLogo_Gauche_Delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLogo_Gauche_Delete.Image = CType(resources.GetObject("imgLogo_Gauche_Delete.Image"), System.Drawing.Image)
        Me.imgLogo_Gauche_Delete.Location = New System.Drawing.Point(194, 395)
        Me.imgLogo_Gauche_Delete.Name = "imgLogo_Gauche_Delete"
        Me.imgLogo_Gauche_Delete.Size = New System.Drawing.Size(12, 12)
        Me.imgLogo_Gauche_Delete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo_Gauche_Delete.TabIndex = 105
        Me.imgLogo_Gauche_Delete.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLogo_Gauche_Delete, "Ne pas utiliser de logo")
        '
        'imgLogo_Droite_Delete
        '
        Me.imgLogo_Droite_Delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLogo_Droite_Delete.Image = CType(resources.GetObject("imgLogo_Droite_Delete.Image"), System.Drawing.Image)
        Me.imgLogo_Droite_Delete.Location = New System.Drawing.Point(184, 419)
        Me.imgLogo_Droite_Delete.Name = "imgLogo_Droite_Delete"
        Me.imgLogo_Droite_Delete.Size = New System.Drawing.Size(12, 12)
        Me.imgLogo_Droite_Delete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo_Droite_Delete.TabIndex = 106
        Me.imgLogo_Droite_Delete.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgLogo_Droite_Delete, "Ne pas utiliser de logo")
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'imgENTETE_4
        '
        Me.imgENTETE_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgENTETE_4.Image = CType(resources.GetObject("imgENTETE_4.Image"), System.Drawing.Image)
        Me.imgENTETE_4.Location = New System.Drawing.Point(251, 222)
        Me.imgENTETE_4.Name = "imgENTETE_4"
        Me.imgENTETE_4.Size = New System.Drawing.Size(12, 12)
        Me.imgENTETE_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgENTETE_4.TabIndex = 109
        Me.imgENTETE_4.TabStop = False
        Me.C1SuperTooltip1.SetToolTip(Me.imgENTETE_4, "Choisir un logo")
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Label9)
        Me.AllarexGroupBox1.Controls.Add(Me.Label8)
        Me.AllarexGroupBox1.Controls.Add(Me.chkDOC_LOGO_PAGE_SUITE)
        Me.AllarexGroupBox1.Controls.Add(Me.chkREGL_SHOW_DEVIS_ECHEANCE)
        Me.AllarexGroupBox1.Controls.Add(Me.Label5)
        Me.AllarexGroupBox1.Controls.Add(Me.txtDOC_IMAGE_PRINT_LARGEUR)
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.chkREGL_SHOW_FACT_ECHEANCE)
        Me.AllarexGroupBox1.Controls.Add(Me.Label6)
        Me.AllarexGroupBox1.Controls.Add(Me.chkCONFIG_MP_ADRESSE_BORDURE)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.chkLigne)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFACT_PRINT_ESPACE)
        Me.AllarexGroupBox1.Controls.Add(Me.txtDEVIS_PRINT_ESPACE)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(16, 438)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Autres options"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(680, 155)
        Me.AllarexGroupBox1.TabIndex = 108
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(645, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 20)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "%"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(340, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 20)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Largeur maximale des images à l'impression :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDOC_LOGO_PAGE_SUITE
        '
        Me.chkDOC_LOGO_PAGE_SUITE.Location = New System.Drawing.Point(16, 124)
        Me.chkDOC_LOGO_PAGE_SUITE.Name = "chkDOC_LOGO_PAGE_SUITE"
        Me.chkDOC_LOGO_PAGE_SUITE.Size = New System.Drawing.Size(342, 20)
        Me.chkDOC_LOGO_PAGE_SUITE.TabIndex = 119
        Me.chkDOC_LOGO_PAGE_SUITE.Text = "Afficher l'en-tête du document pour ceux de plusieurs pages."
        '
        'chkREGL_SHOW_DEVIS_ECHEANCE
        '
        Me.chkREGL_SHOW_DEVIS_ECHEANCE.Location = New System.Drawing.Point(16, 98)
        Me.chkREGL_SHOW_DEVIS_ECHEANCE.Name = "chkREGL_SHOW_DEVIS_ECHEANCE"
        Me.chkREGL_SHOW_DEVIS_ECHEANCE.Size = New System.Drawing.Size(319, 20)
        Me.chkREGL_SHOW_DEVIS_ECHEANCE.TabIndex = 115
        Me.chkREGL_SHOW_DEVIS_ECHEANCE.Text = "Afficher les dates d'échéances sur les devis"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(341, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(249, 20)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Espace entre les lignes des factures :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDOC_IMAGE_PRINT_LARGEUR
        '
        Me.txtDOC_IMAGE_PRINT_LARGEUR.Argument = Nothing
        Me.txtDOC_IMAGE_PRINT_LARGEUR.Location = New System.Drawing.Point(596, 71)
        Me.txtDOC_IMAGE_PRINT_LARGEUR.MaxLength = 3
        Me.txtDOC_IMAGE_PRINT_LARGEUR.Name = "txtDOC_IMAGE_PRINT_LARGEUR"
        Me.txtDOC_IMAGE_PRINT_LARGEUR.Size = New System.Drawing.Size(43, 20)
        Me.txtDOC_IMAGE_PRINT_LARGEUR.TabIndex = 116
        Me.txtDOC_IMAGE_PRINT_LARGEUR.Text = "0"
        Me.txtDOC_IMAGE_PRINT_LARGEUR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDOC_IMAGE_PRINT_LARGEUR.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(341, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 20)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Espace entre les lignes des devis :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkREGL_SHOW_FACT_ECHEANCE
        '
        Me.chkREGL_SHOW_FACT_ECHEANCE.Location = New System.Drawing.Point(16, 72)
        Me.chkREGL_SHOW_FACT_ECHEANCE.Name = "chkREGL_SHOW_FACT_ECHEANCE"
        Me.chkREGL_SHOW_FACT_ECHEANCE.Size = New System.Drawing.Size(319, 20)
        Me.chkREGL_SHOW_FACT_ECHEANCE.TabIndex = 114
        Me.chkREGL_SHOW_FACT_ECHEANCE.Text = "Afficher les dates d'échéances sur les factures"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(645, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 20)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "mm"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCONFIG_MP_ADRESSE_BORDURE
        '
        Me.chkCONFIG_MP_ADRESSE_BORDURE.Location = New System.Drawing.Point(16, 46)
        Me.chkCONFIG_MP_ADRESSE_BORDURE.Name = "chkCONFIG_MP_ADRESSE_BORDURE"
        Me.chkCONFIG_MP_ADRESSE_BORDURE.Size = New System.Drawing.Size(321, 20)
        Me.chkCONFIG_MP_ADRESSE_BORDURE.TabIndex = 107
        Me.chkCONFIG_MP_ADRESSE_BORDURE.Text = "Imprimer une bordure autour de l'adresse du client"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(645, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 20)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "mm"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLigne
        '
        Me.chkLigne.Location = New System.Drawing.Point(16, 20)
        Me.chkLigne.Name = "chkLigne"
        Me.chkLigne.Size = New System.Drawing.Size(319, 20)
        Me.chkLigne.TabIndex = 98
        Me.chkLigne.Text = "Tracer des pointillés entre chaque désignation"
        '
        'txtFACT_PRINT_ESPACE
        '
        Me.txtFACT_PRINT_ESPACE.Argument = Nothing
        Me.txtFACT_PRINT_ESPACE.Location = New System.Drawing.Point(596, 45)
        Me.txtFACT_PRINT_ESPACE.MaxLength = 50
        Me.txtFACT_PRINT_ESPACE.Name = "txtFACT_PRINT_ESPACE"
        Me.txtFACT_PRINT_ESPACE.Size = New System.Drawing.Size(43, 20)
        Me.txtFACT_PRINT_ESPACE.TabIndex = 111
        Me.txtFACT_PRINT_ESPACE.Text = "0,00"
        Me.txtFACT_PRINT_ESPACE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFACT_PRINT_ESPACE.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'txtDEVIS_PRINT_ESPACE
        '
        Me.txtDEVIS_PRINT_ESPACE.Argument = Nothing
        Me.txtDEVIS_PRINT_ESPACE.Location = New System.Drawing.Point(596, 19)
        Me.txtDEVIS_PRINT_ESPACE.MaxLength = 50
        Me.txtDEVIS_PRINT_ESPACE.Name = "txtDEVIS_PRINT_ESPACE"
        Me.txtDEVIS_PRINT_ESPACE.Size = New System.Drawing.Size(43, 20)
        Me.txtDEVIS_PRINT_ESPACE.TabIndex = 108
        Me.txtDEVIS_PRINT_ESPACE.Text = "0,00"
        Me.txtDEVIS_PRINT_ESPACE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDEVIS_PRINT_ESPACE.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'txtMarge_Haut
        '
        Me.txtMarge_Haut.Argument = Nothing
        Me.txtMarge_Haut.Location = New System.Drawing.Point(310, 169)
        Me.txtMarge_Haut.MaxLength = 50
        Me.txtMarge_Haut.Name = "txtMarge_Haut"
        Me.txtMarge_Haut.Size = New System.Drawing.Size(32, 20)
        Me.txtMarge_Haut.TabIndex = 103
        Me.txtMarge_Haut.Text = "50"
        Me.txtMarge_Haut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarge_Haut.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'CmdModifier
        '
        Me.CmdModifier.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.CmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(524, 607)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(83, 32)
        Me.CmdModifier.TabIndex = 71
        Me.CmdModifier.Texte = "Valider"
        Me.CmdModifier.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(613, 607)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(83, 32)
        Me.cmdAnnuler.TabIndex = 70
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'optENTETE_4
        '
        Me.optENTETE_4.Location = New System.Drawing.Point(25, 218)
        Me.optENTETE_4.Name = "optENTETE_4"
        Me.optENTETE_4.Size = New System.Drawing.Size(220, 20)
        Me.optENTETE_4.TabIndex = 110
        Me.optENTETE_4.Text = "Afficher un logo et le nom de la société"
        '
        'frmConf_MiseEnPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(706, 646)
        Me.Controls.Add(Me.imgENTETE_4)
        Me.Controls.Add(Me.optENTETE_4)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.imgLogo_Droite_Delete)
        Me.Controls.Add(Me.imgLogo_Gauche_Delete)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMarge_Haut)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optENTETE_3)
        Me.Controls.Add(Me.optENTETE_1)
        Me.Controls.Add(Me.optENTETE_2)
        Me.Controls.Add(Me.imgLogo_Droite_Select)
        Me.Controls.Add(Me.lblLogo_Droite)
        Me.Controls.Add(Me.imgLogo_Gauche_Select)
        Me.Controls.Add(Me.lblLogo_Gauche)
        Me.Controls.Add(Me.imgLegal_Couleur)
        Me.Controls.Add(Me.imgLegal_Police)
        Me.Controls.Add(Me.lblLegal_Texte)
        Me.Controls.Add(Me.imgAdresse_Couleur)
        Me.Controls.Add(Me.imgAdresse_Police)
        Me.Controls.Add(Me.lblAdresse_Texte)
        Me.Controls.Add(Me.imgEntete_Fond)
        Me.Controls.Add(Me.imgEntete_Couleur)
        Me.Controls.Add(Me.imgEntete_Police)
        Me.Controls.Add(Me.lblEntete_Texte)
        Me.Controls.Add(Me.imgDefaut_Couleur)
        Me.Controls.Add(Me.imgDefaut_Police)
        Me.Controls.Add(Me.lblDefaut_Texte)
        Me.Controls.Add(Me.imgRemarque_Couleur)
        Me.Controls.Add(Me.imgRemarque_Police)
        Me.Controls.Add(Me.lblRemarque_Texte)
        Me.Controls.Add(Me.imgReference_Couleur)
        Me.Controls.Add(Me.imgReference_Police)
        Me.Controls.Add(Me.imgENTETE_3)
        Me.Controls.Add(Me.lblReference_Texte)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConf_MiseEnPage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration - Mise en page"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.imgLogo_Droite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo_Gauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo_Droite_Select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo_Gauche_Select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLegal_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLegal_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAdresse_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAdresse_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEntete_Fond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEntete_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEntete_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefaut_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefaut_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRemarque_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRemarque_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgReference_Couleur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgReference_Police, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgENTETE_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo_Gauche_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo_Droite_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgENTETE_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents CmdModifier As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents lblLegal As System.Windows.Forms.Label
    Friend WithEvents lblAdresse As System.Windows.Forms.Label
    Friend WithEvents lblEntete As System.Windows.Forms.Label
    Friend WithEvents lblDefaut As System.Windows.Forms.Label
    Friend WithEvents lblRemarque As System.Windows.Forms.Label
    Friend WithEvents imgLogo_Droite As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo_Gauche As System.Windows.Forms.PictureBox
    Friend WithEvents lblLogo_Droite As System.Windows.Forms.Label
    Friend WithEvents lblLogo_Gauche As System.Windows.Forms.Label
    Friend WithEvents imgLegal_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgLegal_Police As System.Windows.Forms.PictureBox
    Friend WithEvents lblLegal_Texte As System.Windows.Forms.Label
    Friend WithEvents imgAdresse_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgAdresse_Police As System.Windows.Forms.PictureBox
    Friend WithEvents lblAdresse_Texte As System.Windows.Forms.Label
    Friend WithEvents imgEntete_Fond As System.Windows.Forms.PictureBox
    Friend WithEvents imgEntete_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgEntete_Police As System.Windows.Forms.PictureBox
    Friend WithEvents lblEntete_Texte As System.Windows.Forms.Label
    Friend WithEvents imgDefaut_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgDefaut_Police As System.Windows.Forms.PictureBox
    Friend WithEvents lblDefaut_Texte As System.Windows.Forms.Label
    Friend WithEvents imgRemarque_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgRemarque_Police As System.Windows.Forms.PictureBox
    Friend WithEvents lblRemarque_Texte As System.Windows.Forms.Label
    Friend WithEvents imgReference_Couleur As System.Windows.Forms.PictureBox
    Friend WithEvents imgReference_Police As System.Windows.Forms.PictureBox
    Friend WithEvents imgENTETE_3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblReference_Texte As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents imgLogo_Gauche_Select As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo_Droite_Select As System.Windows.Forms.PictureBox
    Friend WithEvents chkLigne As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMarge_Haut As AllarexTexteBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optENTETE_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optENTETE_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optENTETE_3 As System.Windows.Forms.RadioButton
    Friend WithEvents imgLogo_Gauche_Delete As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo_Droite_Delete As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDEVIS_PRINT_ESPACE As AllarexTexteBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFACT_PRINT_ESPACE As AllarexTexteBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents chkREGL_SHOW_FACT_ECHEANCE As System.Windows.Forms.CheckBox
    Friend WithEvents chkREGL_SHOW_DEVIS_ECHEANCE As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDOC_IMAGE_PRINT_LARGEUR As AllarexTexteBox
    Friend WithEvents chkDOC_LOGO_PAGE_SUITE As System.Windows.Forms.CheckBox
    Friend WithEvents optENTETE_4 As System.Windows.Forms.RadioButton
    Friend WithEvents imgENTETE_4 As System.Windows.Forms.PictureBox
    Friend WithEvents chkCONFIG_MP_ADRESSE_BORDURE As System.Windows.Forms.CheckBox
End Class
