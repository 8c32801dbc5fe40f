<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClient_Modifier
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
    Friend WithEvents cmdCaract_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabClient_Contact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents OptCLient_Type_0 As System.Windows.Forms.RadioButton
    Friend WithEvents OptCLient_Type_1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtClient_Mail As PrileTor.AllarexTexteBox
    Friend WithEvents txtClient_Web As PrileTor.AllarexTexteBox
    Friend WithEvents cmdClient_Mail As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdClient_Web As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtCLIENT_CP As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Ville As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Num As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Remise As PrileTor.AllarexTexteBox
    Friend WithEvents CmbmReglement As System.Windows.Forms.ComboBox
    Friend WithEvents CmbClient_Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClient_Type As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdmReglement As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtCLIENT_Commentaire As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Adresse As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Nom As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Fax As PrileTor.AllarexTexteBox
    Friend WithEvents txtCLIENT_Tel As PrileTor.AllarexTexteBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents txtClient_TVAIntra As PrileTor.AllarexTexteBox
    Friend WithEvents cmbCLT_Civilite As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents chkCLIENT_Commentaire_Afficher As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClient_Modifier))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.OptCLient_Type_0 = New System.Windows.Forms.RadioButton()
        Me.OptCLient_Type_1 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbmReglement = New System.Windows.Forms.ComboBox()
        Me.CmbClient_Type = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.TabClient_Contact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.txtClient_TVAIntra = New PrileTor.AllarexTexteBox()
        Me.cmdClient_Type = New PrileTor.AllarexBoutonPopup()
        Me.cmdmReglement = New PrileTor.AllarexBoutonPopup()
        Me.txtCLIENT_Remise = New PrileTor.AllarexTexteBox()
        Me.cmdCaract_Modifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdCaract_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdCaract_Supprimer = New PrileTor.AllarexBoutonPopup()
        Me.txtCLIENT_Commentaire = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.txtCLIENT_Num = New PrileTor.AllarexTexteBox()
        Me.cmdModifier = New PrileTor.AllarexBoutonXP()
        Me.CmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.chkCLIENT_Commentaire_Afficher = New System.Windows.Forms.CheckBox()
        Me.txtCLIENT_Adresse = New PrileTor.AllarexTexteBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbCLT_Civilite = New System.Windows.Forms.ComboBox()
        Me.txtCLIENT_Nom = New PrileTor.AllarexTexteBox()
        Me.txtCLIENT_Fax = New PrileTor.AllarexTexteBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCLIENT_CP = New PrileTor.AllarexTexteBox()
        Me.txtCLIENT_Ville = New PrileTor.AllarexTexteBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdClient_Web = New PrileTor.AllarexBoutonPopup()
        Me.txtClient_Mail = New PrileTor.AllarexTexteBox()
        Me.cmdClient_Mail = New PrileTor.AllarexBoutonPopup()
        Me.txtClient_Web = New PrileTor.AllarexTexteBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCLIENT_Tel = New PrileTor.AllarexTexteBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabClient_Contact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "Numéro :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(0, 508)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(176, 24)
        Me.lblID.TabIndex = 195
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-56, 492)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 52)
        Me.PictureBox22.TabIndex = 191
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(704, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 189
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(562, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(133, 24)
        Me.lblTitre.TabIndex = 188
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(548, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 187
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
        Me.PictureBox3.TabIndex = 186
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-136, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(832, 40)
        Me.PictureBox2.TabIndex = 190
        Me.PictureBox2.TabStop = False
        '
        'OptCLient_Type_0
        '
        Me.OptCLient_Type_0.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OptCLient_Type_0.Location = New System.Drawing.Point(578, 22)
        Me.OptCLient_Type_0.Name = "OptCLient_Type_0"
        Me.OptCLient_Type_0.Size = New System.Drawing.Size(80, 16)
        Me.OptCLient_Type_0.TabIndex = 11
        Me.OptCLient_Type_0.Text = "Prospect"
        Me.OptCLient_Type_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'OptCLient_Type_1
        '
        Me.OptCLient_Type_1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OptCLient_Type_1.Checked = True
        Me.OptCLient_Type_1.Location = New System.Drawing.Point(512, 22)
        Me.OptCLient_Type_1.Name = "OptCLient_Type_1"
        Me.OptCLient_Type_1.Size = New System.Drawing.Size(60, 16)
        Me.OptCLient_Type_1.TabIndex = 10
        Me.OptCLient_Type_1.TabStop = True
        Me.OptCLient_Type_1.Text = "Client"
        Me.OptCLient_Type_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(336, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 13)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "Le client est considéré comme un :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(328, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 13)
        Me.Label11.TabIndex = 225
        Me.Label11.Text = "Remise glogale (%) : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(328, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 13)
        Me.Label12.TabIndex = 226
        Me.Label12.Text = "Mode de règlement par défaut : "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbmReglement
        '
        Me.CmbmReglement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbmReglement.Location = New System.Drawing.Point(492, 74)
        Me.CmbmReglement.Name = "CmbmReglement"
        Me.CmbmReglement.Size = New System.Drawing.Size(144, 21)
        Me.CmbmReglement.TabIndex = 13
        '
        'CmbClient_Type
        '
        Me.CmbClient_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbClient_Type.Location = New System.Drawing.Point(432, 101)
        Me.CmbClient_Type.Name = "CmbClient_Type"
        Me.CmbClient_Type.Size = New System.Drawing.Size(204, 21)
        Me.CmbClient_Type.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(328, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 13)
        Me.Label13.TabIndex = 228
        Me.Label13.Text = "Type de client : "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(328, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(336, 13)
        Me.Label14.TabIndex = 230
        Me.Label14.Text = "Commentaires : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(328, 131)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 242
        Me.Label15.Text = "TVA Intra. :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabClient_Contact
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(165, 365)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe1.TabIndex = 232
        '
        'TabClient_Contact
        '
        Me.TabClient_Contact.AutoClipboard = True
        Me.TabClient_Contact.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabClient_Contact.BackColor = System.Drawing.Color.White
        Me.TabClient_Contact.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabClient_Contact.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabClient_Contact.BackColorFixed = System.Drawing.Color.Silver
        Me.TabClient_Contact.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabClient_Contact.Cols = 5
        Me.TabClient_Contact.ColumnInfo = resources.GetString("TabClient_Contact.ColumnInfo")
        Me.TabClient_Contact.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabClient_Contact.ExtendLastCol = True
        Me.TabClient_Contact.FixedCols = 0
        Me.TabClient_Contact.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabClient_Contact.ForeColor = System.Drawing.Color.Black
        Me.TabClient_Contact.ForeColorFixed = System.Drawing.Color.Black
        Me.TabClient_Contact.ForeColorSel = System.Drawing.Color.White
        Me.TabClient_Contact.GridColor = System.Drawing.Color.Silver
        Me.TabClient_Contact.GridColorFixed = System.Drawing.Color.Black
        Me.TabClient_Contact.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabClient_Contact.Location = New System.Drawing.Point(24, 362)
        Me.TabClient_Contact.Name = "TabClient_Contact"
        Me.TabClient_Contact.NodeClosedPicture = Nothing
        Me.TabClient_Contact.NodeOpenPicture = Nothing
        Me.TabClient_Contact.OutlineCol = -1
        Me.TabClient_Contact.Rows = 1
        Me.TabClient_Contact.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabClient_Contact.ShowErrors = True
        Me.TabClient_Contact.Size = New System.Drawing.Size(648, 84)
        Me.TabClient_Contact.StyleInfo = resources.GetString("TabClient_Contact.StyleInfo")
        Me.TabClient_Contact.TabIndex = 231
        Me.TabClient_Contact.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabClient_Contact
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(313, 365)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 233
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 4
        Me.AllarexLoupe4.a_Tab = Me.TabClient_Contact
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(638, 365)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe4.TabIndex = 235
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabClient_Contact
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(457, 365)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe3.TabIndex = 234
        '
        'txtClient_TVAIntra
        '
        Me.txtClient_TVAIntra.Argument = Nothing
        Me.txtClient_TVAIntra.Location = New System.Drawing.Point(432, 128)
        Me.txtClient_TVAIntra.MaxLength = 20
        Me.txtClient_TVAIntra.Name = "txtClient_TVAIntra"
        Me.txtClient_TVAIntra.Size = New System.Drawing.Size(232, 20)
        Me.txtClient_TVAIntra.TabIndex = 15
        Me.txtClient_TVAIntra.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdClient_Type
        '
        Me.cmdClient_Type.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Type.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Type.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Type.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Type.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Type.ImageBouton = CType(resources.GetObject("cmdClient_Type.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Type.Location = New System.Drawing.Point(642, 101)
        Me.cmdClient_Type.Name = "cmdClient_Type"
        Me.cmdClient_Type.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Type.TabIndex = 239
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Type, "Gestion des types de clients")
        Me.cmdClient_Type.ToolTipText = ""
        '
        'cmdmReglement
        '
        Me.cmdmReglement.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdmReglement.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdmReglement.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdmReglement.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdmReglement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdmReglement.ImageBouton = CType(resources.GetObject("cmdmReglement.ImageBouton"), System.Drawing.Image)
        Me.cmdmReglement.Location = New System.Drawing.Point(642, 74)
        Me.cmdmReglement.Name = "cmdmReglement"
        Me.cmdmReglement.Size = New System.Drawing.Size(22, 22)
        Me.cmdmReglement.TabIndex = 238
        Me.C1SuperTooltip1.SetToolTip(Me.cmdmReglement, "Ajouter un mode de règlement")
        Me.cmdmReglement.ToolTipText = ""
        '
        'txtCLIENT_Remise
        '
        Me.txtCLIENT_Remise.Argument = Nothing
        Me.txtCLIENT_Remise.Location = New System.Drawing.Point(457, 96)
        Me.txtCLIENT_Remise.MaxLength = 50
        Me.txtCLIENT_Remise.Name = "txtCLIENT_Remise"
        Me.txtCLIENT_Remise.Size = New System.Drawing.Size(215, 20)
        Me.txtCLIENT_Remise.TabIndex = 12
        Me.txtCLIENT_Remise.Text = "0,00"
        Me.txtCLIENT_Remise.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCLIENT_Remise.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Nombre
        '
        'cmdCaract_Modifier
        '
        Me.cmdCaract_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Modifier.ImageBouton = CType(resources.GetObject("cmdCaract_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Modifier.Location = New System.Drawing.Point(56, 452)
        Me.cmdCaract_Modifier.Name = "cmdCaract_Modifier"
        Me.cmdCaract_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Modifier.TabIndex = 183
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Modifier, "Modifier un contact")
        Me.cmdCaract_Modifier.ToolTipText = ""
        '
        'cmdCaract_Ajouter
        '
        Me.cmdCaract_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Ajouter.ImageBouton = CType(resources.GetObject("cmdCaract_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Ajouter.Location = New System.Drawing.Point(24, 452)
        Me.cmdCaract_Ajouter.Name = "cmdCaract_Ajouter"
        Me.cmdCaract_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Ajouter.TabIndex = 182
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Ajouter, "Ajouter un contact")
        Me.cmdCaract_Ajouter.ToolTipText = ""
        '
        'cmdCaract_Supprimer
        '
        Me.cmdCaract_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Supprimer.ImageBouton = CType(resources.GetObject("cmdCaract_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Supprimer.Location = New System.Drawing.Point(88, 452)
        Me.cmdCaract_Supprimer.Name = "cmdCaract_Supprimer"
        Me.cmdCaract_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Supprimer.TabIndex = 184
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Supprimer, "Supprimer un contact")
        Me.cmdCaract_Supprimer.ToolTipText = ""
        '
        'txtCLIENT_Commentaire
        '
        Me.txtCLIENT_Commentaire.AcceptsReturn = True
        Me.txtCLIENT_Commentaire.Argument = Nothing
        Me.txtCLIENT_Commentaire.Location = New System.Drawing.Point(336, 234)
        Me.txtCLIENT_Commentaire.MaxLength = 0
        Me.txtCLIENT_Commentaire.Multiline = True
        Me.txtCLIENT_Commentaire.Name = "txtCLIENT_Commentaire"
        Me.txtCLIENT_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCLIENT_Commentaire.Size = New System.Drawing.Size(336, 68)
        Me.txtCLIENT_Commentaire.TabIndex = 16
        Me.txtCLIENT_Commentaire.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(8, 340)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Contacts chez le client"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(680, 144)
        Me.AllarexGroupBox3.TabIndex = 207
        '
        'txtCLIENT_Num
        '
        Me.txtCLIENT_Num.Argument = Nothing
        Me.txtCLIENT_Num.Location = New System.Drawing.Point(104, 72)
        Me.txtCLIENT_Num.MaxLength = 50
        Me.txtCLIENT_Num.Name = "txtCLIENT_Num"
        Me.txtCLIENT_Num.Size = New System.Drawing.Size(224, 20)
        Me.txtCLIENT_Num.TabIndex = 0
        Me.txtCLIENT_Num.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdModifier
        '
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(514, 500)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Picture_File = CType(resources.GetObject("cmdModifier.Picture_File"), System.Drawing.Image)
        Me.cmdModifier.Size = New System.Drawing.Size(80, 32)
        Me.cmdModifier.TabIndex = 194
        Me.cmdModifier.Texte = "Modifier"
        Me.cmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdModifier.ToolTipText = Nothing
        '
        'CmdAjouter
        '
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAjouter.Location = New System.Drawing.Point(514, 500)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Picture_File = CType(resources.GetObject("CmdAjouter.Picture_File"), System.Drawing.Image)
        Me.CmdAjouter.Size = New System.Drawing.Size(80, 32)
        Me.CmdAjouter.TabIndex = 193
        Me.CmdAjouter.Texte = "Ajouter"
        Me.CmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdAjouter.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(600, 500)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 192
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.chkCLIENT_Commentaire_Afficher)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Adresse)
        Me.AllarexGroupBox1.Controls.Add(Me.Label16)
        Me.AllarexGroupBox1.Controls.Add(Me.cmbCLT_Civilite)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Nom)
        Me.AllarexGroupBox1.Controls.Add(Me.txtClient_TVAIntra)
        Me.AllarexGroupBox1.Controls.Add(Me.Label15)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Fax)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbmReglement)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdClient_Type)
        Me.AllarexGroupBox1.Controls.Add(Me.OptCLient_Type_0)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdmReglement)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.Label14)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_CP)
        Me.AllarexGroupBox1.Controls.Add(Me.Label13)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Ville)
        Me.AllarexGroupBox1.Controls.Add(Me.Label5)
        Me.AllarexGroupBox1.Controls.Add(Me.Label12)
        Me.AllarexGroupBox1.Controls.Add(Me.Label6)
        Me.AllarexGroupBox1.Controls.Add(Me.Label11)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdClient_Web)
        Me.AllarexGroupBox1.Controls.Add(Me.txtClient_Mail)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdClient_Mail)
        Me.AllarexGroupBox1.Controls.Add(Me.txtClient_Web)
        Me.AllarexGroupBox1.Controls.Add(Me.Label7)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Tel)
        Me.AllarexGroupBox1.Controls.Add(Me.Label9)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbClient_Type)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.Label8)
        Me.AllarexGroupBox1.Controls.Add(Me.OptCLient_Type_1)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Informations générales"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(680, 290)
        Me.AllarexGroupBox1.TabIndex = 0
        Me.AllarexGroupBox1.TabStop = True
        '
        'chkCLIENT_Commentaire_Afficher
        '
        Me.chkCLIENT_Commentaire_Afficher.Location = New System.Drawing.Point(328, 260)
        Me.chkCLIENT_Commentaire_Afficher.Name = "chkCLIENT_Commentaire_Afficher"
        Me.chkCLIENT_Commentaire_Afficher.Size = New System.Drawing.Size(336, 17)
        Me.chkCLIENT_Commentaire_Afficher.TabIndex = 239
        Me.chkCLIENT_Commentaire_Afficher.Text = "Afficher les commentaires lors de la sélection du client"
        Me.chkCLIENT_Commentaire_Afficher.UseVisualStyleBackColor = True
        '
        'txtCLIENT_Adresse
        '
        Me.txtCLIENT_Adresse.Argument = Nothing
        Me.txtCLIENT_Adresse.Location = New System.Drawing.Point(96, 98)
        Me.txtCLIENT_Adresse.MaxLength = 255
        Me.txtCLIENT_Adresse.Multiline = True
        Me.txtCLIENT_Adresse.Name = "txtCLIENT_Adresse"
        Me.txtCLIENT_Adresse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCLIENT_Adresse.Size = New System.Drawing.Size(224, 56)
        Me.txtCLIENT_Adresse.TabIndex = 3
        Me.txtCLIENT_Adresse.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 238
        Me.Label16.Text = "Civilité :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCLT_Civilite
        '
        Me.cmbCLT_Civilite.FormattingEnabled = True
        Me.cmbCLT_Civilite.Items.AddRange(New Object() {"", "M", "Mlle", "Mme", "Mr", "Mademoiselle", "Madame", "Monsieur", "Maitre"})
        Me.cmbCLT_Civilite.Location = New System.Drawing.Point(96, 48)
        Me.cmbCLT_Civilite.MaxLength = 20
        Me.cmbCLT_Civilite.Name = "cmbCLT_Civilite"
        Me.cmbCLT_Civilite.Size = New System.Drawing.Size(223, 21)
        Me.cmbCLT_Civilite.TabIndex = 1
        '
        'txtCLIENT_Nom
        '
        Me.txtCLIENT_Nom.Argument = Nothing
        Me.txtCLIENT_Nom.Location = New System.Drawing.Point(96, 74)
        Me.txtCLIENT_Nom.MaxLength = 50
        Me.txtCLIENT_Nom.Name = "txtCLIENT_Nom"
        Me.txtCLIENT_Nom.Size = New System.Drawing.Size(224, 20)
        Me.txtCLIENT_Nom.TabIndex = 2
        Me.txtCLIENT_Nom.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtCLIENT_Fax
        '
        Me.txtCLIENT_Fax.Argument = Nothing
        Me.txtCLIENT_Fax.Location = New System.Drawing.Point(96, 210)
        Me.txtCLIENT_Fax.MaxLength = 50
        Me.txtCLIENT_Fax.Name = "txtCLIENT_Fax"
        Me.txtCLIENT_Fax.Size = New System.Drawing.Size(224, 20)
        Me.txtCLIENT_Fax.TabIndex = 7
        Me.txtCLIENT_Fax.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Nom (prénom) :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 199
        Me.Label3.Text = "Adresse :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "Code postal :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCLIENT_CP
        '
        Me.txtCLIENT_CP.Argument = Nothing
        Me.txtCLIENT_CP.Location = New System.Drawing.Point(96, 162)
        Me.txtCLIENT_CP.MaxLength = 50
        Me.txtCLIENT_CP.Name = "txtCLIENT_CP"
        Me.txtCLIENT_CP.Size = New System.Drawing.Size(48, 20)
        Me.txtCLIENT_CP.TabIndex = 4
        Me.txtCLIENT_CP.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtCLIENT_Ville
        '
        Me.txtCLIENT_Ville.Argument = Nothing
        Me.txtCLIENT_Ville.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCLIENT_Ville.Location = New System.Drawing.Point(196, 162)
        Me.txtCLIENT_Ville.MaxLength = 50
        Me.txtCLIENT_Ville.Name = "txtCLIENT_Ville"
        Me.txtCLIENT_Ville.Size = New System.Drawing.Size(124, 20)
        Me.txtCLIENT_Ville.TabIndex = 5
        Me.txtCLIENT_Ville.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(150, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "Ville :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 237)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "E-Mail :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClient_Web
        '
        Me.cmdClient_Web.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Web.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Web.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Web.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Web.ImageBouton = CType(resources.GetObject("cmdClient_Web.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Web.Location = New System.Drawing.Point(296, 258)
        Me.cmdClient_Web.Name = "cmdClient_Web"
        Me.cmdClient_Web.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Web.TabIndex = 237
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Web, "Voir le site internet")
        Me.cmdClient_Web.ToolTipText = "Modifier un contact"
        '
        'txtClient_Mail
        '
        Me.txtClient_Mail.Argument = Nothing
        Me.txtClient_Mail.Location = New System.Drawing.Point(96, 234)
        Me.txtClient_Mail.MaxLength = 50
        Me.txtClient_Mail.Name = "txtClient_Mail"
        Me.txtClient_Mail.Size = New System.Drawing.Size(200, 20)
        Me.txtClient_Mail.TabIndex = 8
        Me.txtClient_Mail.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdClient_Mail
        '
        Me.cmdClient_Mail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClient_Mail.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdClient_Mail.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdClient_Mail.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdClient_Mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClient_Mail.ImageBouton = CType(resources.GetObject("cmdClient_Mail.ImageBouton"), System.Drawing.Image)
        Me.cmdClient_Mail.Location = New System.Drawing.Point(296, 234)
        Me.cmdClient_Mail.Name = "cmdClient_Mail"
        Me.cmdClient_Mail.Size = New System.Drawing.Size(22, 22)
        Me.cmdClient_Mail.TabIndex = 236
        Me.C1SuperTooltip1.SetToolTip(Me.cmdClient_Mail, "Envoyer un email")
        Me.cmdClient_Mail.ToolTipText = "Modifier un contact"
        '
        'txtClient_Web
        '
        Me.txtClient_Web.Argument = Nothing
        Me.txtClient_Web.Location = New System.Drawing.Point(96, 258)
        Me.txtClient_Web.MaxLength = 50
        Me.txtClient_Web.Name = "txtClient_Web"
        Me.txtClient_Web.Size = New System.Drawing.Size(200, 20)
        Me.txtClient_Web.TabIndex = 9
        Me.txtClient_Web.Text = "http://"
        Me.txtClient_Web.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "Site internet :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCLIENT_Tel
        '
        Me.txtCLIENT_Tel.Argument = Nothing
        Me.txtCLIENT_Tel.Location = New System.Drawing.Point(96, 186)
        Me.txtCLIENT_Tel.MaxLength = 50
        Me.txtCLIENT_Tel.Name = "txtCLIENT_Tel"
        Me.txtCLIENT_Tel.Size = New System.Drawing.Size(224, 20)
        Me.txtCLIENT_Tel.TabIndex = 6
        Me.txtCLIENT_Tel.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 218
        Me.Label9.Text = "Téléphone :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "Fax :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmClient_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(696, 542)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.TabClient_Contact)
        Me.Controls.Add(Me.txtCLIENT_Remise)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdCaract_Modifier)
        Me.Controls.Add(Me.cmdCaract_Ajouter)
        Me.Controls.Add(Me.cmdCaract_Supprimer)
        Me.Controls.Add(Me.txtCLIENT_Commentaire)
        Me.Controls.Add(Me.AllarexGroupBox3)
        Me.Controls.Add(Me.txtCLIENT_Num)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClient_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabClient_Contact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
