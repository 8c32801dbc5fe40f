<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSTATS_CA_Comparatif
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSTATS_CA_Comparatif))
		Me.cldDATE_Debut = New System.Windows.Forms.DateTimePicker
		Me.Label2 = New System.Windows.Forms.Label
		Me.TabCA = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.PictureBox5 = New System.Windows.Forms.PictureBox
		Me.lblTitre = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.PictureBox6 = New System.Windows.Forms.PictureBox
		Me.PictureBox7 = New System.Windows.Forms.PictureBox
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
		Me.cmdImprimerCA = New PrileTor.AllarexBoutonPopup
		Me.cmdPdf = New PrileTor.AllarexBoutonPopup
		Me.cmdExcel = New PrileTor.AllarexBoutonPopup
		Me.cmdAnnuler = New PrileTor.AllarexBoutonXP
		Me.cmdActualiser = New PrileTor.AllarexBoutonXP
		Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox
		Me.Chart = New C1.Win.C1Chart.C1Chart
		Me.ctxGraph = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.cmdCHART_Zoom = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.cmdCHART_Imprimer = New System.Windows.Forms.ToolStripMenuItem
		Me.cmdCHART_Pdf = New System.Windows.Forms.ToolStripMenuItem
		Me.cmdCHART_Image = New System.Windows.Forms.ToolStripMenuItem
		Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox
		Me.cldDATE_Fin = New System.Windows.Forms.DateTimePicker
		Me.Label1 = New System.Windows.Forms.Label
		CType(Me.TabCA, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AllarexGroupBox1.SuspendLayout()
		CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ctxGraph.SuspendLayout()
		Me.AllarexGroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cldDATE_Debut
		'
		Me.cldDATE_Debut.CustomFormat = "MMMM yyyy"
		Me.cldDATE_Debut.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.cldDATE_Debut.Location = New System.Drawing.Point(118, 53)
		Me.cldDATE_Debut.Name = "cldDATE_Debut"
		Me.cldDATE_Debut.Size = New System.Drawing.Size(127, 20)
		Me.cldDATE_Debut.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(5, 53)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(107, 20)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "A partir du mois de : "
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'TabCA
		'
		Me.TabCA.AllowDelete = True
		Me.TabCA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabCA.AutoClipboard = True
		Me.TabCA.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.TabCA.BackColor = System.Drawing.Color.White
		Me.TabCA.BackColorAlternate = System.Drawing.Color.LightSteelBlue
		Me.TabCA.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.TabCA.BackColorFixed = System.Drawing.Color.Silver
		Me.TabCA.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.TabCA.Cols = 8
		Me.TabCA.ColumnInfo = resources.GetString("TabCA.ColumnInfo")
		Me.TabCA.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.TabCA.ExtendLastCol = True
		Me.TabCA.FixedCols = 0
		Me.TabCA.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.TabCA.GridColor = System.Drawing.Color.Silver
		Me.TabCA.GridColorFixed = System.Drawing.Color.Black
		Me.TabCA.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
		Me.TabCA.Location = New System.Drawing.Point(11, 10)
		Me.TabCA.Name = "TabCA"
		Me.TabCA.NodeClosedPicture = Nothing
		Me.TabCA.NodeOpenPicture = Nothing
		Me.TabCA.OutlineCol = -1
		Me.TabCA.Rows = 13
		Me.TabCA.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
		Me.TabCA.Size = New System.Drawing.Size(717, 274)
		Me.TabCA.StyleInfo = resources.GetString("TabCA.StyleInfo")
		Me.TabCA.TabIndex = 0
		Me.TabCA.TreeColor = System.Drawing.Color.DarkGray
		'
		'PictureBox5
		'
		Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
		Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
		Me.PictureBox5.Name = "PictureBox5"
		Me.PictureBox5.Size = New System.Drawing.Size(762, 3)
		Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox5.TabIndex = 267
		Me.PictureBox5.TabStop = False
		'
		'lblTitre
		'
		Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblTitre.BackColor = System.Drawing.Color.White
		Me.lblTitre.Location = New System.Drawing.Point(572, 15)
		Me.lblTitre.Name = "lblTitre"
		Me.lblTitre.Size = New System.Drawing.Size(178, 25)
		Me.lblTitre.TabIndex = 266
		Me.lblTitre.Text = "Comparatif du chiffre d'affaires"
		Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(558, 15)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(17, 31)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 265
		Me.PictureBox1.TabStop = False
		'
		'PictureBox6
		'
		Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
		Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
		Me.PictureBox6.Name = "PictureBox6"
		Me.PictureBox6.Size = New System.Drawing.Size(384, 40)
		Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox6.TabIndex = 264
		Me.PictureBox6.TabStop = False
		'
		'PictureBox7
		'
		Me.PictureBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.PictureBox7.Location = New System.Drawing.Point(-125, 0)
		Me.PictureBox7.Name = "PictureBox7"
		Me.PictureBox7.Size = New System.Drawing.Size(882, 40)
		Me.PictureBox7.TabIndex = 268
		Me.PictureBox7.TabStop = False
		'
		'PictureBox2
		'
		Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.PictureBox2.Location = New System.Drawing.Point(-5, 607)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(749, 48)
		Me.PictureBox2.TabIndex = 271
		Me.PictureBox2.TabStop = False
		'
		'C1SuperTooltip1
		'
		Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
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
		Me.cmdImprimerCA.Location = New System.Drawing.Point(11, 290)
		Me.cmdImprimerCA.Name = "cmdImprimerCA"
		Me.cmdImprimerCA.Size = New System.Drawing.Size(20, 20)
		Me.cmdImprimerCA.TabIndex = 178
		Me.cmdImprimerCA.Tag = ""
		Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimerCA, "Imprimer le listing")
		Me.cmdImprimerCA.ToolTipText = ""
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
		Me.cmdPdf.Location = New System.Drawing.Point(36, 290)
		Me.cmdPdf.Name = "cmdPdf"
		Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
		Me.cmdPdf.TabIndex = 179
		Me.cmdPdf.Tag = ""
		Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
		Me.cmdPdf.ToolTipText = ""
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
		Me.cmdExcel.Location = New System.Drawing.Point(61, 290)
		Me.cmdExcel.Name = "cmdExcel"
		Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
		Me.cmdExcel.TabIndex = 180
		Me.cmdExcel.Tag = ""
		Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
		Me.cmdExcel.ToolTipText = ""
		'
		'cmdAnnuler
		'
		Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdAnnuler.CommandArgument = Nothing
		Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdAnnuler.Location = New System.Drawing.Point(649, 612)
		Me.cmdAnnuler.Name = "cmdAnnuler"
		Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
		Me.cmdAnnuler.Size = New System.Drawing.Size(90, 35)
		Me.cmdAnnuler.TabIndex = 5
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
		Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdActualiser.Location = New System.Drawing.Point(449, 53)
		Me.cmdActualiser.Name = "cmdActualiser"
		Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdActualiser.Picture_File = Nothing
		Me.cmdActualiser.Size = New System.Drawing.Size(85, 20)
		Me.cmdActualiser.TabIndex = 2
		Me.cmdActualiser.Texte = "Actualiser"
		Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
		Me.cmdActualiser.ToolTipText = Nothing
		'
		'AllarexGroupBox1
		'
		Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AllarexGroupBox1.AutoSize = True
		Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox1.Controls.Add(Me.Chart)
		Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 407)
		Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
		Me.AllarexGroupBox1.Nom = ""
		Me.AllarexGroupBox1.Size = New System.Drawing.Size(739, 195)
		Me.AllarexGroupBox1.TabIndex = 269
		'
		'Chart
		'
		Me.Chart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Chart.BackColor = System.Drawing.Color.White
		Me.Chart.ContextMenuStrip = Me.ctxGraph
		Me.Chart.Interaction.RotateData = "AxesAll;None;Left"
		Me.Chart.Interaction.ScaleData = "AxesAll;Control;Left"
		Me.Chart.Interaction.TranslationData = "AxesAll;Shift;Left"
		Me.Chart.Interaction.ZoomData = "AxesAll;Alt;Left"
		Me.Chart.Location = New System.Drawing.Point(12, 10)
		Me.Chart.Name = "Chart"
		Me.Chart.PropBag = resources.GetString("Chart.PropBag")
		Me.Chart.Size = New System.Drawing.Size(717, 173)
		Me.Chart.TabIndex = 0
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
		'AllarexGroupBox2
		'
		Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.AllarexGroupBox2.AutoSize = True
		Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox2.Controls.Add(Me.TabCA)
		Me.AllarexGroupBox2.Controls.Add(Me.cmdImprimerCA)
		Me.AllarexGroupBox2.Controls.Add(Me.cmdExcel)
		Me.AllarexGroupBox2.Controls.Add(Me.cmdPdf)
		Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox2.Location = New System.Drawing.Point(3, 79)
		Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
		Me.AllarexGroupBox2.Nom = ""
		Me.AllarexGroupBox2.Size = New System.Drawing.Size(736, 322)
		Me.AllarexGroupBox2.TabIndex = 270
		'
		'cldDATE_Fin
		'
		Me.cldDATE_Fin.CustomFormat = "MMMM yyyy"
		Me.cldDATE_Fin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.cldDATE_Fin.Location = New System.Drawing.Point(316, 53)
		Me.cldDATE_Fin.Name = "cldDATE_Fin"
		Me.cldDATE_Fin.Size = New System.Drawing.Size(127, 20)
		Me.cldDATE_Fin.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(251, 53)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(59, 20)
		Me.Label1.TabIndex = 272
		Me.Label1.Text = "Jusqu'à  :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmSTATS_CA_Comparatif
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.cmdAnnuler
		Me.ClientSize = New System.Drawing.Size(743, 652)
		Me.Controls.Add(Me.PictureBox5)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cldDATE_Fin)
		Me.Controls.Add(Me.lblTitre)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.PictureBox6)
		Me.Controls.Add(Me.PictureBox7)
		Me.Controls.Add(Me.cmdAnnuler)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.cmdActualiser)
		Me.Controls.Add(Me.AllarexGroupBox1)
		Me.Controls.Add(Me.cldDATE_Debut)
		Me.Controls.Add(Me.AllarexGroupBox2)
		Me.Controls.Add(Me.PictureBox2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MinimizeBox = False
		Me.Name = "frmSTATS_CA_Comparatif"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Comparatif du Chiffre d'affaires HT par rapport à N-1"
		CType(Me.TabCA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AllarexGroupBox1.ResumeLayout(False)
		Me.AllarexGroupBox1.PerformLayout()
		CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ctxGraph.ResumeLayout(False)
		Me.AllarexGroupBox2.ResumeLayout(False)
		Me.AllarexGroupBox2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents cmdActualiser As AllarexBoutonXP
	Friend WithEvents cmdAnnuler As AllarexBoutonXP
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents cldDATE_Debut As System.Windows.Forms.DateTimePicker
	Friend WithEvents TabCA As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents cmdExcel As AllarexBoutonPopup
	Friend WithEvents cmdPdf As AllarexBoutonPopup
	Friend WithEvents cmdImprimerCA As AllarexBoutonPopup
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents Chart As C1.Win.C1Chart.C1Chart
    Friend WithEvents cldDATE_Fin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctxGraph As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdCHART_Imprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Pdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Image As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Zoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
#End Region 
End Class
