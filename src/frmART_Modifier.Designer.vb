<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Modifier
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

    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents grpArticle As PrileTor.AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtART_Reference As PrileTor.AllarexTexteBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtART_ReferenceFRS As PrileTor.AllarexTexteBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtART_Libelle As PrileTor.AllarexTexteBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdART_FAM_Libelle As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUnite_Libelle As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdART_TVA_ID As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtART_Commentaire As PrileTor.AllarexTexteBox
    Friend WithEvents grpPrix As PrileTor.AllarexGroupBox
    Friend WithEvents OptPrixUnique As System.Windows.Forms.RadioButton
    Friend WithEvents txtART_Prix As PrileTor.AllarexTexteBox
    Friend WithEvents cmdMarge As PrileTor.AllarexBoutonXP
    Friend WithEvents OptPrixVariable As System.Windows.Forms.RadioButton
    Friend WithEvents TabPrix As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdPrix_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdPrix_Modifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdPrix_Supprimer As PrileTor.AllarexBoutonXP
    Friend WithEvents grpCaract As PrileTor.AllarexGroupBox
    Friend WithEvents TabCaract As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdCaract_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdCaract_Modifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdCaract_Supprimer As PrileTor.AllarexBoutonXP
    Friend WithEvents grpStock As PrileTor.AllarexGroupBox
    Friend WithEvents chkART_IsStock As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtART_Stock As PrileTor.AllarexTexteBox
    Friend WithEvents cmdStock_Entree_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents chkART_IsStock_Alerte As System.Windows.Forms.CheckBox
    Friend WithEvents txtART_Stock_alerte As PrileTor.AllarexTexteBox
    Friend WithEvents CmdAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.grpArticle = New PrileTor.AllarexGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtART_Reference = New PrileTor.AllarexTexteBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtART_ReferenceFRS = New PrileTor.AllarexTexteBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtART_Libelle = New PrileTor.AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdART_FAM_Libelle = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUnite_Libelle = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdART_TVA_ID = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtART_Commentaire = New PrileTor.AllarexTexteBox()
        Me.grpPrix = New PrileTor.AllarexGroupBox()
        Me.OptPrixUnique = New System.Windows.Forms.RadioButton()
        Me.txtART_Prix = New PrileTor.AllarexTexteBox()
        Me.cmdMarge = New PrileTor.AllarexBoutonXP()
        Me.OptPrixVariable = New System.Windows.Forms.RadioButton()
        Me.TabPrix = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdPrix_Ajouter = New PrileTor.AllarexBoutonXP()
        Me.cmdPrix_Modifier = New PrileTor.AllarexBoutonXP()
        Me.cmdPrix_Supprimer = New PrileTor.AllarexBoutonXP()
        Me.grpCaract = New PrileTor.AllarexGroupBox()
        Me.TabCaract = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdCaract_Ajouter = New PrileTor.AllarexBoutonXP()
        Me.cmdCaract_Modifier = New PrileTor.AllarexBoutonXP()
        Me.cmdCaract_Supprimer = New PrileTor.AllarexBoutonXP()
        Me.grpStock = New PrileTor.AllarexGroupBox()
        Me.chkART_IsStock = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtART_Stock = New PrileTor.AllarexTexteBox()
        Me.cmdStock_Entree_Ajouter = New PrileTor.AllarexBoutonXP()
        Me.chkART_IsStock_Alerte = New System.Windows.Forms.CheckBox()
        Me.txtART_Stock_alerte = New PrileTor.AllarexTexteBox()
        Me.CmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.cmdModifier = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        CType(Me.TabPrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabCaract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArticle.SuspendLayout()
        Me.grpPrix.SuspendLayout()
        Me.grpCaract.SuspendLayout()
        Me.grpStock.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTitre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre.ForeColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(8, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(584, 24)
        Me.lblTitre.TabIndex = 1
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpArticle
        '
        Me.grpArticle.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpArticle.BackColor = System.Drawing.Color.White
        Me.grpArticle.Controls.Add(Me.Label1)
        Me.grpArticle.Controls.Add(Me.txtART_Reference)
        Me.grpArticle.Controls.Add(Me.Label2)
        Me.grpArticle.Controls.Add(Me.txtART_ReferenceFRS)
        Me.grpArticle.Controls.Add(Me.Label3)
        Me.grpArticle.Controls.Add(Me.txtART_Libelle)
        Me.grpArticle.Controls.Add(Me.Label4)
        Me.grpArticle.Controls.Add(Me.cmdART_FAM_Libelle)
        Me.grpArticle.Controls.Add(Me.Label5)
        Me.grpArticle.Controls.Add(Me.cmbUnite_Libelle)
        Me.grpArticle.Controls.Add(Me.Label6)
        Me.grpArticle.Controls.Add(Me.cmdART_TVA_ID)
        Me.grpArticle.Controls.Add(Me.Label7)
        Me.grpArticle.Controls.Add(Me.txtART_Commentaire)
        Me.grpArticle.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpArticle.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpArticle.Location = New System.Drawing.Point(8, 48)
        Me.grpArticle.Name = "grpArticle"
        Me.grpArticle.Nom = "Article"
        Me.grpArticle.Size = New System.Drawing.Size(584, 186)
        Me.grpArticle.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Référence :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtART_Reference
        '
        Me.txtART_Reference.Argument = Nothing
        Me.txtART_Reference.Location = New System.Drawing.Point(110, 22)
        Me.txtART_Reference.MaxLength = 50
        Me.txtART_Reference.Name = "txtART_Reference"
        Me.txtART_Reference.Size = New System.Drawing.Size(170, 20)
        Me.txtART_Reference.TabIndex = 0
        Me.txtART_Reference.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(296, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Réf. fournisseur :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtART_ReferenceFRS
        '
        Me.txtART_ReferenceFRS.Argument = Nothing
        Me.txtART_ReferenceFRS.Location = New System.Drawing.Point(400, 22)
        Me.txtART_ReferenceFRS.MaxLength = 50
        Me.txtART_ReferenceFRS.Name = "txtART_ReferenceFRS"
        Me.txtART_ReferenceFRS.Size = New System.Drawing.Size(176, 20)
        Me.txtART_ReferenceFRS.TabIndex = 1
        Me.txtART_ReferenceFRS.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Libellé :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtART_Libelle
        '
        Me.txtART_Libelle.Argument = Nothing
        Me.txtART_Libelle.Location = New System.Drawing.Point(110, 48)
        Me.txtART_Libelle.MaxLength = 255
        Me.txtART_Libelle.Name = "txtART_Libelle"
        Me.txtART_Libelle.Size = New System.Drawing.Size(466, 20)
        Me.txtART_Libelle.TabIndex = 2
        Me.txtART_Libelle.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Famille :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdART_FAM_Libelle
        '
        Me.cmdART_FAM_Libelle.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdART_FAM_Libelle.AutoEllipsis = True
        Me.cmdART_FAM_Libelle.LinkColor = System.Drawing.Color.Navy
        Me.cmdART_FAM_Libelle.Location = New System.Drawing.Point(110, 74)
        Me.cmdART_FAM_Libelle.Name = "cmdART_FAM_Libelle"
        Me.cmdART_FAM_Libelle.Size = New System.Drawing.Size(466, 20)
        Me.cmdART_FAM_Libelle.TabIndex = 3
        Me.cmdART_FAM_Libelle.TabStop = True
        Me.cmdART_FAM_Libelle.Tag = "0"
        Me.cmdART_FAM_Libelle.Text = "<Racine>"
        Me.cmdART_FAM_Libelle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdART_FAM_Libelle.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Unité :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnite_Libelle
        '
        Me.cmbUnite_Libelle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnite_Libelle.Location = New System.Drawing.Point(110, 100)
        Me.cmbUnite_Libelle.Name = "cmbUnite_Libelle"
        Me.cmbUnite_Libelle.Size = New System.Drawing.Size(170, 21)
        Me.cmbUnite_Libelle.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(296, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "TVA :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdART_TVA_ID
        '
        Me.cmdART_TVA_ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdART_TVA_ID.Location = New System.Drawing.Point(400, 100)
        Me.cmdART_TVA_ID.Name = "cmdART_TVA_ID"
        Me.cmdART_TVA_ID.Size = New System.Drawing.Size(176, 21)
        Me.cmdART_TVA_ID.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Commentaire :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtART_Commentaire
        '
        Me.txtART_Commentaire.AcceptsReturn = True
        Me.txtART_Commentaire.Argument = Nothing
        Me.txtART_Commentaire.Location = New System.Drawing.Point(110, 126)
        Me.txtART_Commentaire.MaxLength = 0
        Me.txtART_Commentaire.Multiline = True
        Me.txtART_Commentaire.Name = "txtART_Commentaire"
        Me.txtART_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtART_Commentaire.Size = New System.Drawing.Size(466, 52)
        Me.txtART_Commentaire.TabIndex = 6
        Me.txtART_Commentaire.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'grpPrix
        '
        Me.grpPrix.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpPrix.BackColor = System.Drawing.Color.White
        Me.grpPrix.Controls.Add(Me.OptPrixUnique)
        Me.grpPrix.Controls.Add(Me.txtART_Prix)
        Me.grpPrix.Controls.Add(Me.cmdMarge)
        Me.grpPrix.Controls.Add(Me.OptPrixVariable)
        Me.grpPrix.Controls.Add(Me.TabPrix)
        Me.grpPrix.Controls.Add(Me.cmdPrix_Ajouter)
        Me.grpPrix.Controls.Add(Me.cmdPrix_Modifier)
        Me.grpPrix.Controls.Add(Me.cmdPrix_Supprimer)
        Me.grpPrix.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpPrix.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpPrix.Location = New System.Drawing.Point(8, 240)
        Me.grpPrix.Name = "grpPrix"
        Me.grpPrix.Nom = "Prix de vente HT"
        Me.grpPrix.Size = New System.Drawing.Size(288, 228)
        Me.grpPrix.TabIndex = 1
        '
        'OptPrixUnique
        '
        Me.OptPrixUnique.Checked = True
        Me.OptPrixUnique.ForeColor = System.Drawing.Color.Navy
        Me.OptPrixUnique.Location = New System.Drawing.Point(8, 22)
        Me.OptPrixUnique.Name = "OptPrixUnique"
        Me.OptPrixUnique.Size = New System.Drawing.Size(110, 20)
        Me.OptPrixUnique.TabIndex = 0
        Me.OptPrixUnique.TabStop = True
        Me.OptPrixUnique.Text = "Prix unique :"
        '
        'txtART_Prix
        '
        Me.txtART_Prix.Argument = Nothing
        Me.txtART_Prix.Location = New System.Drawing.Point(120, 22)
        Me.txtART_Prix.MaxLength = 0
        Me.txtART_Prix.Name = "txtART_Prix"
        Me.txtART_Prix.Size = New System.Drawing.Size(100, 20)
        Me.txtART_Prix.TabIndex = 1
        Me.txtART_Prix.Text = "0,00"
        Me.txtART_Prix.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'cmdMarge
        '
        Me.cmdMarge.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdMarge.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdMarge.CommandArgument = Nothing
        Me.cmdMarge.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMarge.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdMarge.Location = New System.Drawing.Point(224, 18)
        Me.cmdMarge.Name = "cmdMarge"
        Me.cmdMarge.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdMarge.Size = New System.Drawing.Size(56, 28)
        Me.cmdMarge.TabIndex = 7
        Me.cmdMarge.Texte = "Marge"
        Me.cmdMarge.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdMarge.ToolTipText = Nothing
        '
        'OptPrixVariable
        '
        Me.OptPrixVariable.ForeColor = System.Drawing.Color.Navy
        Me.OptPrixVariable.Location = New System.Drawing.Point(8, 48)
        Me.OptPrixVariable.Name = "OptPrixVariable"
        Me.OptPrixVariable.Size = New System.Drawing.Size(272, 20)
        Me.OptPrixVariable.TabIndex = 2
        Me.OptPrixVariable.Text = "Prix selon la quantité :"
        '
        'TabPrix
        '
        Me.TabPrix.BackColor = System.Drawing.Color.White
        Me.TabPrix.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabPrix.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabPrix.BackColorFixed = System.Drawing.Color.Silver
        Me.TabPrix.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabPrix.Cols = 3
        Me.TabPrix.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabPrix.ExtendLastCol = True
        Me.TabPrix.FixedCols = 0
        Me.TabPrix.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabPrix.ForeColor = System.Drawing.Color.Black
        Me.TabPrix.ForeColorFixed = System.Drawing.Color.Black
        Me.TabPrix.ForeColorSel = System.Drawing.Color.White
        Me.TabPrix.GridColor = System.Drawing.Color.Silver
        Me.TabPrix.GridColorFixed = System.Drawing.Color.Black
        Me.TabPrix.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabPrix.Location = New System.Drawing.Point(8, 72)
        Me.TabPrix.Name = "TabPrix"
        Me.TabPrix.Rows = 1
        Me.TabPrix.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabPrix.Size = New System.Drawing.Size(272, 116)
        Me.TabPrix.TabIndex = 3
        '
        'cmdPrix_Ajouter
        '
        Me.cmdPrix_Ajouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdPrix_Ajouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdPrix_Ajouter.CommandArgument = Nothing
        Me.cmdPrix_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrix_Ajouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPrix_Ajouter.Location = New System.Drawing.Point(8, 192)
        Me.cmdPrix_Ajouter.Name = "cmdPrix_Ajouter"
        Me.cmdPrix_Ajouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdPrix_Ajouter.Size = New System.Drawing.Size(88, 28)
        Me.cmdPrix_Ajouter.TabIndex = 4
        Me.cmdPrix_Ajouter.Texte = "Ajouter"
        Me.cmdPrix_Ajouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdPrix_Ajouter.ToolTipText = Nothing
        '
        'cmdPrix_Modifier
        '
        Me.cmdPrix_Modifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdPrix_Modifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdPrix_Modifier.CommandArgument = Nothing
        Me.cmdPrix_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrix_Modifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPrix_Modifier.Location = New System.Drawing.Point(100, 192)
        Me.cmdPrix_Modifier.Name = "cmdPrix_Modifier"
        Me.cmdPrix_Modifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdPrix_Modifier.Size = New System.Drawing.Size(88, 28)
        Me.cmdPrix_Modifier.TabIndex = 5
        Me.cmdPrix_Modifier.Texte = "Modifier"
        Me.cmdPrix_Modifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdPrix_Modifier.ToolTipText = Nothing
        '
        'cmdPrix_Supprimer
        '
        Me.cmdPrix_Supprimer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdPrix_Supprimer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdPrix_Supprimer.CommandArgument = Nothing
        Me.cmdPrix_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrix_Supprimer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPrix_Supprimer.Location = New System.Drawing.Point(192, 192)
        Me.cmdPrix_Supprimer.Name = "cmdPrix_Supprimer"
        Me.cmdPrix_Supprimer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdPrix_Supprimer.Size = New System.Drawing.Size(88, 28)
        Me.cmdPrix_Supprimer.TabIndex = 6
        Me.cmdPrix_Supprimer.Texte = "Supprimer"
        Me.cmdPrix_Supprimer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdPrix_Supprimer.ToolTipText = Nothing
        '
        'grpCaract
        '
        Me.grpCaract.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpCaract.BackColor = System.Drawing.Color.White
        Me.grpCaract.Controls.Add(Me.TabCaract)
        Me.grpCaract.Controls.Add(Me.cmdCaract_Ajouter)
        Me.grpCaract.Controls.Add(Me.cmdCaract_Modifier)
        Me.grpCaract.Controls.Add(Me.cmdCaract_Supprimer)
        Me.grpCaract.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpCaract.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpCaract.Location = New System.Drawing.Point(304, 240)
        Me.grpCaract.Name = "grpCaract"
        Me.grpCaract.Nom = "Caractéristiques"
        Me.grpCaract.Size = New System.Drawing.Size(288, 228)
        Me.grpCaract.TabIndex = 2
        '
        'TabCaract
        '
        Me.TabCaract.BackColor = System.Drawing.Color.White
        Me.TabCaract.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabCaract.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabCaract.BackColorFixed = System.Drawing.Color.Silver
        Me.TabCaract.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabCaract.Cols = 2
        Me.TabCaract.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabCaract.ExtendLastCol = True
        Me.TabCaract.FixedCols = 0
        Me.TabCaract.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabCaract.ForeColor = System.Drawing.Color.Black
        Me.TabCaract.ForeColorFixed = System.Drawing.Color.Black
        Me.TabCaract.ForeColorSel = System.Drawing.Color.White
        Me.TabCaract.GridColor = System.Drawing.Color.Silver
        Me.TabCaract.GridColorFixed = System.Drawing.Color.Black
        Me.TabCaract.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabCaract.Location = New System.Drawing.Point(8, 22)
        Me.TabCaract.Name = "TabCaract"
        Me.TabCaract.Rows = 1
        Me.TabCaract.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabCaract.Size = New System.Drawing.Size(272, 166)
        Me.TabCaract.TabIndex = 0
        '
        'cmdCaract_Ajouter
        '
        Me.cmdCaract_Ajouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdCaract_Ajouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdCaract_Ajouter.CommandArgument = Nothing
        Me.cmdCaract_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Ajouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdCaract_Ajouter.Location = New System.Drawing.Point(8, 192)
        Me.cmdCaract_Ajouter.Name = "cmdCaract_Ajouter"
        Me.cmdCaract_Ajouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdCaract_Ajouter.Size = New System.Drawing.Size(88, 28)
        Me.cmdCaract_Ajouter.TabIndex = 1
        Me.cmdCaract_Ajouter.Texte = "Ajouter"
        Me.cmdCaract_Ajouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdCaract_Ajouter.ToolTipText = Nothing
        '
        'cmdCaract_Modifier
        '
        Me.cmdCaract_Modifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdCaract_Modifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdCaract_Modifier.CommandArgument = Nothing
        Me.cmdCaract_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Modifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdCaract_Modifier.Location = New System.Drawing.Point(100, 192)
        Me.cmdCaract_Modifier.Name = "cmdCaract_Modifier"
        Me.cmdCaract_Modifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdCaract_Modifier.Size = New System.Drawing.Size(88, 28)
        Me.cmdCaract_Modifier.TabIndex = 2
        Me.cmdCaract_Modifier.Texte = "Modifier"
        Me.cmdCaract_Modifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdCaract_Modifier.ToolTipText = Nothing
        '
        'cmdCaract_Supprimer
        '
        Me.cmdCaract_Supprimer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdCaract_Supprimer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdCaract_Supprimer.CommandArgument = Nothing
        Me.cmdCaract_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCaract_Supprimer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdCaract_Supprimer.Location = New System.Drawing.Point(192, 192)
        Me.cmdCaract_Supprimer.Name = "cmdCaract_Supprimer"
        Me.cmdCaract_Supprimer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdCaract_Supprimer.Size = New System.Drawing.Size(88, 28)
        Me.cmdCaract_Supprimer.TabIndex = 3
        Me.cmdCaract_Supprimer.Texte = "Supprimer"
        Me.cmdCaract_Supprimer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdCaract_Supprimer.ToolTipText = Nothing
        '
        'grpStock
        '
        Me.grpStock.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpStock.BackColor = System.Drawing.Color.White
        Me.grpStock.Controls.Add(Me.chkART_IsStock)
        Me.grpStock.Controls.Add(Me.Label8)
        Me.grpStock.Controls.Add(Me.txtART_Stock)
        Me.grpStock.Controls.Add(Me.cmdStock_Entree_Ajouter)
        Me.grpStock.Controls.Add(Me.chkART_IsStock_Alerte)
        Me.grpStock.Controls.Add(Me.txtART_Stock_alerte)
        Me.grpStock.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpStock.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpStock.Location = New System.Drawing.Point(8, 474)
        Me.grpStock.Name = "grpStock"
        Me.grpStock.Nom = "Stock"
        Me.grpStock.Size = New System.Drawing.Size(584, 56)
        Me.grpStock.TabIndex = 3
        '
        'chkART_IsStock
        '
        Me.chkART_IsStock.ForeColor = System.Drawing.Color.Navy
        Me.chkART_IsStock.Location = New System.Drawing.Point(8, 24)
        Me.chkART_IsStock.Name = "chkART_IsStock"
        Me.chkART_IsStock.Size = New System.Drawing.Size(112, 20)
        Me.chkART_IsStock.TabIndex = 0
        Me.chkART_IsStock.Text = "Gérer le stock"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(122, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Stock :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtART_Stock
        '
        Me.txtART_Stock.Argument = Nothing
        Me.txtART_Stock.Location = New System.Drawing.Point(174, 24)
        Me.txtART_Stock.MaxLength = 0
        Me.txtART_Stock.Name = "txtART_Stock"
        Me.txtART_Stock.Size = New System.Drawing.Size(80, 20)
        Me.txtART_Stock.TabIndex = 1
        Me.txtART_Stock.Text = "0,00"
        Me.txtART_Stock.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Nombre
        '
        'cmdStock_Entree_Ajouter
        '
        Me.cmdStock_Entree_Ajouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdStock_Entree_Ajouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdStock_Entree_Ajouter.CommandArgument = Nothing
        Me.cmdStock_Entree_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStock_Entree_Ajouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdStock_Entree_Ajouter.Location = New System.Drawing.Point(260, 20)
        Me.cmdStock_Entree_Ajouter.Name = "cmdStock_Entree_Ajouter"
        Me.cmdStock_Entree_Ajouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdStock_Entree_Ajouter.Size = New System.Drawing.Size(108, 28)
        Me.cmdStock_Entree_Ajouter.TabIndex = 2
        Me.cmdStock_Entree_Ajouter.Texte = "Entrée de stock"
        Me.cmdStock_Entree_Ajouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdStock_Entree_Ajouter.ToolTipText = Nothing
        '
        'chkART_IsStock_Alerte
        '
        Me.chkART_IsStock_Alerte.ForeColor = System.Drawing.Color.Navy
        Me.chkART_IsStock_Alerte.Location = New System.Drawing.Point(378, 24)
        Me.chkART_IsStock_Alerte.Name = "chkART_IsStock_Alerte"
        Me.chkART_IsStock_Alerte.Size = New System.Drawing.Size(104, 20)
        Me.chkART_IsStock_Alerte.TabIndex = 3
        Me.chkART_IsStock_Alerte.Text = "Alerte sous :"
        '
        'txtART_Stock_alerte
        '
        Me.txtART_Stock_alerte.Argument = Nothing
        Me.txtART_Stock_alerte.Location = New System.Drawing.Point(486, 24)
        Me.txtART_Stock_alerte.MaxLength = 0
        Me.txtART_Stock_alerte.Name = "txtART_Stock_alerte"
        Me.txtART_Stock_alerte.Size = New System.Drawing.Size(90, 20)
        Me.txtART_Stock_alerte.TabIndex = 4
        Me.txtART_Stock_alerte.Text = "0,00"
        Me.txtART_Stock_alerte.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Nombre
        '
        'CmdAjouter
        '
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdAjouter.Location = New System.Drawing.Point(428, 544)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Size = New System.Drawing.Size(80, 32)
        Me.CmdAjouter.TabIndex = 4
        Me.CmdAjouter.Texte = "Ajouter"
        Me.CmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.CmdAjouter.ToolTipText = Nothing
        '
        'cmdModifier
        '
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(428, 544)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Size = New System.Drawing.Size(80, 32)
        Me.cmdModifier.TabIndex = 5
        Me.cmdModifier.Texte = "Modifier"
        Me.cmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(512, 544)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 6
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(600, 40)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 536)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(600, 48)
        Me.PictureBox22.TabIndex = 2
        Me.PictureBox22.TabStop = False
        '
        'frmART_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(600, 584)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.grpArticle)
        Me.Controls.Add(Me.grpPrix)
        Me.Controls.Add(Me.grpCaract)
        Me.Controls.Add(Me.grpStock)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmART_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.TabPrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabCaract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpArticle.ResumeLayout(False)
        Me.grpArticle.PerformLayout()
        Me.grpPrix.ResumeLayout(False)
        Me.grpPrix.PerformLayout()
        Me.grpCaract.ResumeLayout(False)
        Me.grpCaract.PerformLayout()
        Me.grpStock.ResumeLayout(False)
        Me.grpStock.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
