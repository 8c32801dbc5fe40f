<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPROJET_TYPE_Stats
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdActualiser As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP

    '*****************************************************
    '* Ne pas modifier cette section avec l'éditeur du Windows Form
    '*****************************************************

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cldDateDebut As System.Windows.Forms.DateTimePicker
    Friend WithEvents cldDateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdExcel As AllarexBoutonPopup
    Friend WithEvents cmdPdf As AllarexBoutonPopup
    Friend WithEvents cmdImprimer As AllarexBoutonPopup
    Friend WithEvents TabPROJET_Type As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe1 As AllarexLoupe
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents AllarexLoupe3 As AllarexLoupe
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFACT_Total As System.Windows.Forms.Label
    Friend WithEvents lblDEVIS_Total As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox10 As AllarexGroupBox
    Private WithEvents Chart_Devis As C1.Win.C1Chart.C1Chart
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Private WithEvents Chart_Fact As C1.Win.C1Chart.C1Chart
    Friend WithEvents ctxGraph As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdCHART_Zoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCHART_Imprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Pdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Image As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllarexLoupe2 As AllarexLoupe
    '*****************************************************
    '* Ne pas modifier cette section avec l'éditeur du Windows Form
    '*****************************************************
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPROJET_TYPE_Stats))
        Me.cldDateDebut = New System.Windows.Forms.DateTimePicker()
        Me.cldDateFin = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFACT_Total = New System.Windows.Forms.Label()
        Me.lblDEVIS_Total = New System.Windows.Forms.Label()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.TabPROJET_Type = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Chart_Fact = New C1.Win.C1Chart.C1Chart()
        Me.ctxGraph = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdCHART_Zoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCHART_Imprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCHART_Pdf = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCHART_Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarexGroupBox10 = New PrileTor.AllarexGroupBox()
        Me.Chart_Devis = New C1.Win.C1Chart.C1Chart()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.cmdActualiser = New PrileTor.AllarexBoutonXP()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPROJET_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        CType(Me.Chart_Fact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxGraph.SuspendLayout()
        Me.AllarexGroupBox10.SuspendLayout()
        CType(Me.Chart_Devis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cldDateDebut
        '
        Me.cldDateDebut.Location = New System.Drawing.Point(35, 50)
        Me.cldDateDebut.Name = "cldDateDebut"
        Me.cldDateDebut.Size = New System.Drawing.Size(185, 20)
        Me.cldDateDebut.TabIndex = 4
        '
        'cldDateFin
        '
        Me.cldDateFin.Location = New System.Drawing.Point(256, 50)
        Me.cldDateFin.Name = "cldDateFin"
        Me.cldDateFin.Size = New System.Drawing.Size(185, 20)
        Me.cldDateFin.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(226, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "au"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 483)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(901, 50)
        Me.PictureBox1.TabIndex = 167
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Du"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(-7, 35)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(890, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 175
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(768, 10)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(105, 26)
        Me.lblTitre.TabIndex = 174
        Me.lblTitre.Text = "Type de projet"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(754, 10)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 173
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-7, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(312, 35)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 172
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-15, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(898, 35)
        Me.PictureBox2.TabIndex = 171
        Me.PictureBox2.TabStop = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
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
        Me.cmdExcel.Location = New System.Drawing.Point(40, 442)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 180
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
        Me.cmdPdf.Location = New System.Drawing.Point(72, 442)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 179
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdImprimer
        '
        Me.cmdImprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(8, 442)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 178
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(403, 439)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 20)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "Total devisé : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(403, 460)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 20)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "Total facturé :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFACT_Total
        '
        Me.lblFACT_Total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFACT_Total.Location = New System.Drawing.Point(511, 460)
        Me.lblFACT_Total.Name = "lblFACT_Total"
        Me.lblFACT_Total.Size = New System.Drawing.Size(89, 20)
        Me.lblFACT_Total.TabIndex = 190
        Me.lblFACT_Total.Text = "<>"
        Me.lblFACT_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDEVIS_Total
        '
        Me.lblDEVIS_Total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDEVIS_Total.Location = New System.Drawing.Point(511, 440)
        Me.lblDEVIS_Total.Name = "lblDEVIS_Total"
        Me.lblDEVIS_Total.Size = New System.Drawing.Size(89, 20)
        Me.lblDEVIS_Total.TabIndex = 189
        Me.lblDEVIS_Total.Text = "<>"
        Me.lblDEVIS_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 2
        Me.AllarexLoupe3.a_Tab = Me.TabPROJET_Type
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(566, 81)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 185
        '
        'TabPROJET_Type
        '
        Me.TabPROJET_Type.AllowDelete = True
        Me.TabPROJET_Type.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabPROJET_Type.AutoClipboard = True
        Me.TabPROJET_Type.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabPROJET_Type.BackColor = System.Drawing.Color.White
        Me.TabPROJET_Type.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabPROJET_Type.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabPROJET_Type.BackColorFixed = System.Drawing.Color.Silver
        Me.TabPROJET_Type.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabPROJET_Type.Cols = 3
        Me.TabPROJET_Type.ColumnInfo = resources.GetString("TabPROJET_Type.ColumnInfo")
        Me.TabPROJET_Type.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabPROJET_Type.ExtendLastCol = True
        Me.TabPROJET_Type.FixedCols = 0
        Me.TabPROJET_Type.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabPROJET_Type.ForeColor = System.Drawing.Color.Black
        Me.TabPROJET_Type.ForeColorFixed = System.Drawing.Color.Black
        Me.TabPROJET_Type.ForeColorSel = System.Drawing.Color.White
        Me.TabPROJET_Type.GridColor = System.Drawing.Color.Silver
        Me.TabPROJET_Type.GridColorFixed = System.Drawing.Color.Black
        Me.TabPROJET_Type.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabPROJET_Type.Location = New System.Drawing.Point(8, 78)
        Me.TabPROJET_Type.Name = "TabPROJET_Type"
        Me.TabPROJET_Type.NodeClosedPicture = Nothing
        Me.TabPROJET_Type.NodeOpenPicture = Nothing
        Me.TabPROJET_Type.OutlineCol = -1
        Me.TabPROJET_Type.Rows = 1
        Me.TabPROJET_Type.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabPROJET_Type.Size = New System.Drawing.Size(592, 358)
        Me.TabPROJET_Type.StyleInfo = resources.GetString("TabPROJET_Type.StyleInfo")
        Me.TabPROJET_Type.TabIndex = 176
        Me.TabPROJET_Type.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 1
        Me.AllarexLoupe2.a_Tab = Me.TabPROJET_Type
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(158, 81)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 184
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 0
        Me.AllarexLoupe1.a_Tab = Me.TabPROJET_Type
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(73, 81)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 183
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Chart_Fact)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(606, 287)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Facturé"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(255, 190)
        Me.AllarexGroupBox1.TabIndex = 251
        '
        'Chart_Fact
        '
        Me.Chart_Fact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Fact.BackColor = System.Drawing.Color.White
        Me.Chart_Fact.ContextMenuStrip = Me.ctxGraph
        Me.Chart_Fact.Location = New System.Drawing.Point(10, 14)
        Me.Chart_Fact.Name = "Chart_Fact"
        Me.Chart_Fact.PropBag = resources.GetString("Chart_Fact.PropBag")
        Me.Chart_Fact.Size = New System.Drawing.Size(237, 168)
        Me.Chart_Fact.TabIndex = 1
        '
        'ctxGraph
        '
        Me.ctxGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCHART_Zoom, Me.ToolStripMenuItem1, Me.cmdCHART_Imprimer, Me.cmdCHART_Pdf, Me.cmdCHART_Image})
        Me.ctxGraph.Name = "ctxGraph"
        Me.ctxGraph.Size = New System.Drawing.Size(171, 98)
        '
        'cmdCHART_Zoom
        '
        Me.cmdCHART_Zoom.Image = CType(resources.GetObject("cmdCHART_Zoom.Image"), System.Drawing.Image)
        Me.cmdCHART_Zoom.Name = "cmdCHART_Zoom"
        Me.cmdCHART_Zoom.Size = New System.Drawing.Size(170, 22)
        Me.cmdCHART_Zoom.Text = "Zoomer..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(167, 6)
        '
        'cmdCHART_Imprimer
        '
        Me.cmdCHART_Imprimer.Image = CType(resources.GetObject("cmdCHART_Imprimer.Image"), System.Drawing.Image)
        Me.cmdCHART_Imprimer.Name = "cmdCHART_Imprimer"
        Me.cmdCHART_Imprimer.Size = New System.Drawing.Size(170, 22)
        Me.cmdCHART_Imprimer.Text = "Imprimer..."
        '
        'cmdCHART_Pdf
        '
        Me.cmdCHART_Pdf.Image = CType(resources.GetObject("cmdCHART_Pdf.Image"), System.Drawing.Image)
        Me.cmdCHART_Pdf.Name = "cmdCHART_Pdf"
        Me.cmdCHART_Pdf.Size = New System.Drawing.Size(170, 22)
        Me.cmdCHART_Pdf.Text = "Exporter en PDF..."
        '
        'cmdCHART_Image
        '
        Me.cmdCHART_Image.Image = CType(resources.GetObject("cmdCHART_Image.Image"), System.Drawing.Image)
        Me.cmdCHART_Image.Name = "cmdCHART_Image"
        Me.cmdCHART_Image.Size = New System.Drawing.Size(170, 22)
        Me.cmdCHART_Image.Text = "Exporter en JPEG..."
        '
        'AllarexGroupBox10
        '
        Me.AllarexGroupBox10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox10.AutoSize = True
        Me.AllarexGroupBox10.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox10.Controls.Add(Me.Chart_Devis)
        Me.AllarexGroupBox10.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox10.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox10.Location = New System.Drawing.Point(606, 78)
        Me.AllarexGroupBox10.Name = "AllarexGroupBox10"
        Me.AllarexGroupBox10.Nom = "Devisé"
        Me.AllarexGroupBox10.Size = New System.Drawing.Size(255, 203)
        Me.AllarexGroupBox10.TabIndex = 250
        '
        'Chart_Devis
        '
        Me.Chart_Devis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Devis.BackColor = System.Drawing.Color.White
        Me.Chart_Devis.ContextMenuStrip = Me.ctxGraph
        Me.Chart_Devis.Location = New System.Drawing.Point(10, 14)
        Me.Chart_Devis.Name = "Chart_Devis"
        Me.Chart_Devis.PropBag = resources.GetString("Chart_Devis.PropBag")
        Me.Chart_Devis.Size = New System.Drawing.Size(237, 180)
        Me.Chart_Devis.TabIndex = 1
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(771, 488)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(90, 35)
        Me.cmdAnnuler.TabIndex = 170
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
        Me.cmdActualiser.Location = New System.Drawing.Point(447, 50)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdActualiser.Picture_File = Nothing
        Me.cmdActualiser.Size = New System.Drawing.Size(115, 20)
        Me.cmdActualiser.TabIndex = 7
        Me.cmdActualiser.Texte = "Actualiser"
        Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdActualiser.ToolTipText = Nothing
        '
        'frmPROJET_TYPE_Stats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(868, 531)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.AllarexGroupBox10)
        Me.Controls.Add(Me.lblFACT_Total)
        Me.Controls.Add(Me.lblDEVIS_Total)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.TabPROJET_Type)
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmPROJET_TYPE_Stats"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chiffre d'affaire par type de projet"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPROJET_Type, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        CType(Me.Chart_Fact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxGraph.ResumeLayout(False)
        Me.AllarexGroupBox10.ResumeLayout(False)
        Me.AllarexGroupBox10.PerformLayout()
        CType(Me.Chart_Devis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
