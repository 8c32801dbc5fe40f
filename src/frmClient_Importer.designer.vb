<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClient_Importer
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClient_Importer))
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.PictureBox5 = New System.Windows.Forms.PictureBox()
		Me.lblTitre = New System.Windows.Forms.Label()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.PictureBox22 = New System.Windows.Forms.PictureBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Num = New System.Windows.Forms.ComboBox()
		Me.cmbCLIENT_IMPORT_Nom = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Adresse = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_CP = New System.Windows.Forms.ComboBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Ville = New System.Windows.Forms.ComboBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Tel = New System.Windows.Forms.ComboBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Fax = New System.Windows.Forms.ComboBox()
		Me.labeln = New System.Windows.Forms.Label()
		Me.Progression = New System.Windows.Forms.ProgressBar()
		Me.chkCLIENT_IMPORT_Num_MAJ = New System.Windows.Forms.CheckBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Mail = New System.Windows.Forms.ComboBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Web = New System.Windows.Forms.ComboBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_Remise = New System.Windows.Forms.ComboBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.cmbCLIENT_IMPORT_TVA_Intra = New System.Windows.Forms.ComboBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.CmbmReglement = New System.Windows.Forms.ComboBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.CmbClient_Type = New System.Windows.Forms.ComboBox()
		Me.TabApercu = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
		Me.cmdClient_Type = New PrileTor.AllarexBoutonPopup()
		Me.cmdmReglement = New PrileTor.AllarexBoutonPopup()
		Me.txtCLIENT_IMPORT_LIGNE = New PrileTor.AllarexTexteBox()
		Me.cmdActualiser = New PrileTor.AllarexBoutonXP()
		Me.cmdExcel_Choisir = New PrileTor.AllarexBoutonXP()
		Me.cmdImporter = New PrileTor.AllarexBoutonXP()
		Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
		Me.txtFichier = New PrileTor.AllarexTexteBox()
		Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
		Me.AllarexGroupBox6 = New PrileTor.AllarexGroupBox()
		Me.AllarexGroupBox5 = New PrileTor.AllarexGroupBox()
		Me.AllarexGroupBox4 = New PrileTor.AllarexGroupBox()
		Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
		Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TabApercu, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AllarexGroupBox2.SuspendLayout()
		Me.AllarexGroupBox6.SuspendLayout()
		Me.AllarexGroupBox5.SuspendLayout()
		Me.AllarexGroupBox3.SuspendLayout()
		Me.AllarexGroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ImageList
		'
		Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList.TransparentColor = System.Drawing.Color.Empty
		Me.ImageList.Images.SetKeyName(0, "")
		'
		'PictureBox5
		'
		Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
		Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
		Me.PictureBox5.Name = "PictureBox5"
		Me.PictureBox5.Size = New System.Drawing.Size(648, 3)
		Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox5.TabIndex = 198
		Me.PictureBox5.TabStop = False
		'
		'lblTitre
		'
		Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblTitre.BackColor = System.Drawing.Color.White
		Me.lblTitre.Location = New System.Drawing.Point(532, 16)
		Me.lblTitre.Name = "lblTitre"
		Me.lblTitre.Size = New System.Drawing.Size(112, 24)
		Me.lblTitre.TabIndex = 197
		Me.lblTitre.Text = "Importer des clients"
		Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PictureBox4
		'
		Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
		Me.PictureBox4.Location = New System.Drawing.Point(518, 16)
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
		Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox4.TabIndex = 196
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
		Me.PictureBox3.TabIndex = 195
		Me.PictureBox3.TabStop = False
		'
		'PictureBox2
		'
		Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.PictureBox2.Location = New System.Drawing.Point(-144, 0)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(800, 40)
		Me.PictureBox2.TabIndex = 199
		Me.PictureBox2.TabStop = False
		'
		'PictureBox22
		'
		Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.PictureBox22.Location = New System.Drawing.Point(-56, 606)
		Me.PictureBox22.Name = "PictureBox22"
		Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
		Me.PictureBox22.TabIndex = 200
		Me.PictureBox22.TabStop = False
		'
		'Label1
		'
		Me.Label1.ForeColor = System.Drawing.Color.Navy
		Me.Label1.Location = New System.Drawing.Point(13, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(142, 16)
		Me.Label1.TabIndex = 233
		Me.Label1.Text = "Colonne numéro :"
		'
		'cmbCLIENT_IMPORT_Num
		'
		Me.cmbCLIENT_IMPORT_Num.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Num.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Num.Location = New System.Drawing.Point(161, 21)
		Me.cmbCLIENT_IMPORT_Num.Name = "cmbCLIENT_IMPORT_Num"
		Me.cmbCLIENT_IMPORT_Num.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Num.TabIndex = 234
		'
		'cmbCLIENT_IMPORT_Nom
		'
		Me.cmbCLIENT_IMPORT_Nom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Nom.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Nom.Location = New System.Drawing.Point(161, 47)
		Me.cmbCLIENT_IMPORT_Nom.Name = "cmbCLIENT_IMPORT_Nom"
		Me.cmbCLIENT_IMPORT_Nom.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Nom.TabIndex = 236
		'
		'Label2
		'
		Me.Label2.ForeColor = System.Drawing.Color.Navy
		Me.Label2.Location = New System.Drawing.Point(13, 50)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(142, 16)
		Me.Label2.TabIndex = 235
		Me.Label2.Text = "Colonne nom :"
		'
		'cmbCLIENT_IMPORT_Adresse
		'
		Me.cmbCLIENT_IMPORT_Adresse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Adresse.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Adresse.Location = New System.Drawing.Point(161, 73)
		Me.cmbCLIENT_IMPORT_Adresse.Name = "cmbCLIENT_IMPORT_Adresse"
		Me.cmbCLIENT_IMPORT_Adresse.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Adresse.TabIndex = 238
		'
		'Label3
		'
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(13, 76)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(142, 16)
		Me.Label3.TabIndex = 237
		Me.Label3.Text = "Colonne adresse :"
		'
		'cmbCLIENT_IMPORT_CP
		'
		Me.cmbCLIENT_IMPORT_CP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_CP.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_CP.Location = New System.Drawing.Point(161, 101)
		Me.cmbCLIENT_IMPORT_CP.Name = "cmbCLIENT_IMPORT_CP"
		Me.cmbCLIENT_IMPORT_CP.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_CP.TabIndex = 240
		'
		'Label4
		'
		Me.Label4.ForeColor = System.Drawing.Color.Black
		Me.Label4.Location = New System.Drawing.Point(12, 104)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(143, 16)
		Me.Label4.TabIndex = 239
		Me.Label4.Text = "Colonne code postal :"
		'
		'cmbCLIENT_IMPORT_Ville
		'
		Me.cmbCLIENT_IMPORT_Ville.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Ville.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Ville.Location = New System.Drawing.Point(161, 127)
		Me.cmbCLIENT_IMPORT_Ville.Name = "cmbCLIENT_IMPORT_Ville"
		Me.cmbCLIENT_IMPORT_Ville.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Ville.TabIndex = 242
		'
		'Label5
		'
		Me.Label5.ForeColor = System.Drawing.Color.Black
		Me.Label5.Location = New System.Drawing.Point(12, 130)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(143, 16)
		Me.Label5.TabIndex = 241
		Me.Label5.Text = "Colonne ville :"
		'
		'cmbCLIENT_IMPORT_Tel
		'
		Me.cmbCLIENT_IMPORT_Tel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Tel.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Tel.Location = New System.Drawing.Point(161, 153)
		Me.cmbCLIENT_IMPORT_Tel.Name = "cmbCLIENT_IMPORT_Tel"
		Me.cmbCLIENT_IMPORT_Tel.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Tel.TabIndex = 244
		'
		'Label6
		'
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(13, 156)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(142, 16)
		Me.Label6.TabIndex = 243
		Me.Label6.Text = "Téléphone :"
		'
		'cmbCLIENT_IMPORT_Fax
		'
		Me.cmbCLIENT_IMPORT_Fax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Fax.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Fax.Location = New System.Drawing.Point(161, 179)
		Me.cmbCLIENT_IMPORT_Fax.Name = "cmbCLIENT_IMPORT_Fax"
		Me.cmbCLIENT_IMPORT_Fax.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Fax.TabIndex = 246
		'
		'labeln
		'
		Me.labeln.ForeColor = System.Drawing.Color.Black
		Me.labeln.Location = New System.Drawing.Point(12, 182)
		Me.labeln.Name = "labeln"
		Me.labeln.Size = New System.Drawing.Size(143, 16)
		Me.labeln.TabIndex = 245
		Me.labeln.Text = "Fax :"
		'
		'Progression
		'
		Me.Progression.Location = New System.Drawing.Point(16, 24)
		Me.Progression.Name = "Progression"
		Me.Progression.Size = New System.Drawing.Size(288, 23)
		Me.Progression.TabIndex = 249
		'
		'chkCLIENT_IMPORT_Num_MAJ
		'
		Me.chkCLIENT_IMPORT_Num_MAJ.CheckAlign = System.Drawing.ContentAlignment.TopLeft
		Me.chkCLIENT_IMPORT_Num_MAJ.Location = New System.Drawing.Point(328, 117)
		Me.chkCLIENT_IMPORT_Num_MAJ.Name = "chkCLIENT_IMPORT_Num_MAJ"
		Me.chkCLIENT_IMPORT_Num_MAJ.Size = New System.Drawing.Size(288, 32)
		Me.chkCLIENT_IMPORT_Num_MAJ.TabIndex = 251
		Me.chkCLIENT_IMPORT_Num_MAJ.Text = "Si le numéro client existe déja, mettre à jour les autres informations"
		'
		'Label7
		'
		Me.Label7.ForeColor = System.Drawing.Color.Black
		Me.Label7.Location = New System.Drawing.Point(328, 158)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(239, 20)
		Me.Label7.TabIndex = 253
		Me.Label7.Text = "Commencer à lire le fichier à partir de la ligne :"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label8
		'
		Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(109, 144)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(505, 24)
		Me.Label8.TabIndex = 255
		Me.Label8.Text = "Remarque : Lors de l'aperçu seulement les dix premières lignes du fichier sont affichées."
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbCLIENT_IMPORT_Mail
		'
		Me.cmbCLIENT_IMPORT_Mail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Mail.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Mail.Location = New System.Drawing.Point(161, 205)
		Me.cmbCLIENT_IMPORT_Mail.Name = "cmbCLIENT_IMPORT_Mail"
		Me.cmbCLIENT_IMPORT_Mail.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Mail.TabIndex = 261
		'
		'Label10
		'
		Me.Label10.ForeColor = System.Drawing.Color.Black
		Me.Label10.Location = New System.Drawing.Point(13, 208)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(142, 16)
		Me.Label10.TabIndex = 260
		Me.Label10.Text = "E-mail :"
		'
		'cmbCLIENT_IMPORT_Web
		'
		Me.cmbCLIENT_IMPORT_Web.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Web.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Web.Location = New System.Drawing.Point(161, 231)
		Me.cmbCLIENT_IMPORT_Web.Name = "cmbCLIENT_IMPORT_Web"
		Me.cmbCLIENT_IMPORT_Web.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Web.TabIndex = 263
		'
		'Label11
		'
		Me.Label11.ForeColor = System.Drawing.Color.Black
		Me.Label11.Location = New System.Drawing.Point(13, 234)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(142, 16)
		Me.Label11.TabIndex = 262
		Me.Label11.Text = "Site internet :"
		'
		'cmbCLIENT_IMPORT_Remise
		'
		Me.cmbCLIENT_IMPORT_Remise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_Remise.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_Remise.Location = New System.Drawing.Point(161, 257)
		Me.cmbCLIENT_IMPORT_Remise.Name = "cmbCLIENT_IMPORT_Remise"
		Me.cmbCLIENT_IMPORT_Remise.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_Remise.TabIndex = 265
		'
		'Label12
		'
		Me.Label12.ForeColor = System.Drawing.Color.Black
		Me.Label12.Location = New System.Drawing.Point(13, 260)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(142, 16)
		Me.Label12.TabIndex = 264
		Me.Label12.Text = "Remise globale :"
		'
		'cmbCLIENT_IMPORT_TVA_Intra
		'
		Me.cmbCLIENT_IMPORT_TVA_Intra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCLIENT_IMPORT_TVA_Intra.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
		Me.cmbCLIENT_IMPORT_TVA_Intra.Location = New System.Drawing.Point(161, 283)
		Me.cmbCLIENT_IMPORT_TVA_Intra.Name = "cmbCLIENT_IMPORT_TVA_Intra"
		Me.cmbCLIENT_IMPORT_TVA_Intra.Size = New System.Drawing.Size(124, 21)
		Me.cmbCLIENT_IMPORT_TVA_Intra.TabIndex = 268
		'
		'Label9
		'
		Me.Label9.ForeColor = System.Drawing.Color.Black
		Me.Label9.Location = New System.Drawing.Point(13, 286)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(142, 16)
		Me.Label9.TabIndex = 267
		Me.Label9.Text = "TVA intracommunautaire :"
		'
		'CmbmReglement
		'
		Me.CmbmReglement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbmReglement.Location = New System.Drawing.Point(128, 24)
		Me.CmbmReglement.Name = "CmbmReglement"
		Me.CmbmReglement.Size = New System.Drawing.Size(154, 21)
		Me.CmbmReglement.TabIndex = 269
		'
		'Label13
		'
		Me.Label13.ForeColor = System.Drawing.Color.Black
		Me.Label13.Location = New System.Drawing.Point(13, 50)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(109, 20)
		Me.Label13.TabIndex = 272
		Me.Label13.Text = "Type de client : "
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label14
		'
		Me.Label14.ForeColor = System.Drawing.Color.Black
		Me.Label14.Location = New System.Drawing.Point(13, 21)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(109, 20)
		Me.Label14.TabIndex = 271
		Me.Label14.Text = "Mode de règlement : "
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'CmbClient_Type
		'
		Me.CmbClient_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbClient_Type.Location = New System.Drawing.Point(128, 51)
		Me.CmbClient_Type.Name = "CmbClient_Type"
		Me.CmbClient_Type.Size = New System.Drawing.Size(154, 21)
		Me.CmbClient_Type.TabIndex = 270
		'
		'TabApercu
		'
		Me.TabApercu.AllowDelete = True
		Me.TabApercu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabApercu.AutoClipboard = True
		Me.TabApercu.BackColor = System.Drawing.Color.White
		Me.TabApercu.BackColorAlternate = System.Drawing.Color.LightSteelBlue
		Me.TabApercu.BackColorBkg = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.TabApercu.BackColorFixed = System.Drawing.Color.Silver
		Me.TabApercu.BackColorSel = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.TabApercu.Cols = 11
		Me.TabApercu.ColumnInfo = resources.GetString("TabApercu.ColumnInfo")
		Me.TabApercu.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.TabApercu.ExtendLastCol = True
		Me.TabApercu.FixedCols = 0
		Me.TabApercu.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.TabApercu.ForeColor = System.Drawing.Color.Black
		Me.TabApercu.ForeColorFixed = System.Drawing.Color.Black
		Me.TabApercu.ForeColorSel = System.Drawing.Color.White
		Me.TabApercu.GridColor = System.Drawing.Color.Silver
		Me.TabApercu.GridColorFixed = System.Drawing.Color.Black
		Me.TabApercu.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
		Me.TabApercu.Location = New System.Drawing.Point(15, 18)
		Me.TabApercu.Name = "TabApercu"
		Me.TabApercu.NodeClosedPicture = Nothing
		Me.TabApercu.NodeOpenPicture = Nothing
		Me.TabApercu.OutlineCol = -1
		Me.TabApercu.Rows = 1
		Me.TabApercu.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
		Me.TabApercu.Size = New System.Drawing.Size(599, 120)
		Me.TabApercu.StyleInfo = resources.GetString("TabApercu.StyleInfo")
		Me.TabApercu.TabIndex = 275
		Me.TabApercu.TreeColor = System.Drawing.Color.DarkGray
		'
		'C1SuperTooltip1
		'
		Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
		'
		'cmdClient_Type
		'
		Me.cmdClient_Type.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.cmdClient_Type.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
		Me.cmdClient_Type.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
		Me.cmdClient_Type.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
		Me.cmdClient_Type.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdClient_Type.ImageBouton = CType(resources.GetObject("cmdClient_Type.ImageBouton"), System.Drawing.Image)
		Me.cmdClient_Type.Location = New System.Drawing.Point(288, 51)
		Me.cmdClient_Type.Name = "cmdClient_Type"
		Me.cmdClient_Type.Size = New System.Drawing.Size(22, 22)
		Me.cmdClient_Type.TabIndex = 274
		Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Type, "Gestion des types de clients")
		Me.cmdClient_Type.ToolTipText = ""
		'
		'cmdmReglement
		'
		Me.cmdmReglement.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.cmdmReglement.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
		Me.cmdmReglement.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
		Me.cmdmReglement.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
		Me.cmdmReglement.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdmReglement.ImageBouton = CType(resources.GetObject("cmdmReglement.ImageBouton"), System.Drawing.Image)
		Me.cmdmReglement.Location = New System.Drawing.Point(288, 24)
		Me.cmdmReglement.Name = "cmdmReglement"
		Me.cmdmReglement.Size = New System.Drawing.Size(22, 22)
		Me.cmdmReglement.TabIndex = 273
		Me.C1SuperTooltip1.SetToolTip(Me.cmdmReglement, "Créer un nouveau mode de règlement")
		Me.cmdmReglement.ToolTipText = ""
		'
		'txtCLIENT_IMPORT_LIGNE
		'
		Me.txtCLIENT_IMPORT_LIGNE.Argument = Nothing
		Me.txtCLIENT_IMPORT_LIGNE.Location = New System.Drawing.Point(573, 158)
		Me.txtCLIENT_IMPORT_LIGNE.MaxLength = 50
		Me.txtCLIENT_IMPORT_LIGNE.Name = "txtCLIENT_IMPORT_LIGNE"
		Me.txtCLIENT_IMPORT_LIGNE.Size = New System.Drawing.Size(43, 20)
		Me.txtCLIENT_IMPORT_LIGNE.TabIndex = 254
		Me.txtCLIENT_IMPORT_LIGNE.Text = "1"
		Me.txtCLIENT_IMPORT_LIGNE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtCLIENT_IMPORT_LIGNE.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.EntierPositif
		'
		'cmdActualiser
		'
		Me.cmdActualiser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdActualiser.Bouton_BackGround = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.cmdActualiser.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdActualiser.CommandArgument = Nothing
		Me.cmdActualiser.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdActualiser.Location = New System.Drawing.Point(15, 144)
		Me.cmdActualiser.Name = "cmdActualiser"
		Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdActualiser.Picture_File = Nothing
		Me.cmdActualiser.Size = New System.Drawing.Size(88, 24)
		Me.cmdActualiser.TabIndex = 250
		Me.cmdActualiser.Texte = "Actualiser"
		Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
		Me.cmdActualiser.ToolTipText = Nothing
		'
		'cmdExcel_Choisir
		'
		Me.cmdExcel_Choisir.Bouton_BackGround = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.cmdExcel_Choisir.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdExcel_Choisir.CommandArgument = Nothing
		Me.cmdExcel_Choisir.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdExcel_Choisir.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdExcel_Choisir.Location = New System.Drawing.Point(576, 18)
		Me.cmdExcel_Choisir.Name = "cmdExcel_Choisir"
		Me.cmdExcel_Choisir.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdExcel_Choisir.Picture_File = Nothing
		Me.cmdExcel_Choisir.Size = New System.Drawing.Size(32, 20)
		Me.cmdExcel_Choisir.TabIndex = 232
		Me.cmdExcel_Choisir.Texte = "..."
		Me.cmdExcel_Choisir.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
		Me.cmdExcel_Choisir.ToolTipText = Nothing
		'
		'cmdImporter
		'
		Me.cmdImporter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdImporter.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.cmdImporter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdImporter.CommandArgument = Nothing
		Me.cmdImporter.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdImporter.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdImporter.Location = New System.Drawing.Point(458, 614)
		Me.cmdImporter.Name = "cmdImporter"
		Me.cmdImporter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdImporter.Picture_File = CType(resources.GetObject("cmdImporter.Picture_File"), System.Drawing.Image)
		Me.cmdImporter.Size = New System.Drawing.Size(84, 32)
		Me.cmdImporter.TabIndex = 231
		Me.cmdImporter.Texte = "Importer"
		Me.cmdImporter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
		Me.cmdImporter.ToolTipText = Nothing
		'
		'cmdAnnuler
		'
		Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdAnnuler.CommandArgument = Nothing
		Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdAnnuler.Location = New System.Drawing.Point(548, 614)
		Me.cmdAnnuler.Name = "cmdAnnuler"
		Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
		Me.cmdAnnuler.Size = New System.Drawing.Size(84, 32)
		Me.cmdAnnuler.TabIndex = 229
		Me.cmdAnnuler.Texte = "Annuler"
		Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
		Me.cmdAnnuler.ToolTipText = Nothing
		'
		'txtFichier
		'
		Me.txtFichier.Argument = Nothing
		Me.txtFichier.Location = New System.Drawing.Point(15, 18)
		Me.txtFichier.MaxLength = 50
		Me.txtFichier.Name = "txtFichier"
		Me.txtFichier.Size = New System.Drawing.Size(555, 20)
		Me.txtFichier.TabIndex = 213
		Me.txtFichier.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
		'
		'AllarexGroupBox2
		'
		Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AllarexGroupBox2.AutoSize = True
		Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox2.Controls.Add(Me.txtFichier)
		Me.AllarexGroupBox2.Controls.Add(Me.cmdExcel_Choisir)
		Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox2.Location = New System.Drawing.Point(8, 48)
		Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
		Me.AllarexGroupBox2.Nom = "Fichier Excel à importer"
		Me.AllarexGroupBox2.Size = New System.Drawing.Size(624, 48)
		Me.AllarexGroupBox2.TabIndex = 211
		'
		'AllarexGroupBox6
		'
		Me.AllarexGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox6.AutoSize = True
		Me.AllarexGroupBox6.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox6.Controls.Add(Me.CmbmReglement)
		Me.AllarexGroupBox6.Controls.Add(Me.cmdClient_Type)
		Me.AllarexGroupBox6.Controls.Add(Me.cmdmReglement)
		Me.AllarexGroupBox6.Controls.Add(Me.CmbClient_Type)
		Me.AllarexGroupBox6.Controls.Add(Me.Label13)
		Me.AllarexGroupBox6.Controls.Add(Me.Label14)
		Me.AllarexGroupBox6.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox6.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox6.Location = New System.Drawing.Point(312, 192)
		Me.AllarexGroupBox6.Name = "AllarexGroupBox6"
		Me.AllarexGroupBox6.Nom = "Valeurs par défaut"
		Me.AllarexGroupBox6.Size = New System.Drawing.Size(320, 90)
		Me.AllarexGroupBox6.TabIndex = 266
		'
		'AllarexGroupBox5
		'
		Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox5.AutoSize = True
		Me.AllarexGroupBox5.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox5.Controls.Add(Me.Progression)
		Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox5.Location = New System.Drawing.Point(312, 284)
		Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
		Me.AllarexGroupBox5.Nom = "Progression du traitement"
		Me.AllarexGroupBox5.Size = New System.Drawing.Size(320, 64)
		Me.AllarexGroupBox5.TabIndex = 248
		'
		'AllarexGroupBox4
		'
		Me.AllarexGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox4.AutoSize = True
		Me.AllarexGroupBox4.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox4.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox4.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox4.Location = New System.Drawing.Point(312, 96)
		Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
		Me.AllarexGroupBox4.Nom = "Options du traitement"
		Me.AllarexGroupBox4.Size = New System.Drawing.Size(320, 96)
		Me.AllarexGroupBox4.TabIndex = 247
		'
		'AllarexGroupBox3
		'
		Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox3.AutoSize = True
		Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Num)
		Me.AllarexGroupBox3.Controls.Add(Me.Label1)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Nom)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Adresse)
		Me.AllarexGroupBox3.Controls.Add(Me.Label2)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_CP)
		Me.AllarexGroupBox3.Controls.Add(Me.Label3)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Ville)
		Me.AllarexGroupBox3.Controls.Add(Me.Label4)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_TVA_Intra)
		Me.AllarexGroupBox3.Controls.Add(Me.Label5)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Tel)
		Me.AllarexGroupBox3.Controls.Add(Me.Label10)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Mail)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Fax)
		Me.AllarexGroupBox3.Controls.Add(Me.Label6)
		Me.AllarexGroupBox3.Controls.Add(Me.labeln)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Web)
		Me.AllarexGroupBox3.Controls.Add(Me.cmbCLIENT_IMPORT_Remise)
		Me.AllarexGroupBox3.Controls.Add(Me.Label11)
		Me.AllarexGroupBox3.Controls.Add(Me.Label12)
		Me.AllarexGroupBox3.Controls.Add(Me.Label9)
		Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox3.Location = New System.Drawing.Point(8, 96)
		Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
		Me.AllarexGroupBox3.Nom = "Définition des colonnes"
		Me.AllarexGroupBox3.Size = New System.Drawing.Size(304, 316)
		Me.AllarexGroupBox3.TabIndex = 217
		'
		'AllarexGroupBox1
		'
		Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AllarexGroupBox1.AutoSize = True
		Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox1.Controls.Add(Me.TabApercu)
		Me.AllarexGroupBox1.Controls.Add(Me.cmdActualiser)
		Me.AllarexGroupBox1.Controls.Add(Me.Label8)
		Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
		Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
		Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 418)
		Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
		Me.AllarexGroupBox1.Nom = "Aperçu"
		Me.AllarexGroupBox1.Size = New System.Drawing.Size(624, 182)
		Me.AllarexGroupBox1.TabIndex = 210
		'
		'frmClient_Importer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.cmdAnnuler
		Me.ClientSize = New System.Drawing.Size(640, 653)
		Me.Controls.Add(Me.txtCLIENT_IMPORT_LIGNE)
		Me.Controls.Add(Me.cmdImporter)
		Me.Controls.Add(Me.cmdAnnuler)
		Me.Controls.Add(Me.AllarexGroupBox2)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.chkCLIENT_IMPORT_Num_MAJ)
		Me.Controls.Add(Me.PictureBox5)
		Me.Controls.Add(Me.lblTitre)
		Me.Controls.Add(Me.PictureBox4)
		Me.Controls.Add(Me.PictureBox3)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.PictureBox22)
		Me.Controls.Add(Me.AllarexGroupBox6)
		Me.Controls.Add(Me.AllarexGroupBox4)
		Me.Controls.Add(Me.AllarexGroupBox5)
		Me.Controls.Add(Me.AllarexGroupBox3)
		Me.Controls.Add(Me.AllarexGroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmClient_Importer"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Importer des clients"
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TabApercu, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AllarexGroupBox2.ResumeLayout(False)
		Me.AllarexGroupBox2.PerformLayout()
		Me.AllarexGroupBox6.ResumeLayout(False)
		Me.AllarexGroupBox6.PerformLayout()
		Me.AllarexGroupBox5.ResumeLayout(False)
		Me.AllarexGroupBox5.PerformLayout()
		Me.AllarexGroupBox3.ResumeLayout(False)
		Me.AllarexGroupBox3.PerformLayout()
		Me.AllarexGroupBox1.ResumeLayout(False)
		Me.AllarexGroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ImageList As System.Windows.Forms.ImageList
	Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
	Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
	Friend WithEvents txtFichier As PrileTor.AllarexTexteBox
	Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents lblTitre As System.Windows.Forms.Label
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
	Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
	Friend WithEvents cmdExcel_Choisir As PrileTor.AllarexBoutonXP
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents AllarexGroupBox4 As PrileTor.AllarexGroupBox
	Friend WithEvents AllarexGroupBox5 As PrileTor.AllarexGroupBox
	Friend WithEvents Progression As System.Windows.Forms.ProgressBar
	Friend WithEvents cmdActualiser As PrileTor.AllarexBoutonXP
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents cmdImporter As PrileTor.AllarexBoutonXP
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents labeln As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents AllarexGroupBox6 As PrileTor.AllarexGroupBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents CmbmReglement As System.Windows.Forms.ComboBox
	Friend WithEvents cmdClient_Type As PrileTor.AllarexBoutonPopup
	Friend WithEvents cmdmReglement As PrileTor.AllarexBoutonPopup
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents CmbClient_Type As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Num As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Nom As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Adresse As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_CP As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Ville As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Tel As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Fax As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Mail As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Web As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_Remise As System.Windows.Forms.ComboBox
	Friend WithEvents cmbCLIENT_IMPORT_TVA_Intra As System.Windows.Forms.ComboBox
	Friend WithEvents chkCLIENT_IMPORT_Num_MAJ As System.Windows.Forms.CheckBox
	Friend WithEvents txtCLIENT_IMPORT_LIGNE As PrileTor.AllarexTexteBox
	Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
	Friend WithEvents TabApercu As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
End Class
