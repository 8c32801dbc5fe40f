<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHISTORIQUE_Gestion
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

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cldFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents cldDebut As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents LoupeHISTORIQUE_04 As PrileTor.AllarexLoupe
    Friend WithEvents TabHISTORIQUE As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents LoupeHISTORIQUE_02 As PrileTor.AllarexLoupe
    Friend WithEvents LoupeHISTORIQUE_03 As PrileTor.AllarexLoupe
    Friend WithEvents LoupeHISTORIQUE_05 As PrileTor.AllarexLoupe
    Friend WithEvents LoupeHISTORIQUE_01 As PrileTor.AllarexLoupe
    Friend WithEvents ctxMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmdHISTORIQUE_HASH_Check As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHISTORIQUE_Gestion))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cldFin = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cldDebut = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.LoupeHISTORIQUE_04 = New PrileTor.AllarexLoupe()
        Me.TabHISTORIQUE = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmdHISTORIQUE_HASH_Check = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoupeHISTORIQUE_01 = New PrileTor.AllarexLoupe()
        Me.LoupeHISTORIQUE_03 = New PrileTor.AllarexLoupe()
        Me.LoupeHISTORIQUE_05 = New PrileTor.AllarexLoupe()
        Me.LoupeHISTORIQUE_02 = New PrileTor.AllarexLoupe()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabHISTORIQUE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(959, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 166
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(814, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(145, 24)
        Me.lblTitre.TabIndex = 165
        Me.lblTitre.Text = "Historique des écritures"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(800, 8)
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
        Me.PictureBox1.Location = New System.Drawing.Point(0, 550)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(967, 48)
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
        Me.PictureBox2.Size = New System.Drawing.Size(967, 32)
        Me.PictureBox2.TabIndex = 161
        Me.PictureBox2.TabStop = False
        '
        'cldFin
        '
        Me.cldFin.CalendarMonthBackground = System.Drawing.Color.White
        Me.cldFin.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldFin.CalendarTitleForeColor = System.Drawing.Color.White
        Me.cldFin.CalendarTrailingForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cldFin.CustomFormat = "dd/MM/yyyy"
        Me.cldFin.Location = New System.Drawing.Point(315, 43)
        Me.cldFin.Name = "cldFin"
        Me.cldFin.Size = New System.Drawing.Size(170, 20)
        Me.cldFin.TabIndex = 178
        Me.cldFin.Value = New Date(2005, 7, 8, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(290, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 20)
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
        Me.cldDebut.Location = New System.Drawing.Point(114, 43)
        Me.cldDebut.Name = "cldDebut"
        Me.cldDebut.Size = New System.Drawing.Size(170, 20)
        Me.cldDebut.TabIndex = 176
        Me.cldDebut.Value = New Date(2005, 7, 8, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 20)
        Me.Label13.TabIndex = 175
        Me.Label13.Text = "Période du "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cmdExcel.Location = New System.Drawing.Point(32, 524)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 184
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
        Me.cmdPdf.Location = New System.Drawing.Point(56, 524)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 183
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
        Me.cmdImprimer.Location = New System.Drawing.Point(8, 524)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 182
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = ""
        '
        'LoupeHISTORIQUE_04
        '
        Me.LoupeHISTORIQUE_04.a_Col = 6
        Me.LoupeHISTORIQUE_04.a_Tab = Me.TabHISTORIQUE
        Me.LoupeHISTORIQUE_04.BackColor = System.Drawing.Color.Silver
        Me.LoupeHISTORIQUE_04.Location = New System.Drawing.Point(718, 72)
        Me.LoupeHISTORIQUE_04.Name = "LoupeHISTORIQUE_04"
        Me.LoupeHISTORIQUE_04.Size = New System.Drawing.Size(14, 13)
        Me.LoupeHISTORIQUE_04.TabIndex = 189
        '
        'TabHISTORIQUE
        '
        Me.TabHISTORIQUE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabHISTORIQUE.AutoClipboard = True
        Me.TabHISTORIQUE.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabHISTORIQUE.BackColor = System.Drawing.Color.White
        Me.TabHISTORIQUE.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabHISTORIQUE.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabHISTORIQUE.BackColorFixed = System.Drawing.Color.Silver
        Me.TabHISTORIQUE.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabHISTORIQUE.Cols = 8
        Me.TabHISTORIQUE.ColumnInfo = resources.GetString("TabHISTORIQUE.ColumnInfo")
        Me.TabHISTORIQUE.ContextMenuStrip = Me.ctxMenu
        Me.TabHISTORIQUE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabHISTORIQUE.ExtendLastCol = True
        Me.TabHISTORIQUE.FixedCols = 3
        Me.TabHISTORIQUE.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabHISTORIQUE.ForeColor = System.Drawing.Color.Black
        Me.TabHISTORIQUE.ForeColorFixed = System.Drawing.Color.Black
        Me.TabHISTORIQUE.ForeColorSel = System.Drawing.Color.White
        Me.TabHISTORIQUE.GridColor = System.Drawing.Color.Silver
        Me.TabHISTORIQUE.GridColorFixed = System.Drawing.Color.Black
        Me.TabHISTORIQUE.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabHISTORIQUE.Location = New System.Drawing.Point(8, 69)
        Me.TabHISTORIQUE.Name = "TabHISTORIQUE"
        Me.TabHISTORIQUE.NodeClosedPicture = Nothing
        Me.TabHISTORIQUE.NodeOpenPicture = Nothing
        Me.TabHISTORIQUE.OutlineCol = -1
        Me.TabHISTORIQUE.Rows = 1
        Me.TabHISTORIQUE.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabHISTORIQUE.Size = New System.Drawing.Size(943, 449)
        Me.TabHISTORIQUE.StyleInfo = resources.GetString("TabHISTORIQUE.StyleInfo")
        Me.TabHISTORIQUE.TabIndex = 185
        Me.TabHISTORIQUE.TreeColor = System.Drawing.Color.DarkGray
        '
        'ctxMenu
        '
        Me.ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdHISTORIQUE_HASH_Check})
        Me.ctxMenu.Name = "ctxMenu"
        Me.ctxMenu.Size = New System.Drawing.Size(230, 26)
        '
        'cmdHISTORIQUE_HASH_Check
        '
        Me.cmdHISTORIQUE_HASH_Check.Name = "cmdHISTORIQUE_HASH_Check"
        Me.cmdHISTORIQUE_HASH_Check.Size = New System.Drawing.Size(229, 22)
        Me.cmdHISTORIQUE_HASH_Check.Text = "Vérifier l'intégrité de l'écriture"
        '
        'LoupeHISTORIQUE_01
        '
        Me.LoupeHISTORIQUE_01.a_Col = 3
        Me.LoupeHISTORIQUE_01.a_Tab = Me.TabHISTORIQUE
        Me.LoupeHISTORIQUE_01.BackColor = System.Drawing.Color.Silver
        Me.LoupeHISTORIQUE_01.Location = New System.Drawing.Point(148, 72)
        Me.LoupeHISTORIQUE_01.Name = "LoupeHISTORIQUE_01"
        Me.LoupeHISTORIQUE_01.Size = New System.Drawing.Size(14, 13)
        Me.LoupeHISTORIQUE_01.TabIndex = 186
        '
        'LoupeHISTORIQUE_03
        '
        Me.LoupeHISTORIQUE_03.a_Col = 5
        Me.LoupeHISTORIQUE_03.a_Tab = Me.TabHISTORIQUE
        Me.LoupeHISTORIQUE_03.BackColor = System.Drawing.Color.Silver
        Me.LoupeHISTORIQUE_03.Location = New System.Drawing.Point(598, 72)
        Me.LoupeHISTORIQUE_03.Name = "LoupeHISTORIQUE_03"
        Me.LoupeHISTORIQUE_03.Size = New System.Drawing.Size(14, 13)
        Me.LoupeHISTORIQUE_03.TabIndex = 188
        '
        'LoupeHISTORIQUE_05
        '
        Me.LoupeHISTORIQUE_05.a_Col = 7
        Me.LoupeHISTORIQUE_05.a_Tab = Me.TabHISTORIQUE
        Me.LoupeHISTORIQUE_05.BackColor = System.Drawing.Color.Silver
        Me.LoupeHISTORIQUE_05.Location = New System.Drawing.Point(867, 72)
        Me.LoupeHISTORIQUE_05.Name = "LoupeHISTORIQUE_05"
        Me.LoupeHISTORIQUE_05.Size = New System.Drawing.Size(14, 13)
        Me.LoupeHISTORIQUE_05.TabIndex = 190
        '
        'LoupeHISTORIQUE_02
        '
        Me.LoupeHISTORIQUE_02.a_Col = 4
        Me.LoupeHISTORIQUE_02.a_Tab = Me.TabHISTORIQUE
        Me.LoupeHISTORIQUE_02.BackColor = System.Drawing.Color.Silver
        Me.LoupeHISTORIQUE_02.Location = New System.Drawing.Point(248, 72)
        Me.LoupeHISTORIQUE_02.Name = "LoupeHISTORIQUE_02"
        Me.LoupeHISTORIQUE_02.Size = New System.Drawing.Size(14, 13)
        Me.LoupeHISTORIQUE_02.TabIndex = 187
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(871, 558)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 163
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'frmHISTORIQUE_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(959, 595)
        Me.Controls.Add(Me.LoupeHISTORIQUE_02)
        Me.Controls.Add(Me.LoupeHISTORIQUE_01)
        Me.Controls.Add(Me.LoupeHISTORIQUE_03)
        Me.Controls.Add(Me.LoupeHISTORIQUE_05)
        Me.Controls.Add(Me.LoupeHISTORIQUE_04)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.cldFin)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cldDebut)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabHISTORIQUE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmHISTORIQUE_Gestion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Historique des écritures"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabHISTORIQUE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
