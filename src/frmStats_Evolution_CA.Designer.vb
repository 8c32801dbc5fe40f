<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStats_Evolution_CA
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStats_Evolution_CA))
        Me.cmbPeriodicite = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cldDateDebut = New System.Windows.Forms.DateTimePicker()
        Me.cldDateFin = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabCA = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdImprimerCA = New AllarexBoutonPopup()
        Me.cmdPdf = New AllarexBoutonPopup()
        Me.cmdExcel = New AllarexBoutonPopup()
        Me.AllarexGroupBox4 = New PrileTor.AllarexGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTOTAL_Resultat = New System.Windows.Forms.Label()
        Me.lblTOTAL_Charge = New System.Windows.Forms.Label()
        Me.lblTOTAL_Produit = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.AllarexGroupBox3 = New PrileTor.AllarexGroupBox()
        Me.lblAVG_Charge = New System.Windows.Forms.Label()
        Me.lblAVG_Produit = New System.Windows.Forms.Label()
        Me.lblAVG_Resultat = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.cmdActualiser = New AllarexBoutonXP()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Chart = New C1.Win.C1Chart.C1Chart()
        Me.ctxGraph = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdCHART_Zoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCHART_Imprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCHART_Pdf = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCHART_Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
        CType(Me.TabCA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox4.SuspendLayout()
        Me.AllarexGroupBox3.SuspendLayout()
        Me.AllarexGroupBox1.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxGraph.SuspendLayout()
        Me.AllarexGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbPeriodicite
        '
        Me.cmbPeriodicite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodicite.Items.AddRange(New Object() {"Mensuel", "Journalier"})
        Me.cmbPeriodicite.Location = New System.Drawing.Point(552, 50)
        Me.cmbPeriodicite.Name = "cmbPeriodicite"
        Me.cmbPeriodicite.Size = New System.Drawing.Size(121, 21)
        Me.cmbPeriodicite.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(481, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Périodicité :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDateDebut
        '
        Me.cldDateDebut.Location = New System.Drawing.Point(39, 51)
        Me.cldDateDebut.Name = "cldDateDebut"
        Me.cldDateDebut.Size = New System.Drawing.Size(200, 20)
        Me.cldDateDebut.TabIndex = 4
        '
        'cldDateFin
        '
        Me.cldDateFin.Location = New System.Drawing.Point(275, 51)
        Me.cldDateFin.Name = "cldDateFin"
        Me.cldDateFin.Size = New System.Drawing.Size(200, 20)
        Me.cldDateFin.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(245, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "au"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Du"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabCA
        '
        Me.TabCA.AllowDelete = True
        Me.TabCA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCA.AutoClipboard = True
        Me.TabCA.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabCA.Cols = 4
        Me.TabCA.ColumnInfo = resources.GetString("TabCA.ColumnInfo")
        Me.TabCA.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabCA.ExtendLastCol = True
        Me.TabCA.FixedCols = 0
        Me.TabCA.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabCA.GridColorFixed = System.Drawing.Color.Black
        Me.TabCA.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabCA.Location = New System.Drawing.Point(10, 10)
        Me.TabCA.Name = "TabCA"
        Me.TabCA.NodeClosedPicture = Nothing
        Me.TabCA.NodeOpenPicture = Nothing
        Me.TabCA.OutlineCol = -1
        Me.TabCA.Rows = 1
        Me.TabCA.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabCA.Size = New System.Drawing.Size(327, 287)
        Me.TabCA.StyleInfo = resources.GetString("TabCA.StyleInfo")
        Me.TabCA.TabIndex = 176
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
        Me.PictureBox5.Size = New System.Drawing.Size(884, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 267
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(746, 15)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(128, 25)
        Me.lblTitre.TabIndex = 266
        Me.lblTitre.Text = "Chiffre d'affaires"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(732, 15)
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
        Me.PictureBox7.Size = New System.Drawing.Size(1004, 40)
        Me.PictureBox7.TabIndex = 268
        Me.PictureBox7.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-5, 519)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(871, 48)
        Me.PictureBox2.TabIndex = 271
        Me.PictureBox2.TabStop = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdImprimerCA
        '
        Me.cmdImprimerCA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimerCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimerCA.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimerCA.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimerCA.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimerCA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimerCA.ImageBouton = CType(resources.GetObject("cmdImprimerCA.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimerCA.Location = New System.Drawing.Point(10, 303)
        Me.cmdImprimerCA.Name = "cmdImprimerCA"
        Me.cmdImprimerCA.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimerCA.TabIndex = 178
        Me.cmdImprimerCA.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimerCA, "Imprimer le listing")
        Me.cmdImprimerCA.ToolTipText = ""
        '
        'cmdPdf
        '
        Me.cmdPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(35, 303)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 179
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(60, 303)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 180
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = ""
        '
        'AllarexGroupBox4
        '
        Me.AllarexGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox4.AutoSize = True
        Me.AllarexGroupBox4.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox4.Controls.Add(Me.Label7)
        Me.AllarexGroupBox4.Controls.Add(Me.Label8)
        Me.AllarexGroupBox4.Controls.Add(Me.Label9)
        Me.AllarexGroupBox4.Controls.Add(Me.lblTOTAL_Resultat)
        Me.AllarexGroupBox4.Controls.Add(Me.lblTOTAL_Charge)
        Me.AllarexGroupBox4.Controls.Add(Me.lblTOTAL_Produit)
        Me.AllarexGroupBox4.Controls.Add(Me.Label10)
        Me.AllarexGroupBox4.Controls.Add(Me.Label11)
        Me.AllarexGroupBox4.Controls.Add(Me.Label12)
        Me.AllarexGroupBox4.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox4.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox4.Location = New System.Drawing.Point(683, 426)
        Me.AllarexGroupBox4.Name = "AllarexGroupBox4"
        Me.AllarexGroupBox4.Nom = "Total : "
        Me.AllarexGroupBox4.Size = New System.Drawing.Size(180, 89)
        Me.AllarexGroupBox4.TabIndex = 273
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(11, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 20)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Produits :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(11, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Charges :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(11, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 20)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Résultats :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTOTAL_Resultat
        '
        Me.lblTOTAL_Resultat.BackColor = System.Drawing.Color.White
        Me.lblTOTAL_Resultat.Location = New System.Drawing.Point(80, 54)
        Me.lblTOTAL_Resultat.Name = "lblTOTAL_Resultat"
        Me.lblTOTAL_Resultat.Size = New System.Drawing.Size(90, 20)
        Me.lblTOTAL_Resultat.TabIndex = 6
        Me.lblTOTAL_Resultat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTOTAL_Charge
        '
        Me.lblTOTAL_Charge.BackColor = System.Drawing.Color.White
        Me.lblTOTAL_Charge.Location = New System.Drawing.Point(80, 34)
        Me.lblTOTAL_Charge.Name = "lblTOTAL_Charge"
        Me.lblTOTAL_Charge.Size = New System.Drawing.Size(90, 20)
        Me.lblTOTAL_Charge.TabIndex = 5
        Me.lblTOTAL_Charge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTOTAL_Produit
        '
        Me.lblTOTAL_Produit.BackColor = System.Drawing.Color.White
        Me.lblTOTAL_Produit.Location = New System.Drawing.Point(80, 15)
        Me.lblTOTAL_Produit.Name = "lblTOTAL_Produit"
        Me.lblTOTAL_Produit.Size = New System.Drawing.Size(90, 20)
        Me.lblTOTAL_Produit.TabIndex = 4
        Me.lblTOTAL_Produit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 1
        '
        'AllarexGroupBox3
        '
        Me.AllarexGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox3.AutoSize = True
        Me.AllarexGroupBox3.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox3.Controls.Add(Me.lblAVG_Charge)
        Me.AllarexGroupBox3.Controls.Add(Me.lblAVG_Produit)
        Me.AllarexGroupBox3.Controls.Add(Me.lblAVG_Resultat)
        Me.AllarexGroupBox3.Controls.Add(Me.Label4)
        Me.AllarexGroupBox3.Controls.Add(Me.Label5)
        Me.AllarexGroupBox3.Controls.Add(Me.Label6)
        Me.AllarexGroupBox3.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox3.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox3.Location = New System.Drawing.Point(520, 426)
        Me.AllarexGroupBox3.Name = "AllarexGroupBox3"
        Me.AllarexGroupBox3.Nom = "Moyenne : "
        Me.AllarexGroupBox3.Size = New System.Drawing.Size(164, 89)
        Me.AllarexGroupBox3.TabIndex = 272
        '
        'lblAVG_Charge
        '
        Me.lblAVG_Charge.BackColor = System.Drawing.Color.White
        Me.lblAVG_Charge.Location = New System.Drawing.Point(76, 35)
        Me.lblAVG_Charge.Name = "lblAVG_Charge"
        Me.lblAVG_Charge.Size = New System.Drawing.Size(81, 20)
        Me.lblAVG_Charge.TabIndex = 5
        Me.lblAVG_Charge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAVG_Produit
        '
        Me.lblAVG_Produit.BackColor = System.Drawing.Color.White
        Me.lblAVG_Produit.Location = New System.Drawing.Point(76, 15)
        Me.lblAVG_Produit.Name = "lblAVG_Produit"
        Me.lblAVG_Produit.Size = New System.Drawing.Size(81, 20)
        Me.lblAVG_Produit.TabIndex = 4
        Me.lblAVG_Produit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAVG_Resultat
        '
        Me.lblAVG_Resultat.BackColor = System.Drawing.Color.White
        Me.lblAVG_Resultat.Location = New System.Drawing.Point(76, 54)
        Me.lblAVG_Resultat.Name = "lblAVG_Resultat"
        Me.lblAVG_Resultat.Size = New System.Drawing.Size(81, 20)
        Me.lblAVG_Resultat.TabIndex = 6
        Me.lblAVG_Resultat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(9, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Produits :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(9, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Charges :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(9, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Résultats :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(771, 524)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(90, 35)
        Me.cmdAnnuler.TabIndex = 170
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'cmdActualiser
        '
        Me.cmdActualiser.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdActualiser.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdActualiser.CommandArgument = Nothing
        Me.cmdActualiser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdActualiser.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdActualiser.Location = New System.Drawing.Point(679, 49)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdActualiser.Picture_File = Nothing
        Me.cmdActualiser.Size = New System.Drawing.Size(85, 20)
        Me.cmdActualiser.TabIndex = 7
        Me.cmdActualiser.Texte = "Actualiser"
        Me.cmdActualiser.TexteAlign = AllarexBoutonXP.eTexteAlign.Centrer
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
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 80)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(517, 434)
        Me.AllarexGroupBox1.TabIndex = 269
        '
        'Chart
        '
        Me.Chart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart.BackColor = System.Drawing.Color.White
        Me.Chart.ContextMenuStrip = Me.ctxGraph
        Me.Chart.Location = New System.Drawing.Point(12, 10)
        Me.Chart.Name = "Chart"
        Me.Chart.PropBag = resources.GetString("Chart.PropBag")
        Me.Chart.Size = New System.Drawing.Size(455, 408)
        Me.Chart.TabIndex = 1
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
        Me.AllarexGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.cmdImprimerCA)
        Me.AllarexGroupBox2.Controls.Add(Me.TabCA)
        Me.AllarexGroupBox2.Controls.Add(Me.cmdPdf)
        Me.AllarexGroupBox2.Controls.Add(Me.cmdExcel)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(520, 80)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = ""
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(346, 340)
        Me.AllarexGroupBox2.TabIndex = 270
        '
        'frmStats_Evolution_CA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(865, 564)
        Me.Controls.Add(Me.AllarexGroupBox3)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdActualiser)
        Me.Controls.Add(Me.cldDateDebut)
        Me.Controls.Add(Me.cldDateFin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.cmbPeriodicite)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AllarexGroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmStats_Evolution_CA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Evolution du Chiffre d'affaires HT"
        CType(Me.TabCA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox4.ResumeLayout(False)
        Me.AllarexGroupBox4.PerformLayout()
        Me.AllarexGroupBox3.ResumeLayout(False)
        Me.AllarexGroupBox3.PerformLayout()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxGraph.ResumeLayout(False)
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdActualiser As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPeriodicite As System.Windows.Forms.ComboBox
    Friend WithEvents cldDateDebut As System.Windows.Forms.DateTimePicker
    Friend WithEvents cldDateFin As System.Windows.Forms.DateTimePicker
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
    Friend WithEvents AllarexGroupBox3 As PrileTor.AllarexGroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblAVG_Resultat As System.Windows.Forms.Label
    Friend WithEvents lblAVG_Charge As System.Windows.Forms.Label
    Friend WithEvents lblAVG_Produit As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox4 As PrileTor.AllarexGroupBox
    Friend WithEvents lblTOTAL_Resultat As System.Windows.Forms.Label
    Friend WithEvents lblTOTAL_Charge As System.Windows.Forms.Label
    Friend WithEvents lblTOTAL_Produit As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Chart As C1.Win.C1Chart.C1Chart
    Friend WithEvents ctxGraph As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdCHART_Zoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCHART_Imprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Pdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCHART_Image As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
