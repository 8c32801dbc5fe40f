<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbo_Modifier
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbo_Modifier))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkABO_AvertirDernier = New System.Windows.Forms.CheckBox()
        Me.lblABO_ID = New System.Windows.Forms.Label()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdModifierEcheance = New AllarexBoutonPopup()
        Me.cmdExcel = New AllarexBoutonPopup()
        Me.cmdPdf = New AllarexBoutonPopup()
        Me.cmdImprimer = New AllarexBoutonPopup()
        Me.CmdAjouterEcheance = New AllarexBoutonPopup()
        Me.CmdEcheanceSupprimer = New AllarexBoutonPopup()
        Me.AllarexLoupe1 = New AllarexLoupe()
        Me.TabEcheancier = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New AllarexLoupe()
        Me.cmdModifier = New AllarexBoutonXP()
        Me.CmdAjouter = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.txtPeriode_Pendant = New AllarexTexteBox()
        Me.txtPeriode_tousLes = New AllarexTexteBox()
        Me.txtPeriode_Le = New AllarexTexteBox()
        Me.AllarexGroupBox3 = New AllarexGroupBox()
        Me.cldPeriode_Apartir = New System.Windows.Forms.DateTimePicker()
        Me.txtAbo_Libelle = New AllarexTexteBox()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        Me.AllarexGroupBox2 = New AllarexGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDOCUMENT_ID = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabEcheancier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox3.SuspendLayout()
        Me.AllarexGroupBox1.SuspendLayout()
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
        Me.PictureBox5.Size = New System.Drawing.Size(720, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 156
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(632, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(88, 24)
        Me.lblTitre.TabIndex = 155
        Me.lblTitre.Text = "Abonnements"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(618, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 154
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
        Me.PictureBox3.TabIndex = 153
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(-144, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(864, 40)
        Me.PictureBox2.TabIndex = 157
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(-120, 278)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(840, 48)
        Me.PictureBox22.TabIndex = 158
        Me.PictureBox22.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(16, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "Libellé : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 20)
        Me.Label3.TabIndex = 181
        Me.Label3.Tag = "0"
        Me.Label3.Text = "Générer automatiquement une facture le "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(270, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 183
        Me.Label4.Tag = "0"
        Me.Label4.Text = "De tous les "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 185
        Me.Label5.Tag = "0"
        Me.Label5.Text = "mois pendant "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(134, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 187
        Me.Label6.Tag = "0"
        Me.Label6.Text = "mois."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 20)
        Me.Label7.TabIndex = 189
        Me.Label7.Tag = "0"
        Me.Label7.Text = "Commencer à partir du mois de "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkABO_AvertirDernier
        '
        Me.chkABO_AvertirDernier.Location = New System.Drawing.Point(16, 120)
        Me.chkABO_AvertirDernier.Name = "chkABO_AvertirDernier"
        Me.chkABO_AvertirDernier.Size = New System.Drawing.Size(354, 24)
        Me.chkABO_AvertirDernier.TabIndex = 190
        Me.chkABO_AvertirDernier.Text = "M'avertir lors de la dernière échéance de l'abonnement"
        '
        'lblABO_ID
        '
        Me.lblABO_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblABO_ID.Location = New System.Drawing.Point(16, 294)
        Me.lblABO_ID.Name = "lblABO_ID"
        Me.lblABO_ID.Size = New System.Drawing.Size(216, 16)
        Me.lblABO_ID.TabIndex = 191
        Me.lblABO_ID.Tag = ""
        Me.lblABO_ID.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblABO_ID.Visible = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdModifierEcheance
        '
        Me.cmdModifierEcheance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModifierEcheance.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdModifierEcheance.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdModifierEcheance.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdModifierEcheance.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdModifierEcheance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifierEcheance.ImageBouton = CType(resources.GetObject("cmdModifierEcheance.ImageBouton"), System.Drawing.Image)
        Me.cmdModifierEcheance.Location = New System.Drawing.Point(292, 66)
        Me.cmdModifierEcheance.Name = "cmdModifierEcheance"
        Me.cmdModifierEcheance.Size = New System.Drawing.Size(22, 22)
        Me.cmdModifierEcheance.TabIndex = 171
        Me.C1SuperTooltip1.SetToolTip(Me.cmdModifierEcheance, "Modifier l'échéance sélectionnée")
        Me.cmdModifierEcheance.ToolTipText = "Modifier"
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(292, 146)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 166
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter la liste des échéances au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = "Exporter le tableau au format Excel (XLS)"
        '
        'cmdPdf
        '
        Me.cmdPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(292, 170)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 165
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter la liste des échéances au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = "Exporter le tableau au format Acrobat Reader (PDF)"
        '
        'cmdImprimer
        '
        Me.cmdImprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(292, 122)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 164
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer la liste des échéances")
        Me.cmdImprimer.ToolTipText = "Imprimer le tableau"
        '
        'CmdAjouterEcheance
        '
        Me.CmdAjouterEcheance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAjouterEcheance.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.CmdAjouterEcheance.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.CmdAjouterEcheance.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.CmdAjouterEcheance.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.CmdAjouterEcheance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouterEcheance.ImageBouton = CType(resources.GetObject("CmdAjouterEcheance.ImageBouton"), System.Drawing.Image)
        Me.CmdAjouterEcheance.Location = New System.Drawing.Point(292, 42)
        Me.CmdAjouterEcheance.Name = "CmdAjouterEcheance"
        Me.CmdAjouterEcheance.Size = New System.Drawing.Size(22, 22)
        Me.CmdAjouterEcheance.TabIndex = 161
        Me.C1SuperTooltip1.SetToolTip(Me.CmdAjouterEcheance, "Ajouter une échéance")
        Me.CmdAjouterEcheance.ToolTipText = "Ajouter"
        '
        'CmdEcheanceSupprimer
        '
        Me.CmdEcheanceSupprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEcheanceSupprimer.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.CmdEcheanceSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.CmdEcheanceSupprimer.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.CmdEcheanceSupprimer.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.CmdEcheanceSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEcheanceSupprimer.ImageBouton = CType(resources.GetObject("CmdEcheanceSupprimer.ImageBouton"), System.Drawing.Image)
        Me.CmdEcheanceSupprimer.Location = New System.Drawing.Point(292, 90)
        Me.CmdEcheanceSupprimer.Name = "CmdEcheanceSupprimer"
        Me.CmdEcheanceSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.CmdEcheanceSupprimer.TabIndex = 160
        Me.C1SuperTooltip1.SetToolTip(Me.CmdEcheanceSupprimer, "Supprimer  l'échéance sélectionnée")
        Me.CmdEcheanceSupprimer.ToolTipText = "Supprimer "
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 2
        Me.AllarexLoupe1.a_Tab = Me.TabEcheancier
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(640, 70)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 167
        '
        'TabEcheancier
        '
        Me.TabEcheancier.AllowDelete = True
        Me.TabEcheancier.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabEcheancier.AutoClipboard = True
        Me.TabEcheancier.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabEcheancier.BackColor = System.Drawing.Color.White
        Me.TabEcheancier.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabEcheancier.BackColorBkg = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.TabEcheancier.BackColorFixed = System.Drawing.Color.Silver
        Me.TabEcheancier.BackColorSel = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.TabEcheancier.Cols = 3
        Me.TabEcheancier.ColumnInfo = resources.GetString("TabEcheancier.ColumnInfo")
        Me.TabEcheancier.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabEcheancier.ExtendLastCol = True
        Me.TabEcheancier.FixedCols = 0
        Me.TabEcheancier.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabEcheancier.ForeColor = System.Drawing.Color.Black
        Me.TabEcheancier.ForeColorFixed = System.Drawing.Color.Black
        Me.TabEcheancier.ForeColorSel = System.Drawing.Color.White
        Me.TabEcheancier.GridColor = System.Drawing.Color.Silver
        Me.TabEcheancier.GridColorFixed = System.Drawing.Color.Black
        Me.TabEcheancier.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabEcheancier.Location = New System.Drawing.Point(413, 67)
        Me.TabEcheancier.Name = "TabEcheancier"
        Me.TabEcheancier.NodeClosedPicture = Nothing
        Me.TabEcheancier.NodeOpenPicture = Nothing
        Me.TabEcheancier.OutlineCol = -1
        Me.TabEcheancier.Rows = 1
        Me.TabEcheancier.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabEcheancier.Size = New System.Drawing.Size(261, 195)
        Me.TabEcheancier.StyleInfo = resources.GetString("TabEcheancier.StyleInfo")
        Me.TabEcheancier.TabIndex = 159
        Me.TabEcheancier.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 1
        Me.AllarexLoupe2.a_Tab = Me.TabEcheancier
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(478, 70)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 170
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdModifier.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(552, 286)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Picture_File = CType(resources.GetObject("cmdModifier.Picture_File"), System.Drawing.Image)
        Me.cmdModifier.Size = New System.Drawing.Size(72, 32)
        Me.cmdModifier.TabIndex = 194
        Me.cmdModifier.Texte = "Modifier"
        Me.cmdModifier.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdModifier.ToolTipText = Nothing
        '
        'CmdAjouter
        '
        Me.CmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.CmdAjouter.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAjouter.Location = New System.Drawing.Point(552, 286)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Picture_File = CType(resources.GetObject("CmdAjouter.Picture_File"), System.Drawing.Image)
        Me.CmdAjouter.Size = New System.Drawing.Size(72, 32)
        Me.CmdAjouter.TabIndex = 193
        Me.CmdAjouter.Texte = "Ajouter"
        Me.CmdAjouter.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdAjouter.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(632, 286)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(72, 32)
        Me.cmdAnnuler.TabIndex = 192
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'txtPeriode_Pendant
        '
        Me.txtPeriode_Pendant.Argument = Nothing
        Me.txtPeriode_Pendant.Location = New System.Drawing.Point(94, 50)
        Me.txtPeriode_Pendant.MaxLength = 50
        Me.txtPeriode_Pendant.Name = "txtPeriode_Pendant"
        Me.txtPeriode_Pendant.Size = New System.Drawing.Size(35, 20)
        Me.txtPeriode_Pendant.TabIndex = 186
        Me.txtPeriode_Pendant.Text = "12"
        Me.txtPeriode_Pendant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPeriode_Pendant.TypeTextBox = AllarexTexteBox.eTypeTextBox.Entier
        '
        'txtPeriode_tousLes
        '
        Me.txtPeriode_tousLes.Argument = Nothing
        Me.txtPeriode_tousLes.Location = New System.Drawing.Point(340, 24)
        Me.txtPeriode_tousLes.MaxLength = 50
        Me.txtPeriode_tousLes.Name = "txtPeriode_tousLes"
        Me.txtPeriode_tousLes.Size = New System.Drawing.Size(30, 20)
        Me.txtPeriode_tousLes.TabIndex = 184
        Me.txtPeriode_tousLes.Text = "1"
        Me.txtPeriode_tousLes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPeriode_tousLes.TypeTextBox = AllarexTexteBox.eTypeTextBox.Entier
        '
        'txtPeriode_Le
        '
        Me.txtPeriode_Le.Argument = Nothing
        Me.txtPeriode_Le.Location = New System.Drawing.Point(234, 24)
        Me.txtPeriode_Le.MaxLength = 50
        Me.txtPeriode_Le.Name = "txtPeriode_Le"
        Me.txtPeriode_Le.Size = New System.Drawing.Size(30, 20)
        Me.txtPeriode_Le.TabIndex = 182
        Me.txtPeriode_Le.Text = "15"
        Me.txtPeriode_Le.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPeriode_Le.TypeTextBox = AllarexTexteBox.eTypeTextBox.Entier
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.cldPeriode_Apartir)
        Me.AllarexGroupBox3.Controls.Add(Me.Label4)
        Me.AllarexGroupBox3.Controls.Add(Me.txtPeriode_Pendant)
        Me.AllarexGroupBox3.Controls.Add(Me.txtPeriode_Le)
        Me.AllarexGroupBox3.Controls.Add(Me.txtPeriode_tousLes)
        Me.AllarexGroupBox3.Controls.Add(Me.Label6)
        Me.AllarexGroupBox3.Controls.Add(Me.Label7)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(0, 152)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Périodicité "
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(382, 118)
        Me.AllarexGroupBox3.TabIndex = 180
        '
        'cldPeriode_Apartir
        '
        Me.cldPeriode_Apartir.CustomFormat = "MMMM yyyy"
        Me.cldPeriode_Apartir.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.cldPeriode_Apartir.Location = New System.Drawing.Point(190, 76)
        Me.cldPeriode_Apartir.Name = "cldPeriode_Apartir"
        Me.cldPeriode_Apartir.Size = New System.Drawing.Size(180, 20)
        Me.cldPeriode_Apartir.TabIndex = 188
        '
        'txtAbo_Libelle
        '
        Me.txtAbo_Libelle.Argument = Nothing
        Me.txtAbo_Libelle.Location = New System.Drawing.Point(112, 72)
        Me.txtAbo_Libelle.MaxLength = 50
        Me.txtAbo_Libelle.Name = "txtAbo_Libelle"
        Me.txtAbo_Libelle.Size = New System.Drawing.Size(258, 20)
        Me.txtAbo_Libelle.TabIndex = 175
        Me.txtAbo_Libelle.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.CmdAjouterEcheance)
        Me.AllarexGroupBox1.Controls.Add(Me.CmdEcheanceSupprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdImprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdPdf)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdExcel)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdModifierEcheance)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(388, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Echéancier"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(324, 222)
        Me.AllarexGroupBox1.TabIndex = 172
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.Label2)
        Me.AllarexGroupBox2.Controls.Add(Me.cmdDOCUMENT_ID)
        Me.AllarexGroupBox2.Controls.Add(Me.Label1)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(0, 48)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Détail de l'abonnement"
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(382, 104)
        Me.AllarexGroupBox2.TabIndex = 173
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(16, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 176
        Me.Label2.Text = "Facture modèle :"
        '
        'cmdDOCUMENT_ID
        '
        Me.cmdDOCUMENT_ID.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdDOCUMENT_ID.AutoEllipsis = True
        Me.cmdDOCUMENT_ID.LinkColor = System.Drawing.Color.Navy
        Me.cmdDOCUMENT_ID.Location = New System.Drawing.Point(108, 51)
        Me.cmdDOCUMENT_ID.Name = "cmdDOCUMENT_ID"
        Me.cmdDOCUMENT_ID.Size = New System.Drawing.Size(262, 18)
        Me.cmdDOCUMENT_ID.TabIndex = 179
        Me.cmdDOCUMENT_ID.TabStop = True
        Me.cmdDOCUMENT_ID.Tag = "0"
        Me.cmdDOCUMENT_ID.Text = "Veuillez sélectionner une facture"
        Me.cmdDOCUMENT_ID.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'frmAbo_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(714, 325)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblABO_ID)
        Me.Controls.Add(Me.chkABO_AvertirDernier)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.AllarexGroupBox3)
        Me.Controls.Add(Me.txtAbo_Libelle)
        Me.Controls.Add(Me.TabEcheancier)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbo_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabEcheancier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AllarexLoupe2 As AllarexLoupe
    Friend WithEvents TabEcheancier As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents AllarexLoupe1 As AllarexLoupe
    Friend WithEvents cmdExcel As AllarexBoutonPopup
    Friend WithEvents cmdPdf As AllarexBoutonPopup
    Friend WithEvents cmdImprimer As AllarexBoutonPopup
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents AllarexGroupBox2 As AllarexGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAbo_Libelle As AllarexTexteBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox3 As AllarexGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkABO_AvertirDernier As System.Windows.Forms.CheckBox
    Friend WithEvents txtPeriode_Le As AllarexTexteBox
    Friend WithEvents txtPeriode_tousLes As AllarexTexteBox
    Friend WithEvents txtPeriode_Pendant As AllarexTexteBox
    Friend WithEvents lblABO_ID As System.Windows.Forms.Label
    Friend WithEvents cldPeriode_Apartir As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmdAjouter As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents cmdModifierEcheance As AllarexBoutonPopup
    Friend WithEvents CmdAjouterEcheance As AllarexBoutonPopup
    Friend WithEvents CmdEcheanceSupprimer As AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdDOCUMENT_ID As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdModifier As AllarexBoutonXP
End Class
