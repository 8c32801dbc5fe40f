<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf_SocInfo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConf_SocInfo))
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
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
        Me.CmdModifier = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(-136, 352)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(801, 48)
        Me.PictureBox22.TabIndex = 89
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(505, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 85
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(343, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(123, 24)
        Me.lblTitre.TabIndex = 84
        Me.lblTitre.Text = "Informations  société"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(330, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 83
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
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
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(-144, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(649, 40)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'txtSoc_Forme
        '
        Me.txtSoc_Forme.Items.AddRange(New Object() {"EURL", "Individuelle", "SA", "SARL", "SAS", "SCI", "SNC"})
        Me.txtSoc_Forme.Location = New System.Drawing.Point(113, 317)
        Me.txtSoc_Forme.Name = "txtSoc_Forme"
        Me.txtSoc_Forme.Size = New System.Drawing.Size(96, 21)
        Me.txtSoc_Forme.Sorted = True
        Me.txtSoc_Forme.TabIndex = 127
        Me.txtSoc_Forme.Text = "SARL"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(215, 317)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 20)
        Me.Label36.TabIndex = 137
        Me.Label36.Text = "Capital :"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 317)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(92, 20)
        Me.Label55.TabIndex = 136
        Me.Label55.Text = "Forme juridique :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(215, 291)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 20)
        Me.Label53.TabIndex = 135
        Me.Label53.Text = "Ville du RCS :"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 291)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(84, 20)
        Me.Label54.TabIndex = 134
        Me.Label54.Text = "Numéro RCS :"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(8, 265)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(72, 20)
        Me.Label52.TabIndex = 133
        Me.Label52.Text = "SIRET :"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(215, 239)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 20)
        Me.Label50.TabIndex = 132
        Me.Label50.Text = "TVA Intra. :"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(8, 239)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(84, 20)
        Me.Label51.TabIndex = 131
        Me.Label51.Text = "Code APE :"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 213)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 20)
        Me.Label48.TabIndex = 130
        Me.Label48.Text = "Site internet :"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 187)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 20)
        Me.Label49.TabIndex = 128
        Me.Label49.Text = "E-mail :"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(215, 160)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 20)
        Me.Label47.TabIndex = 124
        Me.Label47.Text = "Télécopieur :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 161)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 20)
        Me.Label46.TabIndex = 121
        Me.Label46.Text = "Téléphone :"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(215, 134)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 20)
        Me.Label45.TabIndex = 119
        Me.Label45.Text = "Ville :"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(8, 134)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(84, 20)
        Me.Label44.TabIndex = 116
        Me.Label44.Text = "Code postal :"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(8, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(99, 20)
        Me.Label43.TabIndex = 113
        Me.Label43.Text = "Adresse :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 53)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(99, 20)
        Me.Label42.TabIndex = 110
        Me.Label42.Text = "Raison sociale :"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSoc_CP
        '
        Me.txtSoc_CP.Argument = Nothing
        Me.txtSoc_CP.Location = New System.Drawing.Point(113, 134)
        Me.txtSoc_CP.MaxLength = 50
        Me.txtSoc_CP.Name = "txtSoc_CP"
        Me.txtSoc_CP.Size = New System.Drawing.Size(96, 20)
        Me.txtSoc_CP.TabIndex = 111
        Me.txtSoc_CP.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Capital
        '
        Me.txtSoc_Capital.Argument = Nothing
        Me.txtSoc_Capital.Location = New System.Drawing.Point(297, 317)
        Me.txtSoc_Capital.MaxLength = 50
        Me.txtSoc_Capital.Name = "txtSoc_Capital"
        Me.txtSoc_Capital.Size = New System.Drawing.Size(150, 20)
        Me.txtSoc_Capital.TabIndex = 129
        Me.txtSoc_Capital.Text = "0"
        Me.txtSoc_Capital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoc_Capital.TypeTextBox = AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'txtSoc_RCSVille
        '
        Me.txtSoc_RCSVille.Argument = Nothing
        Me.txtSoc_RCSVille.Location = New System.Drawing.Point(297, 291)
        Me.txtSoc_RCSVille.MaxLength = 50
        Me.txtSoc_RCSVille.Name = "txtSoc_RCSVille"
        Me.txtSoc_RCSVille.Size = New System.Drawing.Size(150, 20)
        Me.txtSoc_RCSVille.TabIndex = 126
        Me.txtSoc_RCSVille.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_RCS
        '
        Me.txtSoc_RCS.Argument = Nothing
        Me.txtSoc_RCS.Location = New System.Drawing.Point(113, 291)
        Me.txtSoc_RCS.MaxLength = 50
        Me.txtSoc_RCS.Name = "txtSoc_RCS"
        Me.txtSoc_RCS.Size = New System.Drawing.Size(96, 20)
        Me.txtSoc_RCS.TabIndex = 125
        Me.txtSoc_RCS.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Siret
        '
        Me.txtSoc_Siret.Argument = Nothing
        Me.txtSoc_Siret.Location = New System.Drawing.Point(113, 265)
        Me.txtSoc_Siret.MaxLength = 50
        Me.txtSoc_Siret.Name = "txtSoc_Siret"
        Me.txtSoc_Siret.Size = New System.Drawing.Size(334, 20)
        Me.txtSoc_Siret.TabIndex = 123
        Me.txtSoc_Siret.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_TVAIntra
        '
        Me.txtSoc_TVAIntra.Argument = Nothing
        Me.txtSoc_TVAIntra.Location = New System.Drawing.Point(297, 239)
        Me.txtSoc_TVAIntra.MaxLength = 50
        Me.txtSoc_TVAIntra.Name = "txtSoc_TVAIntra"
        Me.txtSoc_TVAIntra.Size = New System.Drawing.Size(150, 20)
        Me.txtSoc_TVAIntra.TabIndex = 122
        Me.txtSoc_TVAIntra.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_APE
        '
        Me.txtSoc_APE.Argument = Nothing
        Me.txtSoc_APE.Location = New System.Drawing.Point(113, 239)
        Me.txtSoc_APE.MaxLength = 50
        Me.txtSoc_APE.Name = "txtSoc_APE"
        Me.txtSoc_APE.Size = New System.Drawing.Size(96, 20)
        Me.txtSoc_APE.TabIndex = 120
        Me.txtSoc_APE.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Web
        '
        Me.txtSoc_Web.Argument = Nothing
        Me.txtSoc_Web.Location = New System.Drawing.Point(113, 213)
        Me.txtSoc_Web.MaxLength = 50
        Me.txtSoc_Web.Name = "txtSoc_Web"
        Me.txtSoc_Web.Size = New System.Drawing.Size(334, 20)
        Me.txtSoc_Web.TabIndex = 118
        Me.txtSoc_Web.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Mail
        '
        Me.txtSoc_Mail.Argument = Nothing
        Me.txtSoc_Mail.Location = New System.Drawing.Point(113, 187)
        Me.txtSoc_Mail.MaxLength = 50
        Me.txtSoc_Mail.Name = "txtSoc_Mail"
        Me.txtSoc_Mail.Size = New System.Drawing.Size(334, 20)
        Me.txtSoc_Mail.TabIndex = 117
        Me.txtSoc_Mail.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Fax
        '
        Me.txtSoc_Fax.Argument = Nothing
        Me.txtSoc_Fax.Location = New System.Drawing.Point(297, 160)
        Me.txtSoc_Fax.MaxLength = 50
        Me.txtSoc_Fax.Name = "txtSoc_Fax"
        Me.txtSoc_Fax.Size = New System.Drawing.Size(150, 20)
        Me.txtSoc_Fax.TabIndex = 115
        Me.txtSoc_Fax.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Tel
        '
        Me.txtSoc_Tel.Argument = Nothing
        Me.txtSoc_Tel.Location = New System.Drawing.Point(113, 161)
        Me.txtSoc_Tel.MaxLength = 50
        Me.txtSoc_Tel.Name = "txtSoc_Tel"
        Me.txtSoc_Tel.Size = New System.Drawing.Size(96, 20)
        Me.txtSoc_Tel.TabIndex = 114
        Me.txtSoc_Tel.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Ville
        '
        Me.txtSoc_Ville.Argument = Nothing
        Me.txtSoc_Ville.Location = New System.Drawing.Point(261, 134)
        Me.txtSoc_Ville.MaxLength = 50
        Me.txtSoc_Ville.Name = "txtSoc_Ville"
        Me.txtSoc_Ville.Size = New System.Drawing.Size(188, 20)
        Me.txtSoc_Ville.TabIndex = 112
        Me.txtSoc_Ville.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_Adresse
        '
        Me.txtSoc_Adresse.AcceptsReturn = True
        Me.txtSoc_Adresse.Argument = Nothing
        Me.txtSoc_Adresse.Location = New System.Drawing.Point(113, 80)
        Me.txtSoc_Adresse.MaxLength = 255
        Me.txtSoc_Adresse.Multiline = True
        Me.txtSoc_Adresse.Name = "txtSoc_Adresse"
        Me.txtSoc_Adresse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSoc_Adresse.Size = New System.Drawing.Size(336, 48)
        Me.txtSoc_Adresse.TabIndex = 109
        Me.txtSoc_Adresse.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtSoc_RaisonSociale
        '
        Me.txtSoc_RaisonSociale.Argument = Nothing
        Me.txtSoc_RaisonSociale.Location = New System.Drawing.Point(113, 54)
        Me.txtSoc_RaisonSociale.MaxLength = 50
        Me.txtSoc_RaisonSociale.Name = "txtSoc_RaisonSociale"
        Me.txtSoc_RaisonSociale.Size = New System.Drawing.Size(336, 20)
        Me.txtSoc_RaisonSociale.TabIndex = 108
        Me.txtSoc_RaisonSociale.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'CmdModifier
        '
        Me.CmdModifier.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.CmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(285, 360)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(79, 32)
        Me.CmdModifier.TabIndex = 107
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
        Me.cmdAnnuler.Location = New System.Drawing.Point(370, 360)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(79, 32)
        Me.cmdAnnuler.TabIndex = 106
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'frmConf_SocInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(459, 399)
        Me.Controls.Add(Me.txtSoc_CP)
        Me.Controls.Add(Me.txtSoc_Forme)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtSoc_Capital)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.txtSoc_RCSVille)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.txtSoc_RCS)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.txtSoc_Siret)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtSoc_TVAIntra)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtSoc_APE)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.txtSoc_Web)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.txtSoc_Mail)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtSoc_Fax)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtSoc_Tel)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtSoc_Ville)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.txtSoc_Adresse)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.txtSoc_RaisonSociale)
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
        Me.Name = "frmConf_SocInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informations sur votre société"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtSoc_CP As AllarexTexteBox
    Friend WithEvents txtSoc_Forme As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Capital As AllarexTexteBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_RCSVille As AllarexTexteBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_RCS As AllarexTexteBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Siret As AllarexTexteBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_TVAIntra As AllarexTexteBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_APE As AllarexTexteBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Web As AllarexTexteBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Mail As AllarexTexteBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Fax As AllarexTexteBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Tel As AllarexTexteBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Ville As AllarexTexteBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_Adresse As AllarexTexteBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtSoc_RaisonSociale As AllarexTexteBox
End Class
