<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFRS_Modifier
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFRS_Modifier))
        Me.cmdCaract_Modifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdCaract_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdCaract_Supprimer = New PrileTor.AllarexBoutonPopup()
        Me.txtFRS_Commentaire = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.TabFRS_Contact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe()
        Me.txtFRS_Adresse = New PrileTor.AllarexTexteBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFRS_Nom = New PrileTor.AllarexTexteBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFRS_Num = New PrileTor.AllarexTexteBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.txtFRS_CP = New PrileTor.AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFRS_Ville = New PrileTor.AllarexTexteBox()
        Me.txtFRS_Mail = New PrileTor.AllarexTexteBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFRS_Web = New PrileTor.AllarexTexteBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFRS_Fax = New PrileTor.AllarexTexteBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFRS_Tel = New PrileTor.AllarexTexteBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFRS_Remise = New PrileTor.AllarexTexteBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbmReglement = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdFRS_Mail = New PrileTor.AllarexBoutonPopup()
        Me.cmdFRS_Web = New PrileTor.AllarexBoutonPopup()
        Me.cmdmReglement = New PrileTor.AllarexBoutonPopup()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AllarexGroupBox3.SuspendLayout()
        CType(Me.TabFRS_Contact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCaract_Modifier
        '
        Me.cmdCaract_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCaract_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Modifier.ImageBouton = CType(resources.GetObject("cmdCaract_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Modifier.Location = New System.Drawing.Point(46, 103)
        Me.cmdCaract_Modifier.Name = "cmdCaract_Modifier"
        Me.cmdCaract_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Modifier.TabIndex = 183
        Me.ToolTip1.SetToolTip(Me.cmdCaract_Modifier, "Modifier un contact")
        Me.cmdCaract_Modifier.ToolTipText = "Modifier un contact"
        '
        'cmdCaract_Ajouter
        '
        Me.cmdCaract_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCaract_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Ajouter.ImageBouton = CType(resources.GetObject("cmdCaract_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Ajouter.Location = New System.Drawing.Point(14, 103)
        Me.cmdCaract_Ajouter.Name = "cmdCaract_Ajouter"
        Me.cmdCaract_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Ajouter.TabIndex = 182
        Me.ToolTip1.SetToolTip(Me.cmdCaract_Ajouter, "Ajouter un contact")
        Me.cmdCaract_Ajouter.ToolTipText = ""
        '
        'cmdCaract_Supprimer
        '
        Me.cmdCaract_Supprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCaract_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdCaract_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdCaract_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Supprimer.ImageBouton = CType(resources.GetObject("cmdCaract_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdCaract_Supprimer.Location = New System.Drawing.Point(78, 103)
        Me.cmdCaract_Supprimer.Name = "cmdCaract_Supprimer"
        Me.cmdCaract_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Supprimer.TabIndex = 184
        Me.ToolTip1.SetToolTip(Me.cmdCaract_Supprimer, "Supprimer un contact")
        Me.cmdCaract_Supprimer.ToolTipText = "Supprimer un contact"
        '
        'txtFRS_Commentaire
        '
        Me.txtFRS_Commentaire.Argument = Nothing
        Me.txtFRS_Commentaire.Location = New System.Drawing.Point(331, 102)
        Me.txtFRS_Commentaire.MaxLength = 0
        Me.txtFRS_Commentaire.Multiline = True
        Me.txtFRS_Commentaire.Name = "txtFRS_Commentaire"
        Me.txtFRS_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFRS_Commentaire.Size = New System.Drawing.Size(339, 162)
        Me.txtFRS_Commentaire.TabIndex = 14
        Me.txtFRS_Commentaire.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.AllarexLoupe2)
        Me.AllarexGroupBox3.Controls.Add(Me.AllarexLoupe3)
        Me.AllarexGroupBox3.Controls.Add(Me.AllarexLoupe4)
        Me.AllarexGroupBox3.Controls.Add(Me.AllarexLoupe1)
        Me.AllarexGroupBox3.Controls.Add(Me.TabFRS_Contact)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdCaract_Supprimer)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdCaract_Ajouter)
        Me.AllarexGroupBox3.Controls.Add(Me.cmdCaract_Modifier)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(8, 333)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Contacts chez le fournisseur"
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(680, 137)
        Me.AllarexGroupBox3.TabIndex = 207
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabFRS_Contact
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(155, 21)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe1.TabIndex = 232
        '
        'TabFRS_Contact
        '
        Me.TabFRS_Contact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFRS_Contact.AutoClipboard = True
        Me.TabFRS_Contact.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.TabFRS_Contact.BackColor = System.Drawing.Color.White
        Me.TabFRS_Contact.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabFRS_Contact.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabFRS_Contact.BackColorFixed = System.Drawing.Color.Silver
        Me.TabFRS_Contact.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabFRS_Contact.Cols = 5
        Me.TabFRS_Contact.ColumnInfo = resources.GetString("TabFRS_Contact.ColumnInfo")
        Me.TabFRS_Contact.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabFRS_Contact.ExtendLastCol = True
        Me.TabFRS_Contact.FixedCols = 0
        Me.TabFRS_Contact.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabFRS_Contact.ForeColor = System.Drawing.Color.Black
        Me.TabFRS_Contact.ForeColorFixed = System.Drawing.Color.Black
        Me.TabFRS_Contact.ForeColorSel = System.Drawing.Color.White
        Me.TabFRS_Contact.GridColor = System.Drawing.Color.Silver
        Me.TabFRS_Contact.GridColorFixed = System.Drawing.Color.Black
        Me.TabFRS_Contact.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabFRS_Contact.Location = New System.Drawing.Point(14, 18)
        Me.TabFRS_Contact.Name = "TabFRS_Contact"
        Me.TabFRS_Contact.NodeClosedPicture = Nothing
        Me.TabFRS_Contact.NodeOpenPicture = Nothing
        Me.TabFRS_Contact.OutlineCol = -1
        Me.TabFRS_Contact.Rows = 1
        Me.TabFRS_Contact.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFRS_Contact.ShowErrors = True
        Me.TabFRS_Contact.Size = New System.Drawing.Size(656, 79)
        Me.TabFRS_Contact.StyleInfo = resources.GetString("TabFRS_Contact.StyleInfo")
        Me.TabFRS_Contact.TabIndex = 231
        Me.TabFRS_Contact.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabFRS_Contact
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(303, 21)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 233
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabFRS_Contact
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(447, 21)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe3.TabIndex = 234
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 4
        Me.AllarexLoupe4.a_Tab = Me.TabFRS_Contact
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(636, 21)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(19, 13)
        Me.AllarexLoupe4.TabIndex = 235
        '
        'txtFRS_Adresse
        '
        Me.txtFRS_Adresse.Argument = Nothing
        Me.txtFRS_Adresse.Location = New System.Drawing.Point(104, 76)
        Me.txtFRS_Adresse.MaxLength = 255
        Me.txtFRS_Adresse.Multiline = True
        Me.txtFRS_Adresse.Name = "txtFRS_Adresse"
        Me.txtFRS_Adresse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFRS_Adresse.Size = New System.Drawing.Size(221, 56)
        Me.txtFRS_Adresse.TabIndex = 2
        Me.txtFRS_Adresse.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(13, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 20)
        Me.Label3.TabIndex = 199
        Me.Label3.Text = "Adresse :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Nom
        '
        Me.txtFRS_Nom.Argument = Nothing
        Me.txtFRS_Nom.Location = New System.Drawing.Point(104, 50)
        Me.txtFRS_Nom.MaxLength = 50
        Me.txtFRS_Nom.Name = "txtFRS_Nom"
        Me.txtFRS_Nom.Size = New System.Drawing.Size(221, 20)
        Me.txtFRS_Nom.TabIndex = 1
        Me.txtFRS_Nom.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 20)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Nom (prénom) :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Num
        '
        Me.txtFRS_Num.Argument = Nothing
        Me.txtFRS_Num.Location = New System.Drawing.Point(102, 24)
        Me.txtFRS_Num.MaxLength = 50
        Me.txtFRS_Num.Name = "txtFRS_Num"
        Me.txtFRS_Num.Size = New System.Drawing.Size(221, 20)
        Me.txtFRS_Num.TabIndex = 0
        Me.txtFRS_Num.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "Numéro :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(514, 486)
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
        Me.CmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAjouter.Location = New System.Drawing.Point(514, 486)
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
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(600, 486)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 192
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.White
        Me.lblID.Location = New System.Drawing.Point(-3, 494)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(176, 24)
        Me.lblID.TabIndex = 195
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-56, 478)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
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
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(568, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(128, 24)
        Me.lblTitre.TabIndex = 188
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(554, 16)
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
        'txtFRS_CP
        '
        Me.txtFRS_CP.Argument = Nothing
        Me.txtFRS_CP.Location = New System.Drawing.Point(104, 138)
        Me.txtFRS_CP.MaxLength = 50
        Me.txtFRS_CP.Name = "txtFRS_CP"
        Me.txtFRS_CP.Size = New System.Drawing.Size(54, 20)
        Me.txtFRS_CP.TabIndex = 3
        Me.txtFRS_CP.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 20)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "Code postal :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(164, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 20)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "Ville :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Ville
        '
        Me.txtFRS_Ville.Argument = Nothing
        Me.txtFRS_Ville.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFRS_Ville.Location = New System.Drawing.Point(202, 138)
        Me.txtFRS_Ville.MaxLength = 50
        Me.txtFRS_Ville.Name = "txtFRS_Ville"
        Me.txtFRS_Ville.Size = New System.Drawing.Size(123, 20)
        Me.txtFRS_Ville.TabIndex = 4
        Me.txtFRS_Ville.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtFRS_Mail
        '
        Me.txtFRS_Mail.Argument = Nothing
        Me.txtFRS_Mail.Location = New System.Drawing.Point(104, 216)
        Me.txtFRS_Mail.MaxLength = 50
        Me.txtFRS_Mail.Name = "txtFRS_Mail"
        Me.txtFRS_Mail.Size = New System.Drawing.Size(197, 20)
        Me.txtFRS_Mail.TabIndex = 7
        Me.txtFRS_Mail.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(13, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 20)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "E-Mail :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Web
        '
        Me.txtFRS_Web.Argument = Nothing
        Me.txtFRS_Web.Location = New System.Drawing.Point(104, 242)
        Me.txtFRS_Web.MaxLength = 50
        Me.txtFRS_Web.Name = "txtFRS_Web"
        Me.txtFRS_Web.Size = New System.Drawing.Size(197, 20)
        Me.txtFRS_Web.TabIndex = 8
        Me.txtFRS_Web.Text = "http://"
        Me.txtFRS_Web.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 241)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 20)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "Site internet :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Fax
        '
        Me.txtFRS_Fax.Argument = Nothing
        Me.txtFRS_Fax.Location = New System.Drawing.Point(104, 190)
        Me.txtFRS_Fax.MaxLength = 50
        Me.txtFRS_Fax.Name = "txtFRS_Fax"
        Me.txtFRS_Fax.Size = New System.Drawing.Size(221, 20)
        Me.txtFRS_Fax.TabIndex = 6
        Me.txtFRS_Fax.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 190)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 20)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "Fax :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Tel
        '
        Me.txtFRS_Tel.Argument = Nothing
        Me.txtFRS_Tel.Location = New System.Drawing.Point(104, 164)
        Me.txtFRS_Tel.MaxLength = 50
        Me.txtFRS_Tel.Name = "txtFRS_Tel"
        Me.txtFRS_Tel.Size = New System.Drawing.Size(221, 20)
        Me.txtFRS_Tel.TabIndex = 5
        Me.txtFRS_Tel.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 20)
        Me.Label9.TabIndex = 218
        Me.Label9.Text = "Téléphone :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_Remise
        '
        Me.txtFRS_Remise.Argument = Nothing
        Me.txtFRS_Remise.Location = New System.Drawing.Point(452, 24)
        Me.txtFRS_Remise.MaxLength = 50
        Me.txtFRS_Remise.Name = "txtFRS_Remise"
        Me.txtFRS_Remise.Size = New System.Drawing.Size(218, 20)
        Me.txtFRS_Remise.TabIndex = 11
        Me.txtFRS_Remise.Text = "0,00"
        Me.txtFRS_Remise.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFRS_Remise.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Nombre
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(331, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 20)
        Me.Label11.TabIndex = 225
        Me.Label11.Text = "Remise glogale (%) : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(331, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(174, 20)
        Me.Label12.TabIndex = 226
        Me.Label12.Text = "Mode de règlement par défaut : "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbmReglement
        '
        Me.CmbmReglement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbmReglement.Location = New System.Drawing.Point(511, 50)
        Me.CmbmReglement.Name = "CmbmReglement"
        Me.CmbmReglement.Size = New System.Drawing.Size(132, 21)
        Me.CmbmReglement.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(331, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(339, 20)
        Me.Label14.TabIndex = 230
        Me.Label14.Text = "Commentaires : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFRS_Mail
        '
        Me.cmdFRS_Mail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFRS_Mail.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFRS_Mail.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFRS_Mail.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFRS_Mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFRS_Mail.ImageBouton = CType(resources.GetObject("cmdFRS_Mail.ImageBouton"), System.Drawing.Image)
        Me.cmdFRS_Mail.Location = New System.Drawing.Point(303, 216)
        Me.cmdFRS_Mail.Name = "cmdFRS_Mail"
        Me.cmdFRS_Mail.Size = New System.Drawing.Size(22, 22)
        Me.cmdFRS_Mail.TabIndex = 236
        Me.cmdFRS_Mail.ToolTipText = "Modifier un contact"
        '
        'cmdFRS_Web
        '
        Me.cmdFRS_Web.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFRS_Web.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFRS_Web.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFRS_Web.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFRS_Web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFRS_Web.ImageBouton = CType(resources.GetObject("cmdFRS_Web.ImageBouton"), System.Drawing.Image)
        Me.cmdFRS_Web.Location = New System.Drawing.Point(303, 242)
        Me.cmdFRS_Web.Name = "cmdFRS_Web"
        Me.cmdFRS_Web.Size = New System.Drawing.Size(22, 22)
        Me.cmdFRS_Web.TabIndex = 237
        Me.cmdFRS_Web.ToolTipText = "Modifier un contact"
        '
        'cmdmReglement
        '
        Me.cmdmReglement.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdmReglement.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdmReglement.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdmReglement.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdmReglement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdmReglement.ImageBouton = CType(resources.GetObject("cmdmReglement.ImageBouton"), System.Drawing.Image)
        Me.cmdmReglement.Location = New System.Drawing.Point(649, 50)
        Me.cmdmReglement.Name = "cmdmReglement"
        Me.cmdmReglement.Size = New System.Drawing.Size(22, 22)
        Me.cmdmReglement.TabIndex = 238
        Me.ToolTip1.SetToolTip(Me.cmdmReglement, "Ajouter un mode de règlement")
        Me.cmdmReglement.ToolTipText = ""
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Commentaire)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Num)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Nom)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbmReglement)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdmReglement)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Adresse)
        Me.AllarexGroupBox1.Controls.Add(Me.Label14)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdFRS_Web)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdFRS_Mail)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Remise)
        Me.AllarexGroupBox1.Controls.Add(Me.Label12)
        Me.AllarexGroupBox1.Controls.Add(Me.Label11)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_CP)
        Me.AllarexGroupBox1.Controls.Add(Me.Label9)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Ville)
        Me.AllarexGroupBox1.Controls.Add(Me.Label5)
        Me.AllarexGroupBox1.Controls.Add(Me.Label6)
        Me.AllarexGroupBox1.Controls.Add(Me.Label8)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Fax)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Mail)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Tel)
        Me.AllarexGroupBox1.Controls.Add(Me.Label7)
        Me.AllarexGroupBox1.Controls.Add(Me.txtFRS_Web)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Informations générales"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(680, 279)
        Me.AllarexGroupBox1.TabIndex = 240
        '
        'frmFRS_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(696, 523)
        Me.Controls.Add(Me.AllarexGroupBox3)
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
        Me.Name = "frmFRS_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        CType(Me.TabFRS_Contact, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents cmdCaract_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabFRS_Contact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents txtFRS_Mail As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Web As PrileTor.AllarexTexteBox
    Friend WithEvents cmdFRS_Mail As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdFRS_Web As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtFRS_CP As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Ville As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Num As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Remise As PrileTor.AllarexTexteBox
    Friend WithEvents CmbmReglement As System.Windows.Forms.ComboBox
    Friend WithEvents cmdmReglement As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtFRS_Commentaire As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Adresse As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Nom As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Fax As PrileTor.AllarexTexteBox
    Friend WithEvents txtFRS_Tel As PrileTor.AllarexTexteBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
End Class
