<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFRS_Fact_Gestion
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFRS_Fact_Gestion))
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.TabFRS_Fact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe5 = New PrileTor.AllarexLoupe()
        Me.cldFin = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cldDebut = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdModifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdAjouter = New PrileTor.AllarexBoutonPopup()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdSupprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdFRS = New System.Windows.Forms.LinkLabel()
        CType(Me.TabFRS_Fact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(67, 99)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 170
        '
        'TabFRS_Fact
        '
        Me.TabFRS_Fact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFRS_Fact.AutoClipboard = True
        Me.TabFRS_Fact.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabFRS_Fact.BackColor = System.Drawing.Color.White
        Me.TabFRS_Fact.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabFRS_Fact.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabFRS_Fact.BackColorFixed = System.Drawing.Color.Silver
        Me.TabFRS_Fact.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabFRS_Fact.Cols = 6
        Me.TabFRS_Fact.ColumnInfo = resources.GetString("TabFRS_Fact.ColumnInfo")
        Me.TabFRS_Fact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabFRS_Fact.ExtendLastCol = True
        Me.TabFRS_Fact.FixedCols = 0
        Me.TabFRS_Fact.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabFRS_Fact.ForeColor = System.Drawing.Color.Black
        Me.TabFRS_Fact.ForeColorFixed = System.Drawing.Color.Black
        Me.TabFRS_Fact.ForeColorSel = System.Drawing.Color.White
        Me.TabFRS_Fact.GridColor = System.Drawing.Color.Silver
        Me.TabFRS_Fact.GridColorFixed = System.Drawing.Color.Black
        Me.TabFRS_Fact.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabFRS_Fact.Location = New System.Drawing.Point(8, 96)
        Me.TabFRS_Fact.Name = "TabFRS_Fact"
        Me.TabFRS_Fact.NodeClosedPicture = Nothing
        Me.TabFRS_Fact.NodeOpenPicture = Nothing
        Me.TabFRS_Fact.OutlineCol = -1
        Me.TabFRS_Fact.Rows = 1
        Me.TabFRS_Fact.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFRS_Fact.Size = New System.Drawing.Size(712, 322)
        Me.TabFRS_Fact.StyleInfo = resources.GetString("TabFRS_Fact.StyleInfo")
        Me.TabFRS_Fact.TabIndex = 169
        Me.TabFRS_Fact.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(185, 99)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 171
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(281, 99)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 172
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(728, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 166
        Me.PictureBox5.TabStop = False
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(640, 464)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 163
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(608, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(120, 24)
        Me.lblTitre.TabIndex = 165
        Me.lblTitre.Text = "Factures fournisseurs"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(594, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 164
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(384, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 162
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 456)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(736, 48)
        Me.PictureBox1.TabIndex = 160
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(736, 32)
        Me.PictureBox2.TabIndex = 161
        Me.PictureBox2.TabStop = False
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 4
        Me.AllarexLoupe4.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(522, 99)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe4.TabIndex = 173
        '
        'AllarexLoupe5
        '
        Me.AllarexLoupe5.a_Col = 5
        Me.AllarexLoupe5.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe5.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe5.Location = New System.Drawing.Point(686, 99)
        Me.AllarexLoupe5.Name = "AllarexLoupe5"
        Me.AllarexLoupe5.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe5.TabIndex = 174
        '
        'cldFin
        '
        Me.cldFin.CalendarMonthBackground = System.Drawing.Color.White
        Me.cldFin.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldFin.CalendarTitleForeColor = System.Drawing.Color.White
        Me.cldFin.CalendarTrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldFin.CustomFormat = "dd/MM/yyyy"
        Me.cldFin.Location = New System.Drawing.Point(341, 42)
        Me.cldFin.Name = "cldFin"
        Me.cldFin.Size = New System.Drawing.Size(170, 20)
        Me.cldFin.TabIndex = 178
        Me.cldFin.Value = New Date(2005, 7, 8, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(312, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 20)
        Me.Label12.TabIndex = 177
        Me.Label12.Text = "au"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDebut
        '
        Me.cldDebut.CalendarMonthBackground = System.Drawing.Color.White
        Me.cldDebut.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldDebut.CalendarTitleForeColor = System.Drawing.Color.White
        Me.cldDebut.CalendarTrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldDebut.CustomFormat = "dd/MM/yyyy"
        Me.cldDebut.Location = New System.Drawing.Point(136, 42)
        Me.cldDebut.Name = "cldDebut"
        Me.cldDebut.Size = New System.Drawing.Size(170, 20)
        Me.cldDebut.TabIndex = 176
        Me.cldDebut.Value = New Date(2005, 7, 8, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 20)
        Me.Label13.TabIndex = 175
        Me.Label13.Text = "Afficher les factures du"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Location = New System.Drawing.Point(408, 426)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(308, 20)
        Me.lblTotal.TabIndex = 181
        Me.lblTotal.Text = "<>"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.cmdExcel.Location = New System.Drawing.Point(140, 426)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 184
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter la liste des factures au format Excel (XLS)")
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
        Me.cmdPdf.Location = New System.Drawing.Point(164, 426)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 183
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter la liste des factures au format Acrobat Reader (PDF)")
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
        Me.cmdImprimer.Location = New System.Drawing.Point(116, 426)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 182
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer la liste des factures")
        Me.cmdImprimer.ToolTipText = "Imprimer le tableau"
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdModifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdModifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdModifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.ImageBouton = CType(resources.GetObject("cmdModifier.ImageBouton"), System.Drawing.Image)
        Me.cmdModifier.Location = New System.Drawing.Point(32, 426)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdModifier.TabIndex = 187
        Me.cmdModifier.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdModifier, "Modifier la facture sélectionnée")
        Me.cmdModifier.ToolTipText = ""
        '
        'cmdAjouter
        '
        Me.cmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAjouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdAjouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdAjouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdAjouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter.ImageBouton = CType(resources.GetObject("cmdAjouter.ImageBouton"), System.Drawing.Image)
        Me.cmdAjouter.Location = New System.Drawing.Point(8, 426)
        Me.cmdAjouter.Name = "cmdAjouter"
        Me.cmdAjouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdAjouter.TabIndex = 185
        Me.cmdAjouter.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdAjouter, "Ajouter une facture fournisseur")
        Me.cmdAjouter.ToolTipText = ""
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdSupprimer
        '
        Me.cmdSupprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSupprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdSupprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdSupprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSupprimer.ImageBouton = CType(resources.GetObject("cmdSupprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdSupprimer.Location = New System.Drawing.Point(59, 426)
        Me.cmdSupprimer.Name = "cmdSupprimer"
        Me.cmdSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdSupprimer.TabIndex = 188
        Me.cmdSupprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdSupprimer, "Supprimer la facture sélectionnée")
        Me.cmdSupprimer.ToolTipText = ""
        '
        'cmdFRS
        '
        Me.cmdFRS.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdFRS.AutoEllipsis = True
        Me.cmdFRS.LinkColor = System.Drawing.Color.Navy
        Me.cmdFRS.Location = New System.Drawing.Point(133, 65)
        Me.cmdFRS.Name = "cmdFRS"
        Me.cmdFRS.Size = New System.Drawing.Size(587, 20)
        Me.cmdFRS.TabIndex = 189
        Me.cmdFRS.TabStop = True
        Me.cmdFRS.Tag = "-1"
        Me.cmdFRS.Text = "De tous les fournisseurs"
        Me.cmdFRS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFRS.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'frmFRS_Fact_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(728, 501)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.AllarexLoupe5)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.cmdFRS)
        Me.Controls.Add(Me.cmdSupprimer)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.cmdAjouter)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.cldFin)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cldDebut)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TabFRS_Fact)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmFRS_Fact_Gestion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Factures fournisseurs"
        CType(Me.TabFRS_Fact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe5 As PrileTor.AllarexLoupe
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cldFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents cldDebut As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabFRS_Fact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdSupprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdFRS As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAjouter As PrileTor.AllarexBoutonPopup
End Class
