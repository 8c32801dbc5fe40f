<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Importer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Importer))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.cmbART_Import_ART_Reference = New System.Windows.Forms.ComboBox()
        Me.cmbART_Import_ART_Libelle = New System.Windows.Forms.ComboBox()
        Me.cmbART_Import_PUHT = New System.Windows.Forms.ComboBox()
        Me.cmbART_Import_ART_Commentaire = New System.Windows.Forms.ComboBox()
        Me.cmbART_Import_Unite = New System.Windows.Forms.ComboBox()
        Me.cmbART_Import_TVA = New System.Windows.Forms.ComboBox()
        Me.Progression = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabApercu = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdActualiser = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox5 = New PrileTor.AllarexGroupBox()
        Me.cmdImporter = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.cmbART_Import_ART_ReferenceFRS = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbART_Import_ART_Stock = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTVA = New System.Windows.Forms.Label()
        Me.txtFichier = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.AllarexGroupBox4 = New PrileTor.AllarexGroupBox()
        Me.chkFAM_Vider = New System.Windows.Forms.CheckBox()
        Me.chkART_Import_Ref_MAJ = New System.Windows.Forms.CheckBox()
        Me.chkART_Import_RefFRS_MAJ = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdART_FAM_Libelle = New System.Windows.Forms.LinkLabel()
        Me.txtART_Import_Ligne = New PrileTor.AllarexTexteBox()
        Me.cmdExcel_Choisir = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabApercu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox3.SuspendLayout()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.AllarexGroupBox4.SuspendLayout()
        Me.AllarexGroupBox2.SuspendLayout()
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
        Me.PictureBox5.Size = New System.Drawing.Size(683, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 198
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(564, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(112, 24)
        Me.lblTitre.TabIndex = 197
        Me.lblTitre.Text = "Importer des articles"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(550, 16)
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
        Me.PictureBox2.Size = New System.Drawing.Size(835, 40)
        Me.PictureBox2.TabIndex = 199
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(-96, 604)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(803, 48)
        Me.PictureBox22.TabIndex = 200
        Me.PictureBox22.TabStop = False
        '
        'cmbART_Import_ART_Reference
        '
        Me.cmbART_Import_ART_Reference.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_ART_Reference.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_ART_Reference.Location = New System.Drawing.Point(197, 25)
        Me.cmbART_Import_ART_Reference.Name = "cmbART_Import_ART_Reference"
        Me.cmbART_Import_ART_Reference.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_ART_Reference.TabIndex = 234
        '
        'cmbART_Import_ART_Libelle
        '
        Me.cmbART_Import_ART_Libelle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_ART_Libelle.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_ART_Libelle.Location = New System.Drawing.Point(197, 52)
        Me.cmbART_Import_ART_Libelle.Name = "cmbART_Import_ART_Libelle"
        Me.cmbART_Import_ART_Libelle.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_ART_Libelle.TabIndex = 236
        '
        'cmbART_Import_PUHT
        '
        Me.cmbART_Import_PUHT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_PUHT.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_PUHT.Location = New System.Drawing.Point(197, 79)
        Me.cmbART_Import_PUHT.Name = "cmbART_Import_PUHT"
        Me.cmbART_Import_PUHT.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_PUHT.TabIndex = 238
        '
        'cmbART_Import_ART_Commentaire
        '
        Me.cmbART_Import_ART_Commentaire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_ART_Commentaire.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_ART_Commentaire.Location = New System.Drawing.Point(197, 133)
        Me.cmbART_Import_ART_Commentaire.Name = "cmbART_Import_ART_Commentaire"
        Me.cmbART_Import_ART_Commentaire.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_ART_Commentaire.TabIndex = 242
        '
        'cmbART_Import_Unite
        '
        Me.cmbART_Import_Unite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_Unite.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_Unite.Location = New System.Drawing.Point(197, 160)
        Me.cmbART_Import_Unite.Name = "cmbART_Import_Unite"
        Me.cmbART_Import_Unite.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_Unite.TabIndex = 244
        '
        'cmbART_Import_TVA
        '
        Me.cmbART_Import_TVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_TVA.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_TVA.Location = New System.Drawing.Point(197, 187)
        Me.cmbART_Import_TVA.Name = "cmbART_Import_TVA"
        Me.cmbART_Import_TVA.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_TVA.TabIndex = 246
        '
        'Progression
        '
        Me.Progression.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Progression.Location = New System.Drawing.Point(24, 559)
        Me.Progression.Name = "Progression"
        Me.Progression.Size = New System.Drawing.Size(627, 23)
        Me.Progression.TabIndex = 249
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(112, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(531, 24)
        Me.Label8.TabIndex = 255
        Me.Label8.Text = "Remarque : Lors de l'aperçu seulement les dix premières lignes du fichier sont affichées."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.TabApercu.Cols = 8
        Me.TabApercu.ColumnInfo = resources.GetString("TabApercu.ColumnInfo")
        Me.TabApercu.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabApercu.ExtendLastCol = True
        Me.TabApercu.FixedCols = 0
        Me.TabApercu.ForeColor = System.Drawing.Color.Black
        Me.TabApercu.ForeColorFixed = System.Drawing.Color.Black
        Me.TabApercu.ForeColorSel = System.Drawing.Color.White
        Me.TabApercu.GridColor = System.Drawing.Color.Silver
        Me.TabApercu.GridColorFixed = System.Drawing.Color.Black
        Me.TabApercu.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabApercu.Location = New System.Drawing.Point(24, 369)
        Me.TabApercu.Name = "TabApercu"
        Me.TabApercu.NodeClosedPicture = Nothing
        Me.TabApercu.NodeOpenPicture = Nothing
        Me.TabApercu.OutlineCol = -1
        Me.TabApercu.Rows = 1
        Me.TabApercu.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabApercu.Size = New System.Drawing.Size(627, 123)
        Me.TabApercu.StyleInfo = resources.GetString("TabApercu.StyleInfo")
        Me.TabApercu.TabIndex = 201
        Me.TabApercu.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdActualiser
        '
        Me.cmdActualiser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdActualiser.Bouton_BackGround = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdActualiser.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdActualiser.CommandArgument = Nothing
        Me.cmdActualiser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdActualiser.Location = New System.Drawing.Point(16, 149)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdActualiser.Picture_File = Nothing
        Me.cmdActualiser.Size = New System.Drawing.Size(88, 24)
        Me.cmdActualiser.TabIndex = 250
        Me.cmdActualiser.Texte = "Actualiser"
        Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdActualiser.ToolTipText = Nothing
        '
        'AllarexGroupBox5
        '
        Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox5.AutoSize = True
        Me.AllarexGroupBox5.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox5.Location = New System.Drawing.Point(8, 540)
        Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
        Me.AllarexGroupBox5.Nom = "Progression du traitement"
        Me.AllarexGroupBox5.Size = New System.Drawing.Size(659, 56)
        Me.AllarexGroupBox5.TabIndex = 248
        '
        'cmdImporter
        '
        Me.cmdImporter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImporter.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdImporter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdImporter.CommandArgument = Nothing
        Me.cmdImporter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImporter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdImporter.Location = New System.Drawing.Point(497, 612)
        Me.cmdImporter.Name = "cmdImporter"
        Me.cmdImporter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdImporter.Picture_File = CType(resources.GetObject("cmdImporter.Picture_File"), System.Drawing.Image)
        Me.cmdImporter.Size = New System.Drawing.Size(82, 32)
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
        Me.cmdAnnuler.Location = New System.Drawing.Point(585, 612)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(82, 32)
        Me.cmdAnnuler.TabIndex = 229
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_ART_ReferenceFRS)
        Me.AllarexGroupBox3.Controls.Add(Me.Label4)
        Me.AllarexGroupBox3.Controls.Add(Me.Label10)
        Me.AllarexGroupBox3.Controls.Add(Me.Label3)
        Me.AllarexGroupBox3.Controls.Add(Me.Label2)
        Me.AllarexGroupBox3.Controls.Add(Me.Label5)
        Me.AllarexGroupBox3.Controls.Add(Me.Label1)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_ART_Stock)
        Me.AllarexGroupBox3.Controls.Add(Me.Label6)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_TVA)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_Unite)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_ART_Commentaire)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_ART_Libelle)
        Me.AllarexGroupBox3.Controls.Add(Me.lblTVA)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_PUHT)
        Me.AllarexGroupBox3.Controls.Add(Me.cmbART_Import_ART_Reference)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(8, 96)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Définition des colonnes"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(321, 247)
        Me.AllarexGroupBox3.TabIndex = 217
        '
        'cmbART_Import_ART_ReferenceFRS
        '
        Me.cmbART_Import_ART_ReferenceFRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_ART_ReferenceFRS.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_ART_ReferenceFRS.Location = New System.Drawing.Point(197, 106)
        Me.cmbART_Import_ART_ReferenceFRS.Name = "cmbART_Import_ART_ReferenceFRS"
        Me.cmbART_Import_ART_ReferenceFRS.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_ART_ReferenceFRS.TabIndex = 240
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 16)
        Me.Label4.TabIndex = 239
        Me.Label4.Text = "Colonne référence fournisseur :"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(13, 217)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 16)
        Me.Label10.TabIndex = 247
        Me.Label10.Text = "Colonne du stock en cours :"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 16)
        Me.Label3.TabIndex = 237
        Me.Label3.Text = "Colonne prix de vente HT :"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 16)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Colonne désignation :"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 16)
        Me.Label5.TabIndex = 241
        Me.Label5.Text = "Colonne commentaire :"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(16, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 16)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Colonne référence :"
        '
        'cmbART_Import_ART_Stock
        '
        Me.cmbART_Import_ART_Stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART_Import_ART_Stock.Items.AddRange(New Object() {"Non disponible", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.cmbART_Import_ART_Stock.Location = New System.Drawing.Point(197, 214)
        Me.cmbART_Import_ART_Stock.Name = "cmbART_Import_ART_Stock"
        Me.cmbART_Import_ART_Stock.Size = New System.Drawing.Size(112, 21)
        Me.cmbART_Import_ART_Stock.TabIndex = 248
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 16)
        Me.Label6.TabIndex = 243
        Me.Label6.Text = "Colonne unité :"
        '
        'lblTVA
        '
        Me.lblTVA.ForeColor = System.Drawing.Color.Black
        Me.lblTVA.Location = New System.Drawing.Point(13, 190)
        Me.lblTVA.Name = "lblTVA"
        Me.lblTVA.Size = New System.Drawing.Size(178, 16)
        Me.lblTVA.TabIndex = 245
        Me.lblTVA.Text = "Colonne taux de <> :"
        '
        'txtFichier
        '
        Me.txtFichier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFichier.Argument = Nothing
        Me.txtFichier.Location = New System.Drawing.Point(24, 64)
        Me.txtFichier.MaxLength = 50
        Me.txtFichier.Name = "txtFichier"
        Me.txtFichier.Size = New System.Drawing.Size(587, 20)
        Me.txtFichier.TabIndex = 213
        Me.txtFichier.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Label8)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdActualiser)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 349)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Aperçu"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(659, 185)
        Me.AllarexGroupBox1.TabIndex = 210
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'AllarexGroupBox4
        '
        Me.AllarexGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox4.AutoSize = True
        Me.AllarexGroupBox4.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox4.Controls.Add(Me.chkFAM_Vider)
        Me.AllarexGroupBox4.Controls.Add(Me.chkART_Import_Ref_MAJ)
        Me.AllarexGroupBox4.Controls.Add(Me.chkART_Import_RefFRS_MAJ)
        Me.AllarexGroupBox4.Controls.Add(Me.Label9)
        Me.AllarexGroupBox4.Controls.Add(Me.Label7)
        Me.AllarexGroupBox4.Controls.Add(Me.cmdART_FAM_Libelle)
        Me.AllarexGroupBox4.Controls.Add(Me.txtART_Import_Ligne)
        Me.AllarexGroupBox4.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox4.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox4.Location = New System.Drawing.Point(335, 96)
        Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
        Me.AllarexGroupBox4.Nom = "Options du traitement"
        Me.AllarexGroupBox4.Size = New System.Drawing.Size(332, 247)
        Me.AllarexGroupBox4.TabIndex = 247
        '
        'chkFAM_Vider
        '
        Me.chkFAM_Vider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFAM_Vider.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkFAM_Vider.Location = New System.Drawing.Point(11, 93)
        Me.chkFAM_Vider.Name = "chkFAM_Vider"
        Me.chkFAM_Vider.Size = New System.Drawing.Size(305, 20)
        Me.chkFAM_Vider.TabIndex = 259
        Me.chkFAM_Vider.Text = "Vider la famille avant d'effectuer l'importation"
        '
        'chkART_Import_Ref_MAJ
        '
        Me.chkART_Import_Ref_MAJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkART_Import_Ref_MAJ.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkART_Import_Ref_MAJ.Location = New System.Drawing.Point(11, 17)
        Me.chkART_Import_Ref_MAJ.Name = "chkART_Import_Ref_MAJ"
        Me.chkART_Import_Ref_MAJ.Size = New System.Drawing.Size(305, 32)
        Me.chkART_Import_Ref_MAJ.TabIndex = 251
        Me.chkART_Import_Ref_MAJ.Text = "Si la référence existe déja, mettre à jour les autres informations"
        '
        'chkART_Import_RefFRS_MAJ
        '
        Me.chkART_Import_RefFRS_MAJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkART_Import_RefFRS_MAJ.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkART_Import_RefFRS_MAJ.Location = New System.Drawing.Point(11, 55)
        Me.chkART_Import_RefFRS_MAJ.Name = "chkART_Import_RefFRS_MAJ"
        Me.chkART_Import_RefFRS_MAJ.Size = New System.Drawing.Size(305, 32)
        Me.chkART_Import_RefFRS_MAJ.TabIndex = 252
        Me.chkART_Import_RefFRS_MAJ.Text = "Si la référence fournisseur existe déja, mettre à jour les autres informations"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 20)
        Me.Label9.TabIndex = 257
        Me.Label9.Text = "Famille :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(246, 20)
        Me.Label7.TabIndex = 253
        Me.Label7.Text = "Commencer à lire le fichier à partir de la ligne :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdART_FAM_Libelle
        '
        Me.cmdART_FAM_Libelle.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdART_FAM_Libelle.AutoEllipsis = True
        Me.cmdART_FAM_Libelle.LinkColor = System.Drawing.Color.Navy
        Me.cmdART_FAM_Libelle.Location = New System.Drawing.Point(70, 145)
        Me.cmdART_FAM_Libelle.Name = "cmdART_FAM_Libelle"
        Me.cmdART_FAM_Libelle.Size = New System.Drawing.Size(243, 20)
        Me.cmdART_FAM_Libelle.TabIndex = 257
        Me.cmdART_FAM_Libelle.TabStop = True
        Me.cmdART_FAM_Libelle.Tag = "1"
        Me.cmdART_FAM_Libelle.Text = "<Racine>"
        Me.cmdART_FAM_Libelle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdART_FAM_Libelle.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'txtART_Import_Ligne
        '
        Me.txtART_Import_Ligne.Argument = Nothing
        Me.txtART_Import_Ligne.Location = New System.Drawing.Point(260, 122)
        Me.txtART_Import_Ligne.MaxLength = 50
        Me.txtART_Import_Ligne.Name = "txtART_Import_Ligne"
        Me.txtART_Import_Ligne.Size = New System.Drawing.Size(56, 20)
        Me.txtART_Import_Ligne.TabIndex = 254
        Me.txtART_Import_Ligne.Text = "1"
        Me.txtART_Import_Ligne.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtART_Import_Ligne.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.EntierPositif
        '
        'cmdExcel_Choisir
        '
        Me.cmdExcel_Choisir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel_Choisir.Bouton_BackGround = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdExcel_Choisir.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdExcel_Choisir.CommandArgument = Nothing
        Me.cmdExcel_Choisir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel_Choisir.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdExcel_Choisir.Location = New System.Drawing.Point(611, 16)
        Me.cmdExcel_Choisir.Name = "cmdExcel_Choisir"
        Me.cmdExcel_Choisir.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdExcel_Choisir.Picture_File = Nothing
        Me.cmdExcel_Choisir.Size = New System.Drawing.Size(32, 20)
        Me.cmdExcel_Choisir.TabIndex = 232
        Me.cmdExcel_Choisir.Texte = "..."
        Me.cmdExcel_Choisir.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdExcel_Choisir.ToolTipText = Nothing
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.cmdExcel_Choisir)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Fichier Excel à importer"
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(659, 47)
        Me.AllarexGroupBox2.TabIndex = 211
        '
        'frmART_Importer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(675, 652)
        Me.Controls.Add(Me.Progression)
        Me.Controls.Add(Me.AllarexGroupBox5)
        Me.Controls.Add(Me.TabApercu)
        Me.Controls.Add(Me.AllarexGroupBox4)
        Me.Controls.Add(Me.cmdImporter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.AllarexGroupBox3)
        Me.Controls.Add(Me.txtFichier)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmART_Importer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importer des articles"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabApercu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.AllarexGroupBox4.ResumeLayout(False)
        Me.AllarexGroupBox4.PerformLayout()
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
    Friend WithEvents txtFichier As PrileTor.AllarexTexteBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTVA As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox5 As PrileTor.AllarexGroupBox
    Friend WithEvents Progression As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdActualiser As PrileTor.AllarexBoutonXP
    Friend WithEvents cmbART_Import_ART_Reference As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_ART_Libelle As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_PUHT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_ART_ReferenceFRS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_ART_Commentaire As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_Unite As System.Windows.Forms.ComboBox
    Friend WithEvents cmbART_Import_TVA As System.Windows.Forms.ComboBox
    Friend WithEvents cmdImporter As PrileTor.AllarexBoutonXP
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbART_Import_ART_Stock As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents AllarexGroupBox4 As PrileTor.AllarexGroupBox
    Friend WithEvents chkFAM_Vider As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkART_Import_Ref_MAJ As System.Windows.Forms.CheckBox
    Friend WithEvents chkART_Import_RefFRS_MAJ As System.Windows.Forms.CheckBox
    Friend WithEvents cmdART_FAM_Libelle As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtART_Import_Ligne As PrileTor.AllarexTexteBox
    Friend WithEvents cmdExcel_Choisir As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
    Friend WithEvents TabApercu As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
End Class
