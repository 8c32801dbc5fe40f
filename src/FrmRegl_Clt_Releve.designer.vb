<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegl_Clt_Releve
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

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cmdExcel As AllarexBoutonPopup
    Friend WithEvents cmdPdf As AllarexBoutonPopup
    Friend WithEvents cmdImprimer As AllarexBoutonPopup
    Friend WithEvents TabREGL As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents LoupeRegl_02 As AllarexLoupe
    Friend WithEvents LoupeRegl_03 As AllarexLoupe
    Friend WithEvents LoupeRegl_01 As AllarexLoupe
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdDOC_PDF As AllarexBoutonPopup
    Friend WithEvents cmdDOC_Imprimer As AllarexBoutonPopup
    Friend WithEvents cmdReleve_Liste_Imprimer As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDOC_Imprimer_Selection As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRegl_Clt_Releve))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdDOC_PDF = New PrileTor.AllarexBoutonPopup()
        Me.cmdDOC_Imprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdReleve_Liste_Imprimer = New System.Windows.Forms.LinkLabel()
        Me.cmdDOC_Imprimer_Selection = New System.Windows.Forms.LinkLabel()
        Me.LoupeRegl_02 = New PrileTor.AllarexLoupe()
        Me.TabREGL = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.LoupeRegl_01 = New PrileTor.AllarexLoupe()
        Me.LoupeRegl_03 = New PrileTor.AllarexLoupe()
        Me.cmdClient = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabREGL, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PictureBox5.Size = New System.Drawing.Size(765, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 166
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(645, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(120, 24)
        Me.lblTitre.TabIndex = 165
        Me.lblTitre.Text = "Relevé client"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(631, 8)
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
        Me.PictureBox1.Size = New System.Drawing.Size(773, 48)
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
        Me.PictureBox2.Size = New System.Drawing.Size(773, 32)
        Me.PictureBox2.TabIndex = 161
        Me.PictureBox2.TabStop = False
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(617, 431)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(136, 16)
        Me.lblTotal.TabIndex = 181
        Me.lblTotal.Text = "<>"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(501, 431)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "Solde : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdDOC_PDF
        '
        Me.cmdDOC_PDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDOC_PDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDOC_PDF.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdDOC_PDF.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdDOC_PDF.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdDOC_PDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDOC_PDF.ImageBouton = CType(resources.GetObject("cmdDOC_PDF.ImageBouton"), System.Drawing.Image)
        Me.cmdDOC_PDF.Location = New System.Drawing.Point(248, 430)
        Me.cmdDOC_PDF.Name = "cmdDOC_PDF"
        Me.cmdDOC_PDF.Size = New System.Drawing.Size(18, 18)
        Me.cmdDOC_PDF.TabIndex = 195
        Me.cmdDOC_PDF.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdDOC_PDF, "Exporter le document au format Acrobat Reader (PDF)")
        Me.cmdDOC_PDF.ToolTipText = ""
        '
        'cmdDOC_Imprimer
        '
        Me.cmdDOC_Imprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDOC_Imprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDOC_Imprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdDOC_Imprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdDOC_Imprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdDOC_Imprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDOC_Imprimer.ImageBouton = CType(resources.GetObject("cmdDOC_Imprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdDOC_Imprimer.Location = New System.Drawing.Point(222, 430)
        Me.cmdDOC_Imprimer.Name = "cmdDOC_Imprimer"
        Me.cmdDOC_Imprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdDOC_Imprimer.TabIndex = 194
        Me.cmdDOC_Imprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdDOC_Imprimer, "Imprimer le document")
        Me.cmdDOC_Imprimer.ToolTipText = ""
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
        Me.cmdExcel.Location = New System.Drawing.Point(32, 432)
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
        Me.cmdPdf.Location = New System.Drawing.Point(56, 432)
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
        Me.cmdImprimer.Location = New System.Drawing.Point(8, 432)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 182
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = "Imprimer le tableau"
        '
        'cmdReleve_Liste_Imprimer
        '
        Me.cmdReleve_Liste_Imprimer.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdReleve_Liste_Imprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReleve_Liste_Imprimer.LinkColor = System.Drawing.Color.Black
        Me.cmdReleve_Liste_Imprimer.Location = New System.Drawing.Point(80, 431)
        Me.cmdReleve_Liste_Imprimer.Name = "cmdReleve_Liste_Imprimer"
        Me.cmdReleve_Liste_Imprimer.Size = New System.Drawing.Size(121, 20)
        Me.cmdReleve_Liste_Imprimer.TabIndex = 197
        Me.cmdReleve_Liste_Imprimer.TabStop = True
        Me.cmdReleve_Liste_Imprimer.Text = "Liste des documents"
        Me.cmdReleve_Liste_Imprimer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDOC_Imprimer_Selection
        '
        Me.cmdDOC_Imprimer_Selection.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdDOC_Imprimer_Selection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDOC_Imprimer_Selection.LinkColor = System.Drawing.Color.Black
        Me.cmdDOC_Imprimer_Selection.Location = New System.Drawing.Point(272, 430)
        Me.cmdDOC_Imprimer_Selection.Name = "cmdDOC_Imprimer_Selection"
        Me.cmdDOC_Imprimer_Selection.Size = New System.Drawing.Size(156, 20)
        Me.cmdDOC_Imprimer_Selection.TabIndex = 198
        Me.cmdDOC_Imprimer_Selection.TabStop = True
        Me.cmdDOC_Imprimer_Selection.Text = "Document(s) sélectionné(s)"
        Me.cmdDOC_Imprimer_Selection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoupeRegl_02
        '
        Me.LoupeRegl_02.a_Col = 3
        Me.LoupeRegl_02.a_Tab = Me.TabREGL
        Me.LoupeRegl_02.BackColor = System.Drawing.Color.Silver
        Me.LoupeRegl_02.Location = New System.Drawing.Point(495, 70)
        Me.LoupeRegl_02.Name = "LoupeRegl_02"
        Me.LoupeRegl_02.Size = New System.Drawing.Size(14, 13)
        Me.LoupeRegl_02.TabIndex = 187
        '
        'TabREGL
        '
        Me.TabREGL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabREGL.AutoClipboard = True
        Me.TabREGL.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabREGL.BackColor = System.Drawing.Color.White
        Me.TabREGL.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabREGL.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabREGL.BackColorFixed = System.Drawing.Color.Silver
        Me.TabREGL.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabREGL.Cols = 5
        Me.TabREGL.ColumnInfo = resources.GetString("TabREGL.ColumnInfo")
        Me.TabREGL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabREGL.ExtendLastCol = True
        Me.TabREGL.FixedCols = 0
        Me.TabREGL.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabREGL.ForeColor = System.Drawing.Color.Black
        Me.TabREGL.ForeColorFixed = System.Drawing.Color.Black
        Me.TabREGL.ForeColorSel = System.Drawing.Color.White
        Me.TabREGL.GridColor = System.Drawing.Color.Silver
        Me.TabREGL.GridColorFixed = System.Drawing.Color.Black
        Me.TabREGL.GridLinesFixed = CType(13, C1.Win.C1FlexGrid.Classic.GridStyleSettings)
        Me.TabREGL.Location = New System.Drawing.Point(8, 67)
        Me.TabREGL.Name = "TabREGL"
        Me.TabREGL.NodeClosedPicture = Nothing
        Me.TabREGL.NodeOpenPicture = Nothing
        Me.TabREGL.OutlineCol = -1
        Me.TabREGL.Rows = 1
        Me.TabREGL.SelectionMode = CType(1, C1.Win.C1FlexGrid.Classic.SelModeSettings)
        Me.TabREGL.Size = New System.Drawing.Size(749, 357)
        Me.TabREGL.StyleInfo = resources.GetString("TabREGL.StyleInfo")
        Me.TabREGL.TabIndex = 185
        Me.TabREGL.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(677, 464)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 163
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'LoupeRegl_01
        '
        Me.LoupeRegl_01.a_Col = 2
        Me.LoupeRegl_01.a_Tab = Me.TabREGL
        Me.LoupeRegl_01.BackColor = System.Drawing.Color.Silver
        Me.LoupeRegl_01.Location = New System.Drawing.Point(344, 70)
        Me.LoupeRegl_01.Name = "LoupeRegl_01"
        Me.LoupeRegl_01.Size = New System.Drawing.Size(14, 13)
        Me.LoupeRegl_01.TabIndex = 186
        '
        'LoupeRegl_03
        '
        Me.LoupeRegl_03.a_Col = 4
        Me.LoupeRegl_03.a_Tab = Me.TabREGL
        Me.LoupeRegl_03.BackColor = System.Drawing.Color.Silver
        Me.LoupeRegl_03.Location = New System.Drawing.Point(723, 70)
        Me.LoupeRegl_03.Name = "LoupeRegl_03"
        Me.LoupeRegl_03.Size = New System.Drawing.Size(14, 13)
        Me.LoupeRegl_03.TabIndex = 188
        '
        'cmdClient
        '
        Me.cmdClient.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdClient.AutoEllipsis = True
        Me.cmdClient.LinkColor = System.Drawing.Color.Navy
        Me.cmdClient.Location = New System.Drawing.Point(50, 43)
        Me.cmdClient.Name = "cmdClient"
        Me.cmdClient.Size = New System.Drawing.Size(670, 20)
        Me.cmdClient.TabIndex = 326
        Me.cmdClient.TabStop = True
        Me.cmdClient.Tag = "-1"
        Me.cmdClient.Text = "De tous les clients"
        Me.cmdClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClient.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 20)
        Me.Label1.TabIndex = 325
        Me.Label1.Text = "Client :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmRegl_Clt_Releve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(765, 501)
        Me.Controls.Add(Me.LoupeRegl_03)
        Me.Controls.Add(Me.LoupeRegl_01)
        Me.Controls.Add(Me.LoupeRegl_02)
        Me.Controls.Add(Me.cmdClient)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdDOC_Imprimer_Selection)
        Me.Controls.Add(Me.cmdReleve_Liste_Imprimer)
        Me.Controls.Add(Me.cmdDOC_PDF)
        Me.Controls.Add(Me.cmdDOC_Imprimer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabREGL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "FrmRegl_Clt_Releve"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relevé des factures clients"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabREGL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
