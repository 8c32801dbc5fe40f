Partial Public Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmPremier_Lance_01_Accueil))
        Me.lblMainTitre = New System.Windows.Forms.Label()
        Me.ImageListe = New System.Windows.Forms.ImageList(Me.components)
        Me.Pic_Grand = New System.Windows.Forms.PictureBox()
        Me.Pic_Normal = New System.Windows.Forms.PictureBox()
        Me.Panel_01_0_Fixe = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel_01_1_Fixe = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel_01_2_Fixe = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel_02 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OptTypeInstallation03 = New System.Windows.Forms.RadioButton()
        Me.OptTypeInstallation02 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OptTypeInstallation01 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_03_1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtReseau_Shared_EmplacementServeur = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtReseau_BD_EmplacementServeur = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FolderBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderShared = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel_03_2 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtReseau_Shared_EmplacementClient = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtReseau_BD_EmplacementClient = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel_04 = New System.Windows.Forms.Panel()
        Me.imgProcess05 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblAutoConfiguration = New System.Windows.Forms.Label()
        Me.imgProcess04 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.imgProcess03 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.imgProcess02 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.imgProcess01 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel_05 = New System.Windows.Forms.Panel()
        Me.lstUtilisateur = New System.Windows.Forms.ListView()
        Me.ImgUtilisateur = New System.Windows.Forms.ImageList(Me.components)
        Me.chkUtilisateur = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel_08 = New System.Windows.Forms.Panel()
        Me.chkMAJ_Is = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel_06 = New System.Windows.Forms.Panel()
        Me.txtSoc_Forme = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmdPrecedent = New AllarexBoutonXP()
        Me.cmdSuivant = New AllarexBoutonXP()
        Me.cmdQuitter = New AllarexBoutonXP()
        Me.txtSoc_CP = New AllarexTexteBox()
        Me.txtSoc_Capital = New AllarexTexteBox()
        Me.txtSoc_RCSVille = New AllarexTexteBox()
        Me.txtSoc_RCS = New AllarexTexteBox()
        Me.txtSoc_Siret = New AllarexTexteBox()
        Me.txtSoc_TVAIntra = New AllarexTexteBox()
        Me.txtSoc_APE = New AllarexTexteBox()
        Me.txtSoc_Web = New AllarexTexteBox()
        Me.txtSoc_Mail = New AllarexTexteBox()
        Me.txtSoc_Fax = New AllarexTexteBox()
        Me.txtSoc_Tel = New AllarexTexteBox()
        Me.txtSoc_Ville = New AllarexTexteBox()
        Me.txtSoc_Adresse = New AllarexTexteBox()
        Me.txtSoc_RaisonSociale = New AllarexTexteBox()
        Me.cmdReseaux_Shared_EmplacementServeur = New AllarexBoutonXP()
        Me.cmdReseaux_BD_EmplacementServeur = New AllarexBoutonXP()
        Me.cmdReseaux_Shared_EmplacementClient = New AllarexBoutonXP()
        Me.cmdReseaux_BD_EmplacementClient = New AllarexBoutonXP()
        Me.cmdUTILISATEUR_Supprimer = New AllarexBoutonXP()
        Me.CmdUTILISATEUR_Modifier = New AllarexBoutonXP()
        Me.cmdUTILISATEUR_Ajouter = New AllarexBoutonXP()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        CType(Me.Pic_Grand, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Normal, ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_01_0_Fixe.SuspendLayout()
        Me.Panel_01_1_Fixe.SuspendLayout()
        Me.Panel_01_2_Fixe.SuspendLayout()
        Me.Panel_02.SuspendLayout()
        Me.Panel_03_1.SuspendLayout()
        Me.Panel_03_2.SuspendLayout()
        Me.Panel_04.SuspendLayout()
        CType(Me.imgProcess05, ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgProcess04, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProcess03, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProcess02, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProcess01, ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_05.SuspendLayout()
        Me.Panel_08.SuspendLayout()
        Me.Panel_06.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMainTitre
        '
        Me.lblMainTitre.BackColor = System.Drawing.Color.White
        Me.lblMainTitre.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainTitre.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblMainTitre.Location = New System.Drawing.Point(152, 9)
        Me.lblMainTitre.Name = "lblMainTitre"
        Me.lblMainTitre.Size = New System.Drawing.Size(440, 32)
        Me.lblMainTitre.TabIndex = 0
        Me.lblMainTitre.Text = "Premier lancement de PrileTor"
        '
        'ImageListe
        '
        Me.ImageListe.ImageStream = CType(resources.GetObject("ImageListe.ImageStream"), Windows.Forms.ImageListStreamer)
        Me.ImageListe.TransparentColor = System.Drawing.Color.White
        Me.ImageListe.Images.SetKeyName(0, "")
        Me.ImageListe.Images.SetKeyName(1, "")
        Me.ImageListe.Images.SetKeyName(2, "")
        '
        'Pic_Grand
        '
        Me.Pic_Grand.Image = CType(resources.GetObject("Pic_Grand.Image"), System.Drawing.Image)
        Me.Pic_Grand.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Grand.Name = "Pic_Grand"
        Me.Pic_Grand.Size = New System.Drawing.Size(600, 450)
        Me.Pic_Grand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Grand.TabIndex = 10
        Me.Pic_Grand.TabStop = False
        '
        'Pic_Normal
        '
        Me.Pic_Normal.Image = CType(resources.GetObject("Pic_Normal.Image"), System.Drawing.Image)
        Me.Pic_Normal.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Normal.Name = "Pic_Normal"
        Me.Pic_Normal.Size = New System.Drawing.Size(600, 450)
        Me.Pic_Normal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Normal.TabIndex = 11
        Me.Pic_Normal.TabStop = False
        '
        'Panel_01_0_Fixe
        '
        Me.Panel_01_0_Fixe.Controls.Add(Me.Label4)
        Me.Panel_01_0_Fixe.Location = New System.Drawing.Point(160, 48)
        Me.Panel_01_0_Fixe.Name = "Panel_01_0_Fixe"
        Me.Panel_01_0_Fixe.Size = New System.Drawing.Size(440, 40)
        Me.Panel_01_0_Fixe.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(368, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Accueil de l'assistant de PrileTor"
        '
        'Panel_01_1_Fixe
        '
        Me.Panel_01_1_Fixe.Controls.Add(Me.Label3)
        Me.Panel_01_1_Fixe.Controls.Add(Me.Label2)
        Me.Panel_01_1_Fixe.Location = New System.Drawing.Point(296, 96)
        Me.Panel_01_1_Fixe.Name = "Panel_01_1_Fixe"
        Me.Panel_01_1_Fixe.Size = New System.Drawing.Size(296, 140)
        Me.Panel_01_1_Fixe.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 65)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "A travers cet assistant vous allez pouvoir configurer le logiciel afin de l’adapte" &
    "r à votre structure informatique. Tout au long du processus vous serez guidé pas " &
    "à pas."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(285, 53)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Bienvenue dan le logiciel PrileTor. Ce logiciel permet de créer des devis e" &
    "t factures très facilement grâce à ses nombreuses fonctionnalités."
        '
        'Panel_01_2_Fixe
        '
        Me.Panel_01_2_Fixe.Controls.Add(Me.Label5)
        Me.Panel_01_2_Fixe.Location = New System.Drawing.Point(192, 352)
        Me.Panel_01_2_Fixe.Name = "Panel_01_2_Fixe"
        Me.Panel_01_2_Fixe.Size = New System.Drawing.Size(400, 40)
        Me.Panel_01_2_Fixe.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(382, 27)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Pour commencer la configuration veuillez cliquer sur le bouton ""Suivant""."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_02
        '
        Me.Panel_02.Controls.Add(Me.Label10)
        Me.Panel_02.Controls.Add(Me.Label9)
        Me.Panel_02.Controls.Add(Me.Label8)
        Me.Panel_02.Controls.Add(Me.OptTypeInstallation03)
        Me.Panel_02.Controls.Add(Me.OptTypeInstallation02)
        Me.Panel_02.Controls.Add(Me.Label7)
        Me.Panel_02.Controls.Add(Me.OptTypeInstallation01)
        Me.Panel_02.Controls.Add(Me.Label6)
        Me.Panel_02.Location = New System.Drawing.Point(627, 374)
        Me.Panel_02.Name = "Panel_02"
        Me.Panel_02.Size = New System.Drawing.Size(432, 344)
        Me.Panel_02.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(16, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 36)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Si vous n'êtes pas sûr de votre choix, veuillez choisir la première option."
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(408, 58)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Ce choix n'est pas figé. Vous pourrez par la suite à l'aide d'un conseiller de Al" &
    "p-Software évoluer vers une version mono ou multiposte."
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(19, 317)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(395, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Faites votre choix et cliquez sur le bouton ""Suivant""."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptTypeInstallation03
        '
        Me.OptTypeInstallation03.Location = New System.Drawing.Point(40, 160)
        Me.OptTypeInstallation03.Name = "OptTypeInstallation03"
        Me.OptTypeInstallation03.Size = New System.Drawing.Size(384, 40)
        Me.OptTypeInstallation03.TabIndex = 5
        Me.OptTypeInstallation03.Text = "Installation réseau pour un ordinateur client. Cette ordinateur se connectera au " &
    "réseau local pour utiliser la base de données existante."
        '
        'OptTypeInstallation02
        '
        Me.OptTypeInstallation02.Location = New System.Drawing.Point(40, 112)
        Me.OptTypeInstallation02.Name = "OptTypeInstallation02"
        Me.OptTypeInstallation02.Size = New System.Drawing.Size(384, 40)
        Me.OptTypeInstallation02.TabIndex = 4
        Me.OptTypeInstallation02.Text = "Installation réseau pour le serveur ou le poste principal. Cette ordinateur conti" &
    "endra la base de données qui sera partagée avec les autres utilisateurs."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(408, 48)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Tout d’abord PrileTor doit connaître votre type d’installation pour la cré" &
    "ation de la base de données. Choisissez l’option d’installation que vous souhait" &
    "é."
        '
        'OptTypeInstallation01
        '
        Me.OptTypeInstallation01.Checked = True
        Me.OptTypeInstallation01.Location = New System.Drawing.Point(40, 80)
        Me.OptTypeInstallation01.Name = "OptTypeInstallation01"
        Me.OptTypeInstallation01.Size = New System.Drawing.Size(384, 24)
        Me.OptTypeInstallation01.TabIndex = 2
        Me.OptTypeInstallation01.TabStop = True
        Me.OptTypeInstallation01.Text = "Installation monoposte (pour un seul ordinateur) [Option par défaut]"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(406, 24)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Choix du type d'installation"
        '
        'Panel_03_1
        '
        Me.Panel_03_1.Controls.Add(Me.Label17)
        Me.Panel_03_1.Controls.Add(Me.cmdReseaux_Shared_EmplacementServeur)
        Me.Panel_03_1.Controls.Add(Me.txtReseau_Shared_EmplacementServeur)
        Me.Panel_03_1.Controls.Add(Me.Label16)
        Me.Panel_03_1.Controls.Add(Me.cmdReseaux_BD_EmplacementServeur)
        Me.Panel_03_1.Controls.Add(Me.txtReseau_BD_EmplacementServeur)
        Me.Panel_03_1.Controls.Add(Me.Label15)
        Me.Panel_03_1.Controls.Add(Me.Label13)
        Me.Panel_03_1.Controls.Add(Me.Label11)
        Me.Panel_03_1.Controls.Add(Me.Label12)
        Me.Panel_03_1.Location = New System.Drawing.Point(620, 16)
        Me.Panel_03_1.Name = "Panel_03_1"
        Me.Panel_03_1.Size = New System.Drawing.Size(433, 344)
        Me.Panel_03_1.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(16, 216)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(408, 32)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Ne pas utiliser de chemin réseau du type \\SERVEUR\xxx, uniquement des lec" &
    "teurs physiques et lecteurs réseaux !"
        '
        'txtReseau_Shared_EmplacementServeur
        '
        Me.txtReseau_Shared_EmplacementServeur.Location = New System.Drawing.Point(16, 184)
        Me.txtReseau_Shared_EmplacementServeur.Name = "txtReseau_Shared_EmplacementServeur"
        Me.txtReseau_Shared_EmplacementServeur.Size = New System.Drawing.Size(368, 20)
        Me.txtReseau_Shared_EmplacementServeur.TabIndex = 13
        Me.txtReseau_Shared_EmplacementServeur.Text = "<>"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(12, 160)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(296, 23)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Emplacement souhaité pour les fichiers partagés :"
        '
        'txtReseau_BD_EmplacementServeur
        '
        Me.txtReseau_BD_EmplacementServeur.Location = New System.Drawing.Point(16, 128)
        Me.txtReseau_BD_EmplacementServeur.Name = "txtReseau_BD_EmplacementServeur"
        Me.txtReseau_BD_EmplacementServeur.Size = New System.Drawing.Size(368, 20)
        Me.txtReseau_BD_EmplacementServeur.TabIndex = 10
        Me.txtReseau_BD_EmplacementServeur.Text = "<>"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(16, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(296, 23)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Emplacement souhaité pour la base de données :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(168, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(247, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Faites vos choix et cliquez sur le bouton ""Suivant""."
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(408, 64)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 24)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Installation du serveur"
        '
        'FolderBD
        '
        Me.FolderBD.Description = "Veuillez sélectionner le dossier local qui contiendra la base de données ou direc" &
    "tement son emplacement réseau par un lecteur réseaux (exemple : Z:\) :"
        '
        'FolderShared
        '
        Me.FolderShared.Description = "Veuillez sélectionner le dossier local qui contiendra les documents partagés ou " &
    "directement son emplacement réseau par un lecteur réseaux (exemple : Z:\) : "
        '
        'Panel_03_2
        '
        Me.Panel_03_2.Controls.Add(Me.Label18)
        Me.Panel_03_2.Controls.Add(Me.cmdReseaux_Shared_EmplacementClient)
        Me.Panel_03_2.Controls.Add(Me.txtReseau_Shared_EmplacementClient)
        Me.Panel_03_2.Controls.Add(Me.Label19)
        Me.Panel_03_2.Controls.Add(Me.cmdReseaux_BD_EmplacementClient)
        Me.Panel_03_2.Controls.Add(Me.txtReseau_BD_EmplacementClient)
        Me.Panel_03_2.Controls.Add(Me.Label20)
        Me.Panel_03_2.Controls.Add(Me.Label22)
        Me.Panel_03_2.Controls.Add(Me.Label23)
        Me.Panel_03_2.Controls.Add(Me.Label24)
        Me.Panel_03_2.Location = New System.Drawing.Point(602, 24)
        Me.Panel_03_2.Name = "Panel_03_2"
        Me.Panel_03_2.Size = New System.Drawing.Size(433, 344)
        Me.Panel_03_2.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(16, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(408, 32)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Ne pas utiliser de chemin réseau du type \\SERVEUR\xxx, ni de lecteurs ph" &
    "ysiques (exemple : C:\) uniquement des lecteurs réseaux (exemple : Z:\) !"
        '
        'txtReseau_Shared_EmplacementClient
        '
        Me.txtReseau_Shared_EmplacementClient.Location = New System.Drawing.Point(16, 184)
        Me.txtReseau_Shared_EmplacementClient.Name = "txtReseau_Shared_EmplacementClient"
        Me.txtReseau_Shared_EmplacementClient.Size = New System.Drawing.Size(368, 20)
        Me.txtReseau_Shared_EmplacementClient.TabIndex = 13
        Me.txtReseau_Shared_EmplacementClient.Text = "<>"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(296, 23)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Emplacement des fichiers partagés :"
        '
        'txtReseau_BD_EmplacementClient
        '
        Me.txtReseau_BD_EmplacementClient.Location = New System.Drawing.Point(16, 128)
        Me.txtReseau_BD_EmplacementClient.Name = "txtReseau_BD_EmplacementClient"
        Me.txtReseau_BD_EmplacementClient.Size = New System.Drawing.Size(368, 20)
        Me.txtReseau_BD_EmplacementClient.TabIndex = 10
        Me.txtReseau_BD_EmplacementClient.Text = "<>"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(296, 23)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Emplacement de la base de données :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(168, 320)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(247, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Faites vos choix et cliquez sur le bouton ""Suivant""."
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(16, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(408, 40)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(368, 24)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Installation d'un poste client sur le réseau"
        '
        'Panel_04
        '
        Me.Panel_04.Controls.Add(Me.imgProcess05)
        Me.Panel_04.Controls.Add(Me.Label32)
        Me.Panel_04.Controls.Add(Me.GroupBox1)
        Me.Panel_04.Controls.Add(Me.imgProcess04)
        Me.Panel_04.Controls.Add(Me.Label30)
        Me.Panel_04.Controls.Add(Me.imgProcess03)
        Me.Panel_04.Controls.Add(Me.Label31)
        Me.Panel_04.Controls.Add(Me.imgProcess02)
        Me.Panel_04.Controls.Add(Me.Label26)
        Me.Panel_04.Controls.Add(Me.imgProcess01)
        Me.Panel_04.Controls.Add(Me.Label25)
        Me.Panel_04.Controls.Add(Me.Label27)
        Me.Panel_04.Controls.Add(Me.Label28)
        Me.Panel_04.Controls.Add(Me.Label29)
        Me.Panel_04.Location = New System.Drawing.Point(935, 317)
        Me.Panel_04.Name = "Panel_04"
        Me.Panel_04.Size = New System.Drawing.Size(432, 344)
        Me.Panel_04.TabIndex = 18
        '
        'imgProcess05
        '
        Me.imgProcess05.Location = New System.Drawing.Point(32, 160)
        Me.imgProcess05.Name = "imgProcess05"
        Me.imgProcess05.Size = New System.Drawing.Size(20, 20)
        Me.imgProcess05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgProcess05.TabIndex = 17
        Me.imgProcess05.TabStop = False
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(56, 164)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(368, 16)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "Vérification du répertoire partagé"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAutoConfiguration)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 188)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 124)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Résultats : "
        '
        'lblAutoConfiguration
        '
        Me.lblAutoConfiguration.Location = New System.Drawing.Point(8, 16)
        Me.lblAutoConfiguration.Name = "lblAutoConfiguration"
        Me.lblAutoConfiguration.Size = New System.Drawing.Size(380, 104)
        Me.lblAutoConfiguration.TabIndex = 0
        '
        'imgProcess04
        '
        Me.imgProcess04.Location = New System.Drawing.Point(32, 136)
        Me.imgProcess04.Name = "imgProcess04"
        Me.imgProcess04.Size = New System.Drawing.Size(20, 20)
        Me.imgProcess04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgProcess04.TabIndex = 14
        Me.imgProcess04.TabStop = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(56, 140)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(368, 16)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Peuplage de la base de données"
        '
        'imgProcess03
        '
        Me.imgProcess03.Location = New System.Drawing.Point(32, 112)
        Me.imgProcess03.Name = "imgProcess03"
        Me.imgProcess03.Size = New System.Drawing.Size(20, 20)
        Me.imgProcess03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgProcess03.TabIndex = 12
        Me.imgProcess03.TabStop = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(56, 116)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(368, 16)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "Création de la connection avec la base de données"
        '
        'imgProcess02
        '
        Me.imgProcess02.Location = New System.Drawing.Point(32, 88)
        Me.imgProcess02.Name = "imgProcess02"
        Me.imgProcess02.Size = New System.Drawing.Size(20, 20)
        Me.imgProcess02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgProcess02.TabIndex = 10
        Me.imgProcess02.TabStop = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(56, 92)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(368, 16)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Initialisation de la base de données"
        '
        'imgProcess01
        '
        Me.imgProcess01.Location = New System.Drawing.Point(32, 64)
        Me.imgProcess01.Name = "imgProcess01"
        Me.imgProcess01.Size = New System.Drawing.Size(20, 20)
        Me.imgProcess01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgProcess01.TabIndex = 8
        Me.imgProcess01.TabStop = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(56, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(368, 16)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Initialisation de la configuration locale"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(160, 320)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(254, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Faites votre choix et cliquez sur le bouton ""Suivant""."
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(16, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(408, 32)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Le logiciel est en train de réaliser sa configuration veuillez patienter pendant c" &
    "ette étape."
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(368, 24)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Auto-Configuration"
        '
        'Panel_05
        '
        Me.Panel_05.Controls.Add(Me.lstUtilisateur)
        Me.Panel_05.Controls.Add(Me.cmdUTILISATEUR_Supprimer)
        Me.Panel_05.Controls.Add(Me.CmdUTILISATEUR_Modifier)
        Me.Panel_05.Controls.Add(Me.cmdUTILISATEUR_Ajouter)
        Me.Panel_05.Controls.Add(Me.AllarexGroupBox1)
        Me.Panel_05.Controls.Add(Me.chkUtilisateur)
        Me.Panel_05.Controls.Add(Me.Label39)
        Me.Panel_05.Controls.Add(Me.Label40)
        Me.Panel_05.Controls.Add(Me.Label41)
        Me.Panel_05.Location = New System.Drawing.Point(683, 5)
        Me.Panel_05.Name = "Panel_05"
        Me.Panel_05.Size = New System.Drawing.Size(432, 344)
        Me.Panel_05.TabIndex = 19
        '
        'lstUtilisateur
        '
        Me.lstUtilisateur.FullRowSelect = True
        Me.lstUtilisateur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lstUtilisateur.Location = New System.Drawing.Point(24, 120)
        Me.lstUtilisateur.MultiSelect = False
        Me.lstUtilisateur.Name = "lstUtilisateur"
        Me.lstUtilisateur.Size = New System.Drawing.Size(392, 152)
        Me.lstUtilisateur.SmallImageList = Me.ImgUtilisateur
        Me.lstUtilisateur.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstUtilisateur.TabIndex = 14
        Me.lstUtilisateur.UseCompatibleStateImageBehavior = False
        Me.lstUtilisateur.View = System.Windows.Forms.View.List
        '
        'ImgUtilisateur
        '
        Me.ImgUtilisateur.ImageStream = CType(resources.GetObject("ImgUtilisateur.ImageStream"), Windows.Forms.ImageListStreamer)
        Me.ImgUtilisateur.TransparentColor = System.Drawing.Color.White
        Me.ImgUtilisateur.Images.SetKeyName(0, "")
        '
        'chkUtilisateur
        '
        Me.chkUtilisateur.Location = New System.Drawing.Point(16, 72)
        Me.chkUtilisateur.Name = "chkUtilisateur"
        Me.chkUtilisateur.Size = New System.Drawing.Size(396, 24)
        Me.chkUtilisateur.TabIndex = 7
        Me.chkUtilisateur.Text = "Je souhaite utiliser la fonction de gestions des utilisateurs"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(160, 320)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(254, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Faites votre choix et cliquez sur le bouton ""Suivant""."
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(16, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(408, 40)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Cette étape vous permet de choisir si vous souhaitez protéger le logiciel par un " &
    "mot de passe. Si vous souhaitez utiliser cette fonctionalité vous devez créer un " &
    "utilisateur avant de continuer."
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(368, 24)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Gestion des utilisateurs"
        '
        'Panel_08
        '
        Me.Panel_08.Controls.Add(Me.chkMAJ_Is)
        Me.Panel_08.Controls.Add(Me.Label33)
        Me.Panel_08.Controls.Add(Me.Label34)
        Me.Panel_08.Controls.Add(Me.Label35)
        Me.Panel_08.Location = New System.Drawing.Point(1059, 9)
        Me.Panel_08.Name = "Panel_08"
        Me.Panel_08.Size = New System.Drawing.Size(432, 344)
        Me.Panel_08.TabIndex = 20
        '
        'chkMAJ_Is
        '
        Me.chkMAJ_Is.Checked = True
        Me.chkMAJ_Is.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMAJ_Is.Location = New System.Drawing.Point(19, 99)
        Me.chkMAJ_Is.Name = "chkMAJ_Is"
        Me.chkMAJ_Is.Size = New System.Drawing.Size(397, 16)
        Me.chkMAJ_Is.TabIndex = 129
        Me.chkMAJ_Is.Text = "Activer les mises à jour automatique"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(52, 320)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(349, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Cliquez sur le bouton ""Terminer"" pour finaliser la configuration du lo" &
    "giciel."
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(16, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(408, 63)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(368, 24)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Fin de la configuration de base"
        '
        'Panel_06
        '
        Me.Panel_06.Controls.Add(Me.txtSoc_CP)
        Me.Panel_06.Controls.Add(Me.txtSoc_Forme)
        Me.Panel_06.Controls.Add(Me.Label36)
        Me.Panel_06.Controls.Add(Me.txtSoc_Capital)
        Me.Panel_06.Controls.Add(Me.Label55)
        Me.Panel_06.Controls.Add(Me.Label53)
        Me.Panel_06.Controls.Add(Me.txtSoc_RCSVille)
        Me.Panel_06.Controls.Add(Me.Label54)
        Me.Panel_06.Controls.Add(Me.txtSoc_RCS)
        Me.Panel_06.Controls.Add(Me.Label52)
        Me.Panel_06.Controls.Add(Me.txtSoc_Siret)
        Me.Panel_06.Controls.Add(Me.Label50)
        Me.Panel_06.Controls.Add(Me.txtSoc_TVAIntra)
        Me.Panel_06.Controls.Add(Me.Label51)
        Me.Panel_06.Controls.Add(Me.txtSoc_APE)
        Me.Panel_06.Controls.Add(Me.Label48)
        Me.Panel_06.Controls.Add(Me.txtSoc_Web)
        Me.Panel_06.Controls.Add(Me.Label49)
        Me.Panel_06.Controls.Add(Me.txtSoc_Mail)
        Me.Panel_06.Controls.Add(Me.Label47)
        Me.Panel_06.Controls.Add(Me.txtSoc_Fax)
        Me.Panel_06.Controls.Add(Me.Label46)
        Me.Panel_06.Controls.Add(Me.txtSoc_Tel)
        Me.Panel_06.Controls.Add(Me.Label45)
        Me.Panel_06.Controls.Add(Me.txtSoc_Ville)
        Me.Panel_06.Controls.Add(Me.Label44)
        Me.Panel_06.Controls.Add(Me.Label43)
        Me.Panel_06.Controls.Add(Me.txtSoc_Adresse)
        Me.Panel_06.Controls.Add(Me.Label42)
        Me.Panel_06.Controls.Add(Me.txtSoc_RaisonSociale)
        Me.Panel_06.Controls.Add(Me.Label37)
        Me.Panel_06.Controls.Add(Me.Label38)
        Me.Panel_06.Location = New System.Drawing.Point(1078, 16)
        Me.Panel_06.Name = "Panel_06"
        Me.Panel_06.Size = New System.Drawing.Size(432, 344)
        Me.Panel_06.TabIndex = 21
        '
        'txtSoc_Forme
        '
        Me.txtSoc_Forme.Items.AddRange(New Object() {"EURL", "Individuelle", "SA", "SARL", "SAS", "SCI", "SNC"})
        Me.txtSoc_Forme.Location = New System.Drawing.Point(108, 312)
        Me.txtSoc_Forme.Name = "txtSoc_Forme"
        Me.txtSoc_Forme.Size = New System.Drawing.Size(100, 21)
        Me.txtSoc_Forme.Sorted = True
        Me.txtSoc_Forme.TabIndex = 20
        Me.txtSoc_Forme.Text = "SARL"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(212, 312)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 20)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Capital :"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(20, 312)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(92, 20)
        Me.Label55.TabIndex = 33
        Me.Label55.Text = "Forme juridique :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(212, 288)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 20)
        Me.Label53.TabIndex = 32
        Me.Label53.Text = "Ville du RCS :"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(20, 288)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(84, 20)
        Me.Label54.TabIndex = 30
        Me.Label54.Text = "Numéro RCS :"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(20, 264)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(72, 20)
        Me.Label52.TabIndex = 28
        Me.Label52.Text = "SIRET :"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(212, 240)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 20)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "TVA Intra. :"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(20, 240)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(84, 20)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Code APE :"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(20, 216)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 20)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "Site internet :"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(20, 192)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 20)
        Me.Label49.TabIndex = 20
        Me.Label49.Text = "E-mail :"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(212, 168)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 20)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Télécopieur :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(20, 168)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 20)
        Me.Label46.TabIndex = 16
        Me.Label46.Text = "Téléphone :"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(212, 144)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 20)
        Me.Label45.TabIndex = 14
        Me.Label45.Text = "Ville :"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(20, 144)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(84, 20)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "Code postal :"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(20, 92)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(84, 20)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "Adresse :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(20, 68)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 20)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "Raison sociale :"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(16, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(408, 28)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "Cette étape va permettre de vous identifier sur tous vos documents. Si certaines " &
    "valeurs ne s'applique pas pour votre cas veuillez laisser les zones vides."
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(8, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(368, 24)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "Informations sur votre société"
        '
        'cmdPrecedent
        '
        Me.cmdPrecedent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrecedent.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdPrecedent.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdPrecedent.CommandArgument = Nothing
        Me.cmdPrecedent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrecedent.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPrecedent.Location = New System.Drawing.Point(301, 408)
        Me.cmdPrecedent.Name = "cmdPrecedent"
        Me.cmdPrecedent.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdPrecedent.Picture_File = CType(resources.GetObject("cmdPrecedent.Picture_File"), System.Drawing.Image)
        Me.cmdPrecedent.Size = New System.Drawing.Size(97, 32)
        Me.cmdPrecedent.TabIndex = 9
        Me.cmdPrecedent.Texte = "Précedent"
        Me.cmdPrecedent.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdPrecedent.ToolTipText = Nothing
        '
        'cmdSuivant
        '
        Me.cmdSuivant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSuivant.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSuivant.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSuivant.CommandArgument = Nothing
        Me.cmdSuivant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSuivant.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSuivant.Location = New System.Drawing.Point(404, 408)
        Me.cmdSuivant.Name = "cmdSuivant"
        Me.cmdSuivant.Picture_Align = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdSuivant.Picture_File = CType(resources.GetObject("cmdSuivant.Picture_File"), System.Drawing.Image)
        Me.cmdSuivant.Size = New System.Drawing.Size(97, 32)
        Me.cmdSuivant.TabIndex = 8
        Me.cmdSuivant.Texte = "Suivant"
        Me.cmdSuivant.TexteAlign = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSuivant.ToolTipText = Nothing
        '
        'cmdQuitter
        '
        Me.cmdQuitter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuitter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdQuitter.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdQuitter.CommandArgument = Nothing
        Me.cmdQuitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdQuitter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdQuitter.Location = New System.Drawing.Point(508, 408)
        Me.cmdQuitter.Name = "cmdQuitter"
        Me.cmdQuitter.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdQuitter.Picture_File = CType(resources.GetObject("cmdQuitter.Picture_File"), System.Drawing.Image)
        Me.cmdQuitter.Size = New System.Drawing.Size(81, 32)
        Me.cmdQuitter.TabIndex = 6
        Me.cmdQuitter.Texte = "Quitter"
        Me.cmdQuitter.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdQuitter.ToolTipText = Nothing
        '
        'txtSoc_CP
        '
        Me.txtSoc_CP.Argument = Nothing
        Me.txtSoc_CP.Location = New System.Drawing.Point(108, 144)
        Me.txtSoc_CP.MaxLength = 50
        Me.txtSoc_CP.Name = "txtSoc_CP"
        Me.txtSoc_CP.Size = New System.Drawing.Size(197, 20)
        Me.txtSoc_CP.TabIndex = 9
        Me.txtSoc_CP.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Capital
        '
        Me.txtSoc_Capital.Argument = Nothing
        Me.txtSoc_Capital.Location = New System.Drawing.Point(292, 312)
        Me.txtSoc_Capital.MaxLength = 50
        Me.txtSoc_Capital.Name = "txtSoc_Capital"
        Me.txtSoc_Capital.Size = New System.Drawing.Size(132, 20)
        Me.txtSoc_Capital.TabIndex = 21
        Me.txtSoc_Capital.Text = "0"
        Me.txtSoc_Capital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoc_Capital.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'txtSoc_RCSVille
        '
        Me.txtSoc_RCSVille.Argument = Nothing
        Me.txtSoc_RCSVille.Location = New System.Drawing.Point(292, 288)
        Me.txtSoc_RCSVille.MaxLength = 50
        Me.txtSoc_RCSVille.Name = "txtSoc_RCSVille"
        Me.txtSoc_RCSVille.Size = New System.Drawing.Size(132, 20)
        Me.txtSoc_RCSVille.TabIndex = 19
        Me.txtSoc_RCSVille.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_RCS
        '
        Me.txtSoc_RCS.Argument = Nothing
        Me.txtSoc_RCS.Location = New System.Drawing.Point(108, 288)
        Me.txtSoc_RCS.MaxLength = 50
        Me.txtSoc_RCS.Name = "txtSoc_RCS"
        Me.txtSoc_RCS.Size = New System.Drawing.Size(197, 20)
        Me.txtSoc_RCS.TabIndex = 18
        Me.txtSoc_RCS.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Siret
        '
        Me.txtSoc_Siret.Argument = Nothing
        Me.txtSoc_Siret.Location = New System.Drawing.Point(108, 264)
        Me.txtSoc_Siret.MaxLength = 50
        Me.txtSoc_Siret.Name = "txtSoc_Siret"
        Me.txtSoc_Siret.Size = New System.Drawing.Size(316, 20)
        Me.txtSoc_Siret.TabIndex = 17
        Me.txtSoc_Siret.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_TVAIntra
        '
        Me.txtSoc_TVAIntra.Argument = Nothing
        Me.txtSoc_TVAIntra.Location = New System.Drawing.Point(280, 240)
        Me.txtSoc_TVAIntra.MaxLength = 50
        Me.txtSoc_TVAIntra.Name = "txtSoc_TVAIntra"
        Me.txtSoc_TVAIntra.Size = New System.Drawing.Size(144, 20)
        Me.txtSoc_TVAIntra.TabIndex = 16
        Me.txtSoc_TVAIntra.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_APE
        '
        Me.txtSoc_APE.Argument = Nothing
        Me.txtSoc_APE.Location = New System.Drawing.Point(108, 240)
        Me.txtSoc_APE.MaxLength = 50
        Me.txtSoc_APE.Name = "txtSoc_APE"
        Me.txtSoc_APE.Size = New System.Drawing.Size(197, 20)
        Me.txtSoc_APE.TabIndex = 15
        Me.txtSoc_APE.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Web
        '
        Me.txtSoc_Web.Argument = Nothing
        Me.txtSoc_Web.Location = New System.Drawing.Point(108, 216)
        Me.txtSoc_Web.MaxLength = 50
        Me.txtSoc_Web.Name = "txtSoc_Web"
        Me.txtSoc_Web.Size = New System.Drawing.Size(316, 20)
        Me.txtSoc_Web.TabIndex = 14
        Me.txtSoc_Web.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Mail
        '
        Me.txtSoc_Mail.Argument = Nothing
        Me.txtSoc_Mail.Location = New System.Drawing.Point(108, 192)
        Me.txtSoc_Mail.MaxLength = 50
        Me.txtSoc_Mail.Name = "txtSoc_Mail"
        Me.txtSoc_Mail.Size = New System.Drawing.Size(316, 20)
        Me.txtSoc_Mail.TabIndex = 13
        Me.txtSoc_Mail.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Fax
        '
        Me.txtSoc_Fax.Argument = Nothing
        Me.txtSoc_Fax.Location = New System.Drawing.Point(288, 168)
        Me.txtSoc_Fax.MaxLength = 50
        Me.txtSoc_Fax.Name = "txtSoc_Fax"
        Me.txtSoc_Fax.Size = New System.Drawing.Size(136, 20)
        Me.txtSoc_Fax.TabIndex = 12
        Me.txtSoc_Fax.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Tel
        '
        Me.txtSoc_Tel.Argument = Nothing
        Me.txtSoc_Tel.Location = New System.Drawing.Point(108, 168)
        Me.txtSoc_Tel.MaxLength = 50
        Me.txtSoc_Tel.Name = "txtSoc_Tel"
        Me.txtSoc_Tel.Size = New System.Drawing.Size(197, 20)
        Me.txtSoc_Tel.TabIndex = 11
        Me.txtSoc_Tel.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Ville
        '
        Me.txtSoc_Ville.Argument = Nothing
        Me.txtSoc_Ville.Location = New System.Drawing.Point(248, 144)
        Me.txtSoc_Ville.MaxLength = 50
        Me.txtSoc_Ville.Name = "txtSoc_Ville"
        Me.txtSoc_Ville.Size = New System.Drawing.Size(176, 20)
        Me.txtSoc_Ville.TabIndex = 10
        Me.txtSoc_Ville.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Adresse
        '
        Me.txtSoc_Adresse.Argument = Nothing
        Me.txtSoc_Adresse.Location = New System.Drawing.Point(108, 92)
        Me.txtSoc_Adresse.MaxLength = 255
        Me.txtSoc_Adresse.Multiline = True
        Me.txtSoc_Adresse.Name = "txtSoc_Adresse"
        Me.txtSoc_Adresse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSoc_Adresse.Size = New System.Drawing.Size(316, 48)
        Me.txtSoc_Adresse.TabIndex = 8
        Me.txtSoc_Adresse.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_RaisonSociale
        '
        Me.txtSoc_RaisonSociale.Argument = Nothing
        Me.txtSoc_RaisonSociale.Location = New System.Drawing.Point(108, 68)
        Me.txtSoc_RaisonSociale.MaxLength = 50
        Me.txtSoc_RaisonSociale.Name = "txtSoc_RaisonSociale"
        Me.txtSoc_RaisonSociale.Size = New System.Drawing.Size(316, 20)
        Me.txtSoc_RaisonSociale.TabIndex = 7
        Me.txtSoc_RaisonSociale.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdReseaux_Shared_EmplacementServeur
        '
        Me.cmdReseaux_Shared_EmplacementServeur.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReseaux_Shared_EmplacementServeur.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdReseaux_Shared_EmplacementServeur.CommandArgument = Nothing
        Me.cmdReseaux_Shared_EmplacementServeur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdReseaux_Shared_EmplacementServeur.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdReseaux_Shared_EmplacementServeur.Location = New System.Drawing.Point(392, 184)
        Me.cmdReseaux_Shared_EmplacementServeur.Name = "cmdReseaux_Shared_EmplacementServeur"
        Me.cmdReseaux_Shared_EmplacementServeur.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdReseaux_Shared_EmplacementServeur.Picture_File = Nothing
        Me.cmdReseaux_Shared_EmplacementServeur.Size = New System.Drawing.Size(32, 16)
        Me.cmdReseaux_Shared_EmplacementServeur.TabIndex = 15
        Me.cmdReseaux_Shared_EmplacementServeur.Texte = "..."
        Me.cmdReseaux_Shared_EmplacementServeur.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdReseaux_Shared_EmplacementServeur.ToolTipText = Nothing
        '
        'cmdReseaux_BD_EmplacementServeur
        '
        Me.cmdReseaux_BD_EmplacementServeur.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReseaux_BD_EmplacementServeur.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdReseaux_BD_EmplacementServeur.CommandArgument = Nothing
        Me.cmdReseaux_BD_EmplacementServeur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdReseaux_BD_EmplacementServeur.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdReseaux_BD_EmplacementServeur.Location = New System.Drawing.Point(392, 128)
        Me.cmdReseaux_BD_EmplacementServeur.Name = "cmdReseaux_BD_EmplacementServeur"
        Me.cmdReseaux_BD_EmplacementServeur.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdReseaux_BD_EmplacementServeur.Picture_File = Nothing
        Me.cmdReseaux_BD_EmplacementServeur.Size = New System.Drawing.Size(32, 16)
        Me.cmdReseaux_BD_EmplacementServeur.TabIndex = 12
        Me.cmdReseaux_BD_EmplacementServeur.Texte = "..."
        Me.cmdReseaux_BD_EmplacementServeur.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdReseaux_BD_EmplacementServeur.ToolTipText = Nothing
        '
        'cmdReseaux_Shared_EmplacementClient
        '
        Me.cmdReseaux_Shared_EmplacementClient.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReseaux_Shared_EmplacementClient.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdReseaux_Shared_EmplacementClient.CommandArgument = Nothing
        Me.cmdReseaux_Shared_EmplacementClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdReseaux_Shared_EmplacementClient.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdReseaux_Shared_EmplacementClient.Location = New System.Drawing.Point(392, 184)
        Me.cmdReseaux_Shared_EmplacementClient.Name = "cmdReseaux_Shared_EmplacementClient"
        Me.cmdReseaux_Shared_EmplacementClient.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdReseaux_Shared_EmplacementClient.Picture_File = Nothing
        Me.cmdReseaux_Shared_EmplacementClient.Size = New System.Drawing.Size(32, 16)
        Me.cmdReseaux_Shared_EmplacementClient.TabIndex = 15
        Me.cmdReseaux_Shared_EmplacementClient.Texte = "..."
        Me.cmdReseaux_Shared_EmplacementClient.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdReseaux_Shared_EmplacementClient.ToolTipText = Nothing
        '
        'cmdReseaux_BD_EmplacementClient
        '
        Me.cmdReseaux_BD_EmplacementClient.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdReseaux_BD_EmplacementClient.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdReseaux_BD_EmplacementClient.CommandArgument = Nothing
        Me.cmdReseaux_BD_EmplacementClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdReseaux_BD_EmplacementClient.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdReseaux_BD_EmplacementClient.Location = New System.Drawing.Point(392, 128)
        Me.cmdReseaux_BD_EmplacementClient.Name = "cmdReseaux_BD_EmplacementClient"
        Me.cmdReseaux_BD_EmplacementClient.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdReseaux_BD_EmplacementClient.Picture_File = Nothing
        Me.cmdReseaux_BD_EmplacementClient.Size = New System.Drawing.Size(32, 16)
        Me.cmdReseaux_BD_EmplacementClient.TabIndex = 12
        Me.cmdReseaux_BD_EmplacementClient.Texte = "..."
        Me.cmdReseaux_BD_EmplacementClient.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdReseaux_BD_EmplacementClient.ToolTipText = Nothing
        '
        'cmdUTILISATEUR_Supprimer
        '
        Me.cmdUTILISATEUR_Supprimer.Bouton_BackGround = System.Drawing.Color.White
        Me.cmdUTILISATEUR_Supprimer.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdUTILISATEUR_Supprimer.CommandArgument = Nothing
        Me.cmdUTILISATEUR_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUTILISATEUR_Supprimer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdUTILISATEUR_Supprimer.Enabled = False
        Me.cmdUTILISATEUR_Supprimer.Location = New System.Drawing.Point(200, 280)
        Me.cmdUTILISATEUR_Supprimer.Name = "cmdUTILISATEUR_Supprimer"
        Me.cmdUTILISATEUR_Supprimer.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdUTILISATEUR_Supprimer.Picture_File = CType(resources.GetObject("cmdUTILISATEUR_Supprimer.Picture_File"), System.Drawing.Image)
        Me.cmdUTILISATEUR_Supprimer.Size = New System.Drawing.Size(80, 24)
        Me.cmdUTILISATEUR_Supprimer.TabIndex = 13
        Me.cmdUTILISATEUR_Supprimer.Texte = "Supprimer"
        Me.cmdUTILISATEUR_Supprimer.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdUTILISATEUR_Supprimer.ToolTipText = Nothing
        '
        'CmdUTILISATEUR_Modifier
        '
        Me.CmdUTILISATEUR_Modifier.Bouton_BackGround = System.Drawing.Color.White
        Me.CmdUTILISATEUR_Modifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdUTILISATEUR_Modifier.CommandArgument = Nothing
        Me.CmdUTILISATEUR_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdUTILISATEUR_Modifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdUTILISATEUR_Modifier.Enabled = False
        Me.CmdUTILISATEUR_Modifier.Location = New System.Drawing.Point(112, 280)
        Me.CmdUTILISATEUR_Modifier.Name = "CmdUTILISATEUR_Modifier"
        Me.CmdUTILISATEUR_Modifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdUTILISATEUR_Modifier.Picture_File = CType(resources.GetObject("CmdUTILISATEUR_Modifier.Picture_File"), System.Drawing.Image)
        Me.CmdUTILISATEUR_Modifier.Size = New System.Drawing.Size(80, 24)
        Me.CmdUTILISATEUR_Modifier.TabIndex = 12
        Me.CmdUTILISATEUR_Modifier.Texte = "Modifier"
        Me.CmdUTILISATEUR_Modifier.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdUTILISATEUR_Modifier.ToolTipText = Nothing
        '
        'cmdUTILISATEUR_Ajouter
        '
        Me.cmdUTILISATEUR_Ajouter.Bouton_BackGround = System.Drawing.Color.White
        Me.cmdUTILISATEUR_Ajouter.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdUTILISATEUR_Ajouter.CommandArgument = Nothing
        Me.cmdUTILISATEUR_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUTILISATEUR_Ajouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdUTILISATEUR_Ajouter.Enabled = False
        Me.cmdUTILISATEUR_Ajouter.Location = New System.Drawing.Point(24, 280)
        Me.cmdUTILISATEUR_Ajouter.Name = "cmdUTILISATEUR_Ajouter"
        Me.cmdUTILISATEUR_Ajouter.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdUTILISATEUR_Ajouter.Picture_File = CType(resources.GetObject("cmdUTILISATEUR_Ajouter.Picture_File"), System.Drawing.Image)
        Me.cmdUTILISATEUR_Ajouter.Size = New System.Drawing.Size(80, 24)
        Me.cmdUTILISATEUR_Ajouter.TabIndex = 11
        Me.cmdUTILISATEUR_Ajouter.Texte = "Ajouter"
        Me.cmdUTILISATEUR_Ajouter.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdUTILISATEUR_Ajouter.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(12, 100)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Liste des utilisateurs"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(416, 216)
        Me.AllarexGroupBox1.TabIndex = 8
        '
        'FrmPremier_Lance_01_Accueil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(599, 447)
        Me.Controls.Add(Me.cmdPrecedent)
        Me.Controls.Add(Me.cmdSuivant)
        Me.Controls.Add(Me.cmdQuitter)
        Me.Controls.Add(Me.Panel_01_2_Fixe)
        Me.Controls.Add(Me.Panel_01_1_Fixe)
        Me.Controls.Add(Me.Panel_01_0_Fixe)
        Me.Controls.Add(Me.lblMainTitre)
        Me.Controls.Add(Me.Panel_02)
        Me.Controls.Add(Me.Panel_06)
        Me.Controls.Add(Me.Panel_04)
        Me.Controls.Add(Me.Panel_03_1)
        Me.Controls.Add(Me.Panel_03_2)
        Me.Controls.Add(Me.Panel_05)
        Me.Controls.Add(Me.Panel_08)
        Me.Controls.Add(Me.Pic_Grand)
        Me.Controls.Add(Me.Pic_Normal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPremier_Lance_01_Accueil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assistant premier démarrage - PrileTor"
        CType(Me.Pic_Grand, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Normal, ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_01_0_Fixe.ResumeLayout(False)
        Me.Panel_01_1_Fixe.ResumeLayout(False)
        Me.Panel_01_2_Fixe.ResumeLayout(False)
        Me.Panel_02.ResumeLayout(False)
        Me.Panel_03_1.ResumeLayout(False)
        Me.Panel_03_1.PerformLayout()
        Me.Panel_03_2.ResumeLayout(False)
        Me.Panel_03_2.PerformLayout()
        Me.Panel_04.ResumeLayout(False)
        Me.Panel_04.PerformLayout()
        CType(Me.imgProcess05, ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.imgProcess04, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProcess03, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProcess02, ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProcess01, ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_05.ResumeLayout(False)
        Me.Panel_05.PerformLayout()
        Me.Panel_08.ResumeLayout(False)
        Me.Panel_08.PerformLayout()
        Me.Panel_06.ResumeLayout(False)
        Me.Panel_06.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
