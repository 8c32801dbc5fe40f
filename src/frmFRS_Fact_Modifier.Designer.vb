<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFRS_Fact_Modifier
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
    Friend WithEvents grpFacture As PrileTor.AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdFRS_ID As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFRS_FACT_Num As PrileTor.AllarexTexteBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFRS_FACT_Libelle As PrileTor.AllarexTexteBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cldFRS_FACT_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbFRS_FACT_mREGL_ID As System.Windows.Forms.ComboBox
    Friend WithEvents grpMontant As PrileTor.AllarexGroupBox
    Friend WithEvents TabFRS_FACT_Det As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbltotal As System.Windows.Forms.Label
    Friend WithEvents grpCommentaire As PrileTor.AllarexGroupBox
    Friend WithEvents txtFRS_FACT_Commentaire As PrileTor.AllarexTexteBox
    Friend WithEvents grpReglement As PrileTor.AllarexGroupBox
    Friend WithEvents chkFACT_FRS_IsReglement As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cldREGL_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtREGL_Libelle As PrileTor.AllarexTexteBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbREGL_Banque_ID As System.Windows.Forms.ComboBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdAjouter As PrileTor.AllarexBoutonXP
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
        Me.grpFacture = New PrileTor.AllarexGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFRS_ID = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFRS_FACT_Num = New PrileTor.AllarexTexteBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFRS_FACT_Libelle = New PrileTor.AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cldFRS_FACT_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbFRS_FACT_mREGL_ID = New System.Windows.Forms.ComboBox()
        Me.grpMontant = New PrileTor.AllarexGroupBox()
        Me.TabFRS_FACT_Det = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.grpCommentaire = New PrileTor.AllarexGroupBox()
        Me.txtFRS_FACT_Commentaire = New PrileTor.AllarexTexteBox()
        Me.grpReglement = New PrileTor.AllarexGroupBox()
        Me.chkFACT_FRS_IsReglement = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cldREGL_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtREGL_Libelle = New PrileTor.AllarexTexteBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbREGL_Banque_ID = New System.Windows.Forms.ComboBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.cmdModifier = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        CType(Me.TabFRS_FACT_Det, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFacture.SuspendLayout()
        Me.grpMontant.SuspendLayout()
        Me.grpCommentaire.SuspendLayout()
        Me.grpReglement.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTitre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre.ForeColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(8, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(624, 24)
        Me.lblTitre.TabIndex = 1
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpFacture
        '
        Me.grpFacture.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpFacture.BackColor = System.Drawing.Color.White
        Me.grpFacture.Controls.Add(Me.Label1)
        Me.grpFacture.Controls.Add(Me.cmdFRS_ID)
        Me.grpFacture.Controls.Add(Me.Label2)
        Me.grpFacture.Controls.Add(Me.txtFRS_FACT_Num)
        Me.grpFacture.Controls.Add(Me.Label3)
        Me.grpFacture.Controls.Add(Me.txtFRS_FACT_Libelle)
        Me.grpFacture.Controls.Add(Me.Label4)
        Me.grpFacture.Controls.Add(Me.cldFRS_FACT_Date)
        Me.grpFacture.Controls.Add(Me.Label5)
        Me.grpFacture.Controls.Add(Me.cmbFRS_FACT_mREGL_ID)
        Me.grpFacture.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpFacture.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpFacture.Location = New System.Drawing.Point(8, 48)
        Me.grpFacture.Name = "grpFacture"
        Me.grpFacture.Nom = "Facture"
        Me.grpFacture.Size = New System.Drawing.Size(304, 150)
        Me.grpFacture.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Fournisseur :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFRS_ID
        '
        Me.cmdFRS_ID.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdFRS_ID.AutoEllipsis = True
        Me.cmdFRS_ID.LinkColor = System.Drawing.Color.Navy
        Me.cmdFRS_ID.Location = New System.Drawing.Point(100, 22)
        Me.cmdFRS_ID.Name = "cmdFRS_ID"
        Me.cmdFRS_ID.Size = New System.Drawing.Size(196, 20)
        Me.cmdFRS_ID.TabIndex = 0
        Me.cmdFRS_ID.TabStop = True
        Me.cmdFRS_ID.Tag = "0"
        Me.cmdFRS_ID.Text = "<Choisir un fournisseur>"
        Me.cmdFRS_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFRS_ID.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "N° facture :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_FACT_Num
        '
        Me.txtFRS_FACT_Num.Argument = Nothing
        Me.txtFRS_FACT_Num.Location = New System.Drawing.Point(100, 48)
        Me.txtFRS_FACT_Num.MaxLength = 50
        Me.txtFRS_FACT_Num.Name = "txtFRS_FACT_Num"
        Me.txtFRS_FACT_Num.Size = New System.Drawing.Size(196, 20)
        Me.txtFRS_FACT_Num.TabIndex = 1
        Me.txtFRS_FACT_Num.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Libellé :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFRS_FACT_Libelle
        '
        Me.txtFRS_FACT_Libelle.Argument = Nothing
        Me.txtFRS_FACT_Libelle.Location = New System.Drawing.Point(100, 74)
        Me.txtFRS_FACT_Libelle.MaxLength = 50
        Me.txtFRS_FACT_Libelle.Name = "txtFRS_FACT_Libelle"
        Me.txtFRS_FACT_Libelle.Size = New System.Drawing.Size(196, 20)
        Me.txtFRS_FACT_Libelle.TabIndex = 2
        Me.txtFRS_FACT_Libelle.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Date :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldFRS_FACT_Date
        '
        Me.cldFRS_FACT_Date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cldFRS_FACT_Date.Location = New System.Drawing.Point(100, 100)
        Me.cldFRS_FACT_Date.Name = "cldFRS_FACT_Date"
        Me.cldFRS_FACT_Date.Size = New System.Drawing.Size(110, 20)
        Me.cldFRS_FACT_Date.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Règlement :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFRS_FACT_mREGL_ID
        '
        Me.cmbFRS_FACT_mREGL_ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFRS_FACT_mREGL_ID.Location = New System.Drawing.Point(100, 126)
        Me.cmbFRS_FACT_mREGL_ID.Name = "cmbFRS_FACT_mREGL_ID"
        Me.cmbFRS_FACT_mREGL_ID.Size = New System.Drawing.Size(196, 21)
        Me.cmbFRS_FACT_mREGL_ID.TabIndex = 4
        '
        'grpMontant
        '
        Me.grpMontant.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpMontant.BackColor = System.Drawing.Color.White
        Me.grpMontant.Controls.Add(Me.TabFRS_FACT_Det)
        Me.grpMontant.Controls.Add(Me.Label6)
        Me.grpMontant.Controls.Add(Me.lbltotal)
        Me.grpMontant.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpMontant.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpMontant.Location = New System.Drawing.Point(8, 204)
        Me.grpMontant.Name = "grpMontant"
        Me.grpMontant.Nom = "Montants par taux de TVA"
        Me.grpMontant.Size = New System.Drawing.Size(304, 180)
        Me.grpMontant.TabIndex = 1
        '
        'TabFRS_FACT_Det
        '
        Me.TabFRS_FACT_Det.BackColor = System.Drawing.Color.White
        Me.TabFRS_FACT_Det.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabFRS_FACT_Det.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabFRS_FACT_Det.BackColorFixed = System.Drawing.Color.Silver
        Me.TabFRS_FACT_Det.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabFRS_FACT_Det.Cols = 3
        Me.TabFRS_FACT_Det.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabFRS_FACT_Det.ExtendLastCol = True
        Me.TabFRS_FACT_Det.FixedCols = 0
        Me.TabFRS_FACT_Det.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabFRS_FACT_Det.ForeColor = System.Drawing.Color.Black
        Me.TabFRS_FACT_Det.ForeColorFixed = System.Drawing.Color.Black
        Me.TabFRS_FACT_Det.ForeColorSel = System.Drawing.Color.White
        Me.TabFRS_FACT_Det.GridColor = System.Drawing.Color.Silver
        Me.TabFRS_FACT_Det.GridColorFixed = System.Drawing.Color.Black
        Me.TabFRS_FACT_Det.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabFRS_FACT_Det.Location = New System.Drawing.Point(8, 20)
        Me.TabFRS_FACT_Det.Name = "TabFRS_FACT_Det"
        Me.TabFRS_FACT_Det.Rows = 1
        Me.TabFRS_FACT_Det.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFRS_FACT_Det.Size = New System.Drawing.Size(288, 124)
        Me.TabFRS_FACT_Det.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Montant total TTC :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltotal
        '
        Me.lbltotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.ForeColor = System.Drawing.Color.Black
        Me.lbltotal.Location = New System.Drawing.Point(192, 150)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(104, 20)
        Me.lbltotal.TabIndex = 11
        Me.lbltotal.Text = "0,00"
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCommentaire
        '
        Me.grpCommentaire.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpCommentaire.BackColor = System.Drawing.Color.White
        Me.grpCommentaire.Controls.Add(Me.txtFRS_FACT_Commentaire)
        Me.grpCommentaire.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpCommentaire.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpCommentaire.Location = New System.Drawing.Point(320, 48)
        Me.grpCommentaire.Name = "grpCommentaire"
        Me.grpCommentaire.Nom = "Commentaires"
        Me.grpCommentaire.Size = New System.Drawing.Size(312, 150)
        Me.grpCommentaire.TabIndex = 2
        '
        'txtFRS_FACT_Commentaire
        '
        Me.txtFRS_FACT_Commentaire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFRS_FACT_Commentaire.AcceptsReturn = True
        Me.txtFRS_FACT_Commentaire.Argument = Nothing
        Me.txtFRS_FACT_Commentaire.Location = New System.Drawing.Point(8, 20)
        Me.txtFRS_FACT_Commentaire.MaxLength = 0
        Me.txtFRS_FACT_Commentaire.Multiline = True
        Me.txtFRS_FACT_Commentaire.Name = "txtFRS_FACT_Commentaire"
        Me.txtFRS_FACT_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFRS_FACT_Commentaire.Size = New System.Drawing.Size(296, 122)
        Me.txtFRS_FACT_Commentaire.TabIndex = 0
        Me.txtFRS_FACT_Commentaire.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'grpReglement
        '
        Me.grpReglement.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpReglement.BackColor = System.Drawing.Color.White
        Me.grpReglement.Controls.Add(Me.chkFACT_FRS_IsReglement)
        Me.grpReglement.Controls.Add(Me.Label7)
        Me.grpReglement.Controls.Add(Me.cldREGL_Date)
        Me.grpReglement.Controls.Add(Me.Label8)
        Me.grpReglement.Controls.Add(Me.txtREGL_Libelle)
        Me.grpReglement.Controls.Add(Me.Label9)
        Me.grpReglement.Controls.Add(Me.CmbREGL_Banque_ID)
        Me.grpReglement.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.grpReglement.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.grpReglement.Location = New System.Drawing.Point(320, 204)
        Me.grpReglement.Name = "grpReglement"
        Me.grpReglement.Nom = "Règlement"
        Me.grpReglement.Size = New System.Drawing.Size(312, 180)
        Me.grpReglement.TabIndex = 3
        '
        'chkFACT_FRS_IsReglement
        '
        Me.chkFACT_FRS_IsReglement.ForeColor = System.Drawing.Color.Navy
        Me.chkFACT_FRS_IsReglement.Location = New System.Drawing.Point(8, 20)
        Me.chkFACT_FRS_IsReglement.Name = "chkFACT_FRS_IsReglement"
        Me.chkFACT_FRS_IsReglement.Size = New System.Drawing.Size(296, 20)
        Me.chkFACT_FRS_IsReglement.TabIndex = 0
        Me.chkFACT_FRS_IsReglement.Text = "La facture est déjà réglée"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Date :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldREGL_Date
        '
        Me.cldREGL_Date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cldREGL_Date.Location = New System.Drawing.Point(100, 48)
        Me.cldREGL_Date.Name = "cldREGL_Date"
        Me.cldREGL_Date.Size = New System.Drawing.Size(110, 20)
        Me.cldREGL_Date.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Libellé :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtREGL_Libelle
        '
        Me.txtREGL_Libelle.Argument = Nothing
        Me.txtREGL_Libelle.Location = New System.Drawing.Point(100, 74)
        Me.txtREGL_Libelle.MaxLength = 50
        Me.txtREGL_Libelle.Name = "txtREGL_Libelle"
        Me.txtREGL_Libelle.Size = New System.Drawing.Size(204, 20)
        Me.txtREGL_Libelle.TabIndex = 2
        Me.txtREGL_Libelle.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Banque :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbREGL_Banque_ID
        '
        Me.CmbREGL_Banque_ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbREGL_Banque_ID.Location = New System.Drawing.Point(100, 100)
        Me.CmbREGL_Banque_ID.Name = "CmbREGL_Banque_ID"
        Me.CmbREGL_Banque_ID.Size = New System.Drawing.Size(204, 21)
        Me.CmbREGL_Banque_ID.TabIndex = 3
        '
        'lblID
        '
        Me.lblID.ForeColor = System.Drawing.Color.Navy
        Me.lblID.Location = New System.Drawing.Point(8, 404)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(100, 20)
        Me.lblID.TabIndex = 7
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblID.Visible = False
        '
        'cmdAjouter
        '
        Me.cmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAjouter.CommandArgument = Nothing
        Me.cmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAjouter.Location = New System.Drawing.Point(468, 400)
        Me.cmdAjouter.Name = "cmdAjouter"
        Me.cmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAjouter.Size = New System.Drawing.Size(80, 32)
        Me.cmdAjouter.TabIndex = 4
        Me.cmdAjouter.Texte = "Ajouter"
        Me.cmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdAjouter.ToolTipText = Nothing
        '
        'cmdModifier
        '
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(468, 400)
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
        Me.cmdAnnuler.Location = New System.Drawing.Point(552, 400)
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
        Me.PictureBox2.Size = New System.Drawing.Size(640, 40)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 392)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(640, 48)
        Me.PictureBox22.TabIndex = 2
        Me.PictureBox22.TabStop = False
        '
        'frmFRS_Fact_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(640, 440)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.grpFacture)
        Me.Controls.Add(Me.grpMontant)
        Me.Controls.Add(Me.grpCommentaire)
        Me.Controls.Add(Me.grpReglement)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cmdAjouter)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFRS_Fact_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.TabFRS_FACT_Det, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFacture.ResumeLayout(False)
        Me.grpFacture.PerformLayout()
        Me.grpMontant.ResumeLayout(False)
        Me.grpMontant.PerformLayout()
        Me.grpCommentaire.ResumeLayout(False)
        Me.grpCommentaire.PerformLayout()
        Me.grpReglement.ResumeLayout(False)
        Me.grpReglement.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
