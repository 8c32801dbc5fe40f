<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmREGL_Clt_Modifier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmREGL_Clt_Modifier))
        Me.TabRegl = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CmbREGL_Banque_ID = New System.Windows.Forms.ComboBox()
        Me.cmdBanque = New PrileTor.AllarexBoutonPopup()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCLIENT_Commentaire = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdModifier = New PrileTor.AllarexBoutonXP()
        Me.CmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.lblID = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.cmdClient = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cldREGL_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtREGL_Libelle = New PrileTor.AllarexTexteBox()
        Me.cmdAjouter_Det = New PrileTor.AllarexBoutonPopup()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe5 = New PrileTor.AllarexLoupe()
        Me.cmdSelectionner_Aucun = New PrileTor.AllarexBoutonPopup()
        Me.cmdSelectionner_Tous = New PrileTor.AllarexBoutonPopup()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.TabRegl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox3.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabRegl
        '
        Me.TabRegl.AutoClipboard = True
        Me.TabRegl.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabRegl.BackColor = System.Drawing.Color.White
        Me.TabRegl.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabRegl.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabRegl.BackColorFixed = System.Drawing.Color.Silver
        Me.TabRegl.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabRegl.Cols = 5
        Me.TabRegl.ColumnInfo = resources.GetString("TabRegl.ColumnInfo")
        Me.TabRegl.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabRegl.ExtendLastCol = True
        Me.TabRegl.FixedCols = 0
        Me.TabRegl.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabRegl.ForeColor = System.Drawing.Color.Black
        Me.TabRegl.ForeColorFixed = System.Drawing.Color.Black
        Me.TabRegl.ForeColorSel = System.Drawing.Color.White
        Me.TabRegl.GridColor = System.Drawing.Color.Silver
        Me.TabRegl.GridColorFixed = System.Drawing.Color.Black
        Me.TabRegl.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabRegl.Location = New System.Drawing.Point(8, 192)
        Me.TabRegl.Name = "TabRegl"
        Me.TabRegl.NodeClosedPicture = Nothing
        Me.TabRegl.NodeOpenPicture = Nothing
        Me.TabRegl.OutlineCol = -1
        Me.TabRegl.Rows = 1
        Me.TabRegl.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabRegl.ShowErrors = True
        Me.TabRegl.Size = New System.Drawing.Size(776, 202)
        Me.TabRegl.StyleInfo = resources.GetString("TabRegl.StyleInfo")
        Me.TabRegl.TabIndex = 2
        Me.TabRegl.TreeColor = System.Drawing.Color.DarkGray
        '
        'CmbREGL_Banque_ID
        '
        Me.CmbREGL_Banque_ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbREGL_Banque_ID.Location = New System.Drawing.Point(80, 76)
        Me.CmbREGL_Banque_ID.Name = "CmbREGL_Banque_ID"
        Me.CmbREGL_Banque_ID.Size = New System.Drawing.Size(172, 21)
        Me.CmbREGL_Banque_ID.TabIndex = 2
        '
        'cmdBanque
        '
        Me.cmdBanque.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdBanque.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdBanque.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdBanque.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdBanque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBanque.ImageBouton = CType(resources.GetObject("cmdBanque.ImageBouton"), System.Drawing.Image)
        Me.cmdBanque.Location = New System.Drawing.Point(258, 76)
        Me.cmdBanque.Name = "cmdBanque"
        Me.cmdBanque.Size = New System.Drawing.Size(22, 22)
        Me.cmdBanque.TabIndex = 291
        Me.C1SuperTooltip1.SetToolTip(Me.cmdBanque, "Gestion des comptes bancaire")
        Me.cmdBanque.ToolTipText = ""
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(286, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 20)
        Me.Label14.TabIndex = 283
        Me.Label14.Text = "Commentaires : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(16, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 20)
        Me.Label12.TabIndex = 281
        Me.Label12.Text = "Banque :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCLIENT_Commentaire
        '
        Me.txtCLIENT_Commentaire.Argument = Nothing
        Me.txtCLIENT_Commentaire.Location = New System.Drawing.Point(389, 24)
        Me.txtCLIENT_Commentaire.MaxLength = 0
        Me.txtCLIENT_Commentaire.Multiline = True
        Me.txtCLIENT_Commentaire.Name = "txtCLIENT_Commentaire"
        Me.txtCLIENT_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCLIENT_Commentaire.Size = New System.Drawing.Size(391, 73)
        Me.txtCLIENT_Commentaire.TabIndex = 4
        Me.txtCLIENT_Commentaire.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.lblTotal)
        Me.AllarexGroupBox3.Controls.Add(Me.Label6)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(0, 176)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Eléments du règlement"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(792, 256)
        Me.AllarexGroupBox3.TabIndex = 1
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(640, 222)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(144, 20)
        Me.lblTotal.TabIndex = 308
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(491, 222)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 20)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Montant du règlement :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdModifier
        '
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(632, 488)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Picture_File = CType(resources.GetObject("cmdModifier.Picture_File"), System.Drawing.Image)
        Me.cmdModifier.Size = New System.Drawing.Size(72, 32)
        Me.cmdModifier.TabIndex = 267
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
        Me.CmdAjouter.Location = New System.Drawing.Point(632, 488)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Picture_File = CType(resources.GetObject("CmdAjouter.Picture_File"), System.Drawing.Image)
        Me.CmdAjouter.Size = New System.Drawing.Size(72, 32)
        Me.CmdAjouter.TabIndex = 3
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
        Me.cmdAnnuler.Location = New System.Drawing.Point(712, 488)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(72, 32)
        Me.cmdAnnuler.TabIndex = 4
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(8, 488)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(176, 24)
        Me.lblID.TabIndex = 268
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-32, 480)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(840, 48)
        Me.PictureBox22.TabIndex = 264
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(-8, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(808, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 262
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(664, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(128, 24)
        Me.lblTitre.TabIndex = 261
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(650, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 260
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(384, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 259
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-136, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(928, 40)
        Me.PictureBox2.TabIndex = 263
        Me.PictureBox2.TabStop = False
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.cmdClient)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.cldREGL_Date)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbREGL_Banque_ID)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Controls.Add(Me.txtCLIENT_Commentaire)
        Me.AllarexGroupBox1.Controls.Add(Me.Label12)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.Label14)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdBanque)
        Me.AllarexGroupBox1.Controls.Add(Me.txtREGL_Libelle)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Informations sur le règlement"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(792, 128)
        Me.AllarexGroupBox1.TabIndex = 0
        '
        'cmdClient
        '
        Me.cmdClient.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdClient.AutoEllipsis = True
        Me.cmdClient.LinkColor = System.Drawing.Color.Navy
        Me.cmdClient.Location = New System.Drawing.Point(77, 100)
        Me.cmdClient.Name = "cmdClient"
        Me.cmdClient.Size = New System.Drawing.Size(703, 20)
        Me.cmdClient.TabIndex = 3
        Me.cmdClient.TabStop = True
        Me.cmdClient.Tag = "-1"
        Me.cmdClient.Text = "De tous les clients"
        Me.cmdClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClient.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 294
        Me.Label1.Text = "Date :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldREGL_Date
        '
        Me.cldREGL_Date.Location = New System.Drawing.Point(80, 24)
        Me.cldREGL_Date.Name = "cldREGL_Date"
        Me.cldREGL_Date.Size = New System.Drawing.Size(200, 20)
        Me.cldREGL_Date.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 20)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "Client :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 20)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Libellé :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtREGL_Libelle
        '
        Me.txtREGL_Libelle.Argument = Nothing
        Me.txtREGL_Libelle.Location = New System.Drawing.Point(80, 50)
        Me.txtREGL_Libelle.MaxLength = 50
        Me.txtREGL_Libelle.Name = "txtREGL_Libelle"
        Me.txtREGL_Libelle.Size = New System.Drawing.Size(200, 20)
        Me.txtREGL_Libelle.TabIndex = 1
        Me.txtREGL_Libelle.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdAjouter_Det
        '
        Me.cmdAjouter_Det.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdAjouter_Det.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdAjouter_Det.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdAjouter_Det.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdAjouter_Det.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter_Det.ImageBouton = CType(resources.GetObject("cmdAjouter_Det.ImageBouton"), System.Drawing.Image)
        Me.cmdAjouter_Det.Location = New System.Drawing.Point(8, 400)
        Me.cmdAjouter_Det.Name = "cmdAjouter_Det"
        Me.cmdAjouter_Det.Size = New System.Drawing.Size(22, 22)
        Me.cmdAjouter_Det.TabIndex = 309
        Me.C1SuperTooltip1.SetToolTip(Me.cmdAjouter_Det, "Ajouter un règlement divers")
        Me.cmdAjouter_Det.ToolTipText = ""
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(112, 400)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 312
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = ""
        '
        'cmdPdf
        '
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(136, 400)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 311
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdImprimer
        '
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(88, 400)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 310
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = "Imprimer le tableau"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Brown
        Me.Label4.Location = New System.Drawing.Point(8, 432)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(776, 40)
        Me.Label4.TabIndex = 313
        Me.Label4.Text = "Remarque : Si vous modifiez un montant veillez bien à répercuter la différence pour ne pas perdre le solde final. Vous pouvez modifier un montant même si celui-ci n'est pas coché pour ce règlement."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 3
        Me.AllarexLoupe1.a_Tab = Me.TabRegl
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(580, 195)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 315
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 4
        Me.AllarexLoupe2.a_Tab = Me.TabRegl
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(750, 195)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 316
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 5
        Me.AllarexLoupe3.a_Tab = Me.TabRegl
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(835, 171)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 317
        '
        'AllarexLoupe5
        '
        Me.AllarexLoupe5.a_Col = 2
        Me.AllarexLoupe5.a_Tab = Me.TabRegl
        Me.AllarexLoupe5.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe5.Location = New System.Drawing.Point(399, 195)
        Me.AllarexLoupe5.Name = "AllarexLoupe5"
        Me.AllarexLoupe5.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe5.TabIndex = 319
        '
        'cmdSelectionner_Aucun
        '
        Me.cmdSelectionner_Aucun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdSelectionner_Aucun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner_Aucun.ImageBouton = CType(resources.GetObject("cmdSelectionner_Aucun.ImageBouton"), System.Drawing.Image)
        Me.cmdSelectionner_Aucun.Location = New System.Drawing.Point(32, 400)
        Me.cmdSelectionner_Aucun.Name = "cmdSelectionner_Aucun"
        Me.cmdSelectionner_Aucun.Size = New System.Drawing.Size(18, 18)
        Me.cmdSelectionner_Aucun.TabIndex = 321
        Me.C1SuperTooltip1.SetToolTip(Me.cmdSelectionner_Aucun, "Tout déselectionner")
        Me.cmdSelectionner_Aucun.ToolTipText = ""
        '
        'cmdSelectionner_Tous
        '
        Me.cmdSelectionner_Tous.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdSelectionner_Tous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner_Tous.ImageBouton = CType(resources.GetObject("cmdSelectionner_Tous.ImageBouton"), System.Drawing.Image)
        Me.cmdSelectionner_Tous.Location = New System.Drawing.Point(56, 400)
        Me.cmdSelectionner_Tous.Name = "cmdSelectionner_Tous"
        Me.cmdSelectionner_Tous.Size = New System.Drawing.Size(18, 18)
        Me.cmdSelectionner_Tous.TabIndex = 320
        Me.C1SuperTooltip1.SetToolTip(Me.cmdSelectionner_Tous, "Tout sélectionner")
        Me.cmdSelectionner_Tous.ToolTipText = ""
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmREGL_Clt_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(792, 527)
        Me.Controls.Add(Me.AllarexLoupe5)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.cmdSelectionner_Aucun)
        Me.Controls.Add(Me.cmdSelectionner_Tous)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.cmdAjouter_Det)
        Me.Controls.Add(Me.TabRegl)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.AllarexGroupBox3)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmREGL_Clt_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.TabRegl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmbREGL_Banque_ID As System.Windows.Forms.ComboBox
    Friend WithEvents cmdBanque As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCLIENT_Commentaire As PrileTor.AllarexTexteBox
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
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
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cldREGL_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtREGL_Libelle As PrileTor.AllarexTexteBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabRegl As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdAjouter_Det As PrileTor.AllarexBoutonPopup
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe5 As PrileTor.AllarexLoupe
    Friend WithEvents cmdSelectionner_Aucun As AllarexBoutonPopup
    Friend WithEvents cmdSelectionner_Tous As AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdClient As LinkLabel
    Friend WithEvents Label2 As Label
End Class
