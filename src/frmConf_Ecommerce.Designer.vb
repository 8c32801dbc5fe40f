<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf_Ecommerce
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConf_Ecommerce))
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.chkCONF_ECOMMERCE = New System.Windows.Forms.CheckBox()
        Me.cmdAide = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        Me.txtCONF_SMTP_AUTH_PASSWORD = New AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCONF_SMTP_AUTH_USER = New AllarexTexteBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkCONF_SMTP_AUTH = New System.Windows.Forms.CheckBox()
        Me.txtCONF_SMTP_SERVEUR = New AllarexTexteBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpParametre = New AllarexGroupBox()
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL = New AllarexTexteBox()
        Me.chkCONF_ECOMMERCE_NOTIFICATION = New System.Windows.Forms.CheckBox()
        Me.txtCONF_ECOMMERCE_RETOUR_URL = New AllarexTexteBox()
        Me.cmdActualiser = New AllarexBoutonXP()
        Me.chkCONF_ECOMMERCE_RETOUR = New System.Windows.Forms.CheckBox()
        Me.txtCONF_ECOMMERCE_URL_XML = New AllarexTexteBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdModifier = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.grpParametre.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-144, 442)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 89
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(472, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 85
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(313, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(154, 24)
        Me.lblTitre.TabIndex = 84
        Me.lblTitre.Text = "Configuration e-commerce"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(299, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 83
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
        Me.PictureBox3.TabIndex = 82
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-144, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 40)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'chkCONF_ECOMMERCE
        '
        Me.chkCONF_ECOMMERCE.Location = New System.Drawing.Point(13, 52)
        Me.chkCONF_ECOMMERCE.Name = "chkCONF_ECOMMERCE"
        Me.chkCONF_ECOMMERCE.Size = New System.Drawing.Size(446, 20)
        Me.chkCONF_ECOMMERCE.TabIndex = 109
        Me.chkCONF_ECOMMERCE.Text = "Activer la liaison e-commerce au lancement du logiciel"
        '
        'cmdAide
        '
        Me.cmdAide.ActiveLinkColor = System.Drawing.Color.Black
        Me.cmdAide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAide.LinkColor = System.Drawing.Color.Black
        Me.cmdAide.Location = New System.Drawing.Point(39, 416)
        Me.cmdAide.Name = "cmdAide"
        Me.cmdAide.Size = New System.Drawing.Size(415, 20)
        Me.cmdAide.TabIndex = 111
        Me.cmdAide.TabStop = True
        Me.cmdAide.Text = "Pour obtenir de l'aide veuillez consulter notre documentation en ligne"
        Me.cmdAide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 416)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 112
        Me.PictureBox1.TabStop = False
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.txtCONF_SMTP_AUTH_PASSWORD)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCONF_SMTP_AUTH_USER)
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.chkCONF_SMTP_AUTH)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCONF_SMTP_SERVEUR)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(10, 280)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Configuration SMTP pour l'envoi de notification et des actions de type mail "
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(444, 130)
        Me.AllarexGroupBox1.TabIndex = 113
        '
        'txtCONF_SMTP_AUTH_PASSWORD
        '
        Me.txtCONF_SMTP_AUTH_PASSWORD.Argument = Nothing
        Me.txtCONF_SMTP_AUTH_PASSWORD.Location = New System.Drawing.Point(111, 94)
        Me.txtCONF_SMTP_AUTH_PASSWORD.MaxLength = 0
        Me.txtCONF_SMTP_AUTH_PASSWORD.Name = "txtCONF_SMTP_AUTH_PASSWORD"
        Me.txtCONF_SMTP_AUTH_PASSWORD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtCONF_SMTP_AUTH_PASSWORD.Size = New System.Drawing.Size(322, 20)
        Me.txtCONF_SMTP_AUTH_PASSWORD.TabIndex = 257
        Me.txtCONF_SMTP_AUTH_PASSWORD.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        Me.txtCONF_SMTP_AUTH_PASSWORD.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 20)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Mot de passe : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCONF_SMTP_AUTH_USER
        '
        Me.txtCONF_SMTP_AUTH_USER.Argument = Nothing
        Me.txtCONF_SMTP_AUTH_USER.Location = New System.Drawing.Point(111, 68)
        Me.txtCONF_SMTP_AUTH_USER.MaxLength = 0
        Me.txtCONF_SMTP_AUTH_USER.Name = "txtCONF_SMTP_AUTH_USER"
        Me.txtCONF_SMTP_AUTH_USER.Size = New System.Drawing.Size(322, 20)
        Me.txtCONF_SMTP_AUTH_USER.TabIndex = 255
        Me.txtCONF_SMTP_AUTH_USER.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 20)
        Me.Label3.TabIndex = 256
        Me.Label3.Text = "Utilisateur : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCONF_SMTP_AUTH
        '
        Me.chkCONF_SMTP_AUTH.Location = New System.Drawing.Point(16, 47)
        Me.chkCONF_SMTP_AUTH.Name = "chkCONF_SMTP_AUTH"
        Me.chkCONF_SMTP_AUTH.Size = New System.Drawing.Size(381, 18)
        Me.chkCONF_SMTP_AUTH.TabIndex = 254
        Me.chkCONF_SMTP_AUTH.Text = "Mon serveur requiert une authentification SMTP"
        '
        'txtCONF_SMTP_SERVEUR
        '
        Me.txtCONF_SMTP_SERVEUR.Argument = Nothing
        Me.txtCONF_SMTP_SERVEUR.Location = New System.Drawing.Point(111, 21)
        Me.txtCONF_SMTP_SERVEUR.MaxLength = 0
        Me.txtCONF_SMTP_SERVEUR.Name = "txtCONF_SMTP_SERVEUR"
        Me.txtCONF_SMTP_SERVEUR.Size = New System.Drawing.Size(322, 20)
        Me.txtCONF_SMTP_SERVEUR.TabIndex = 153
        Me.txtCONF_SMTP_SERVEUR.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 20)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Serveur SMTP : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpParametre
        '
        Me.grpParametre.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpParametre.AutoSize = True
        Me.grpParametre.BackColor = System.Drawing.Color.White
        Me.grpParametre.Controls.Add(Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL)
        Me.grpParametre.Controls.Add(Me.chkCONF_ECOMMERCE_NOTIFICATION)
        Me.grpParametre.Controls.Add(Me.txtCONF_ECOMMERCE_RETOUR_URL)
        Me.grpParametre.Controls.Add(Me.cmdActualiser)
        Me.grpParametre.Controls.Add(Me.chkCONF_ECOMMERCE_RETOUR)
        Me.grpParametre.Controls.Add(Me.txtCONF_ECOMMERCE_URL_XML)
        Me.grpParametre.Controls.Add(Me.Label1)
        Me.grpParametre.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpParametre.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpParametre.Location = New System.Drawing.Point(13, 78)
        Me.grpParametre.Name = "grpParametre"
        Me.grpParametre.Nom = "Paramètrage "
        Me.grpParametre.Size = New System.Drawing.Size(441, 195)
        Me.grpParametre.TabIndex = 110
        '
        'txtCONF_ECOMMERCE_NOTIFICATION_MAIL
        '
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Argument = Nothing
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Location = New System.Drawing.Point(13, 133)
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.MaxLength = 0
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Name = "txtCONF_ECOMMERCE_NOTIFICATION_MAIL"
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.Size = New System.Drawing.Size(416, 20)
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.TabIndex = 254
        Me.txtCONF_ECOMMERCE_NOTIFICATION_MAIL.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'chkCONF_ECOMMERCE_NOTIFICATION
        '
        Me.chkCONF_ECOMMERCE_NOTIFICATION.Location = New System.Drawing.Point(13, 112)
        Me.chkCONF_ECOMMERCE_NOTIFICATION.Name = "chkCONF_ECOMMERCE_NOTIFICATION"
        Me.chkCONF_ECOMMERCE_NOTIFICATION.Size = New System.Drawing.Size(416, 18)
        Me.chkCONF_ECOMMERCE_NOTIFICATION.TabIndex = 253
        Me.chkCONF_ECOMMERCE_NOTIFICATION.Text = "En cas d'erreur de traitement, envoyer un email à : "
        '
        'txtCONF_ECOMMERCE_RETOUR_URL
        '
        Me.txtCONF_ECOMMERCE_RETOUR_URL.Argument = Nothing
        Me.txtCONF_ECOMMERCE_RETOUR_URL.Location = New System.Drawing.Point(13, 86)
        Me.txtCONF_ECOMMERCE_RETOUR_URL.MaxLength = 0
        Me.txtCONF_ECOMMERCE_RETOUR_URL.Name = "txtCONF_ECOMMERCE_RETOUR_URL"
        Me.txtCONF_ECOMMERCE_RETOUR_URL.Size = New System.Drawing.Size(416, 20)
        Me.txtCONF_ECOMMERCE_RETOUR_URL.TabIndex = 154
        Me.txtCONF_ECOMMERCE_RETOUR_URL.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdActualiser
        '
        Me.cmdActualiser.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdActualiser.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdActualiser.CommandArgument = Nothing
        Me.cmdActualiser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdActualiser.Location = New System.Drawing.Point(13, 159)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdActualiser.Picture_File = CType(resources.GetObject("cmdActualiser.Picture_File"), System.Drawing.Image)
        Me.cmdActualiser.Size = New System.Drawing.Size(208, 24)
        Me.cmdActualiser.TabIndex = 252
        Me.cmdActualiser.Texte = "Synchroniser maintenant"
        Me.cmdActualiser.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdActualiser.ToolTipText = Nothing
        '
        'chkCONF_ECOMMERCE_RETOUR
        '
        Me.chkCONF_ECOMMERCE_RETOUR.Location = New System.Drawing.Point(13, 65)
        Me.chkCONF_ECOMMERCE_RETOUR.Name = "chkCONF_ECOMMERCE_RETOUR"
        Me.chkCONF_ECOMMERCE_RETOUR.Size = New System.Drawing.Size(416, 18)
        Me.chkCONF_ECOMMERCE_RETOUR.TabIndex = 153
        Me.chkCONF_ECOMMERCE_RETOUR.Text = "Appeler une URL de validation après la génération d'un document :"
        '
        'txtCONF_ECOMMERCE_URL_XML
        '
        Me.txtCONF_ECOMMERCE_URL_XML.Argument = Nothing
        Me.txtCONF_ECOMMERCE_URL_XML.Location = New System.Drawing.Point(13, 39)
        Me.txtCONF_ECOMMERCE_URL_XML.MaxLength = 0
        Me.txtCONF_ECOMMERCE_URL_XML.Name = "txtCONF_ECOMMERCE_URL_XML"
        Me.txtCONF_ECOMMERCE_URL_XML.Size = New System.Drawing.Size(416, 20)
        Me.txtCONF_ECOMMERCE_URL_XML.TabIndex = 151
        Me.txtCONF_ECOMMERCE_URL_XML.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(419, 16)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "URL qui contient le fichier XML des documents à générer :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdModifier
        '
        Me.CmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(288, 450)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(81, 32)
        Me.CmdModifier.TabIndex = 107
        Me.CmdModifier.Texte = "Valider"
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
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(375, 450)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(81, 32)
        Me.cmdAnnuler.TabIndex = 106
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'frmConf_Ecommerce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(466, 489)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdAide)
        Me.Controls.Add(Me.grpParametre)
        Me.Controls.Add(Me.chkCONF_ECOMMERCE)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConf_Ecommerce"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration d'une liaison avec un site de e-commerce"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.grpParametre.ResumeLayout(False)
        Me.grpParametre.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents CmdModifier As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents grpParametre As AllarexGroupBox
    Friend WithEvents cmdAide As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCONF_ECOMMERCE_RETOUR_URL As AllarexTexteBox
    Friend WithEvents chkCONF_ECOMMERCE_RETOUR As System.Windows.Forms.CheckBox
    Friend WithEvents txtCONF_ECOMMERCE_URL_XML As AllarexTexteBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdActualiser As AllarexBoutonXP
    Friend WithEvents txtCONF_ECOMMERCE_NOTIFICATION_MAIL As AllarexTexteBox
    Friend WithEvents chkCONF_ECOMMERCE_NOTIFICATION As System.Windows.Forms.CheckBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents txtCONF_SMTP_SERVEUR As AllarexTexteBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCONF_SMTP_AUTH_PASSWORD As AllarexTexteBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCONF_SMTP_AUTH_USER As AllarexTexteBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkCONF_SMTP_AUTH As System.Windows.Forms.CheckBox
    Friend WithEvents chkCONF_ECOMMERCE As System.Windows.Forms.CheckBox
End Class
