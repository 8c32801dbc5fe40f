<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Stock_Entree_Gestion
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Stock_Entree_Gestion))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cldDateFin = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.cldDateDebut = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPRIX_Moyen = New System.Windows.Forms.Label
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe
        Me.TabArt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.AllarexLoupe5 = New PrileTor.AllarexLoupe
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe
        Me.cmdCaract_Modifier = New PrileTor.AllarexBoutonPopup
        Me.cmdCaract_Ajouter = New PrileTor.AllarexBoutonPopup
        Me.cmdCaract_Supprimer = New PrileTor.AllarexBoutonPopup
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup
        Me.cmdImprimerCA = New PrileTor.AllarexBoutonPopup
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP
        Me.cmdActualiser = New PrileTor.AllarexBoutonXP
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdART = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(-12, 33)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(630, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 196
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(497, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(105, 25)
        Me.lblTitre.TabIndex = 195
        Me.lblTitre.Text = "Entrées de stock"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(483, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 194
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-12, -2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(312, 35)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 193
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-20, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(638, 35)
        Me.PictureBox2.TabIndex = 192
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-5, 443)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(641, 50)
        Me.PictureBox1.TabIndex = 190
        Me.PictureBox1.TabStop = False
        '
        'cldDateFin
        '
        Me.cldDateFin.Location = New System.Drawing.Point(246, 48)
        Me.cldDateFin.Name = "cldDateFin"
        Me.cldDateFin.Size = New System.Drawing.Size(168, 20)
        Me.cldDateFin.TabIndex = 188
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(216, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "au"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDateDebut
        '
        Me.cldDateDebut.Location = New System.Drawing.Point(42, 48)
        Me.cldDateDebut.Name = "cldDateDebut"
        Me.cldDateDebut.Size = New System.Drawing.Size(168, 20)
        Me.cldDateDebut.TabIndex = 186
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "Du"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 208
        Me.Label1.Text = "Article concerné :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(311, 415)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 16)
        Me.Label4.TabIndex = 213
        Me.Label4.Text = "Prix d'achat moyen :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPRIX_Moyen
        '
        Me.lblPRIX_Moyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPRIX_Moyen.BackColor = System.Drawing.Color.White
        Me.lblPRIX_Moyen.Location = New System.Drawing.Point(471, 415)
        Me.lblPRIX_Moyen.Name = "lblPRIX_Moyen"
        Me.lblPRIX_Moyen.Size = New System.Drawing.Size(115, 16)
        Me.lblPRIX_Moyen.TabIndex = 214
        Me.lblPRIX_Moyen.Text = "<>"
        Me.lblPRIX_Moyen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 1
        Me.AllarexLoupe2.a_Tab = Me.TabArt
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(99, 104)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 203
        '
        'TabArt
        '
        Me.TabArt.AllowDelete = True
        Me.TabArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabArt.AutoClipboard = True
        Me.TabArt.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.TabArt.BackColor = System.Drawing.Color.White
        Me.TabArt.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabArt.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabArt.BackColorFixed = System.Drawing.Color.Silver
        Me.TabArt.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabArt.Cols = 5
        Me.TabArt.ColumnInfo = resources.GetString("TabArt.ColumnInfo")
        Me.TabArt.ExtendLastCol = True
        Me.TabArt.FixedCols = 0
        Me.TabArt.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabArt.ForeColor = System.Drawing.Color.Black
        Me.TabArt.ForeColorFixed = System.Drawing.Color.Black
        Me.TabArt.ForeColorSel = System.Drawing.Color.White
        Me.TabArt.GridColor = System.Drawing.Color.Silver
        Me.TabArt.GridColorFixed = System.Drawing.Color.Black
        Me.TabArt.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabArt.Location = New System.Drawing.Point(15, 101)
        Me.TabArt.Name = "TabArt"
        Me.TabArt.NodeClosedPicture = Nothing
        Me.TabArt.NodeOpenPicture = Nothing
        Me.TabArt.OutlineCol = -1
        Me.TabArt.Rows = 1
        Me.TabArt.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabArt.Size = New System.Drawing.Size(571, 308)
        Me.TabArt.StyleInfo = resources.GetString("TabArt.StyleInfo")
        Me.TabArt.TabIndex = 197
        Me.TabArt.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe5
        '
        Me.AllarexLoupe5.a_Col = 4
        Me.AllarexLoupe5.a_Tab = Me.TabArt
        Me.AllarexLoupe5.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe5.Location = New System.Drawing.Point(552, 104)
        Me.AllarexLoupe5.Name = "AllarexLoupe5"
        Me.AllarexLoupe5.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe5.TabIndex = 206
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 3
        Me.AllarexLoupe4.a_Tab = Me.TabArt
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(410, 104)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe4.TabIndex = 205
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 2
        Me.AllarexLoupe3.a_Tab = Me.TabArt
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(291, 104)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 204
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
        Me.cmdCaract_Modifier.Location = New System.Drawing.Point(47, 415)
        Me.cmdCaract_Modifier.Name = "cmdCaract_Modifier"
        Me.cmdCaract_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Modifier.TabIndex = 211
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Modifier, "Modifier l'entrée de stock sélectionnée")
        Me.cmdCaract_Modifier.ToolTipText = ""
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
        Me.cmdCaract_Ajouter.Location = New System.Drawing.Point(15, 415)
        Me.cmdCaract_Ajouter.Name = "cmdCaract_Ajouter"
        Me.cmdCaract_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Ajouter.TabIndex = 210
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Ajouter, "Ajouter une entrée de stock")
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
        Me.cmdCaract_Supprimer.Location = New System.Drawing.Point(79, 415)
        Me.cmdCaract_Supprimer.Name = "cmdCaract_Supprimer"
        Me.cmdCaract_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Supprimer.TabIndex = 212
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Supprimer, "Supprimer l'entrée de stock sélectionnée")
        Me.cmdCaract_Supprimer.ToolTipText = ""
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(148, 417)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 200
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = ""
        '
        'cmdPdf
        '
        Me.cmdPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(180, 417)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 199
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdImprimerCA
        '
        Me.cmdImprimerCA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimerCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimerCA.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimerCA.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimerCA.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimerCA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimerCA.ImageBouton = CType(resources.GetObject("cmdImprimerCA.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimerCA.Location = New System.Drawing.Point(116, 417)
        Me.cmdImprimerCA.Name = "cmdImprimerCA"
        Me.cmdImprimerCA.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimerCA.TabIndex = 198
        Me.cmdImprimerCA.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimerCA, "Imprimer le listing")
        Me.cmdImprimerCA.ToolTipText = "Imprimer le tableau"
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(506, 449)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 35)
        Me.cmdAnnuler.TabIndex = 191
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'cmdActualiser
        '
        Me.cmdActualiser.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdActualiser.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdActualiser.CommandArgument = Nothing
        Me.cmdActualiser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdActualiser.Location = New System.Drawing.Point(420, 48)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdActualiser.Picture_File = Nothing
        Me.cmdActualiser.Size = New System.Drawing.Size(115, 20)
        Me.cmdActualiser.TabIndex = 189
        Me.cmdActualiser.Texte = "Actualiser"
        Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdActualiser.ToolTipText = Nothing
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdART
        '
        Me.cmdART.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdART.LinkColor = System.Drawing.Color.Navy
        Me.cmdART.Location = New System.Drawing.Point(113, 74)
        Me.cmdART.Name = "cmdART"
        Me.cmdART.Size = New System.Drawing.Size(473, 20)
        Me.cmdART.TabIndex = 215
        Me.cmdART.TabStop = True
        Me.cmdART.Tag = "0"
        Me.cmdART.Text = "Veuillez sélectionner un article"
        Me.cmdART.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdART.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'frmART_Stock_Entree_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(598, 493)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe5)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.cmdART)
        Me.Controls.Add(Me.lblPRIX_Moyen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCaract_Modifier)
        Me.Controls.Add(Me.cmdCaract_Ajouter)
        Me.Controls.Add(Me.cmdCaract_Supprimer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimerCA)
        Me.Controls.Add(Me.TabArt)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdActualiser)
        Me.Controls.Add(Me.cldDateFin)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cldDateDebut)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "frmART_Stock_Entree_Gestion"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listing des entrées de stock"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimerCA As PrileTor.AllarexBoutonPopup
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdActualiser As PrileTor.AllarexBoutonXP
    Friend WithEvents cldDateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cldDateDebut As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabArt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe5 As PrileTor.AllarexLoupe
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCaract_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdCaract_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPRIX_Moyen As System.Windows.Forms.Label
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdART As System.Windows.Forms.LinkLabel
End Class
