<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Stock
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Stock))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbFiltre = New System.Windows.Forms.ComboBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdCaract_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.TabArt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe5 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.cmdActualiser = New PrileTor.AllarexBoutonXP()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.lblSTOCK_Valeur = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.PictureBox5.Location = New System.Drawing.Point(-15, 34)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(781, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 224
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(659, 9)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(105, 25)
        Me.lblTitre.TabIndex = 223
        Me.lblTitre.Text = "Stock en cours"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(645, 9)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 222
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-15, -1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(312, 35)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 221
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-23, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(789, 35)
        Me.PictureBox2.TabIndex = 220
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 491)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(792, 50)
        Me.PictureBox1.TabIndex = 218
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 20)
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "Afficher :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbFiltre
        '
        Me.cmbFiltre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltre.FormattingEnabled = True
        Me.cmbFiltre.Location = New System.Drawing.Point(74, 47)
        Me.cmbFiltre.Name = "cmbFiltre"
        Me.cmbFiltre.Size = New System.Drawing.Size(240, 21)
        Me.cmbFiltre.TabIndex = 241
        '
        'C1SuperTooltip1
        '
        '
        '
        '
        Me.C1SuperTooltip1.Common.ToolTipBorderStyle.BottomColor = System.Drawing.SystemColors.ControlDarkDark
        Me.C1SuperTooltip1.Common.ToolTipBorderStyle.LeftColor = System.Drawing.SystemColors.ControlDarkDark
        Me.C1SuperTooltip1.Common.ToolTipBorderStyle.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.C1SuperTooltip1.Common.ToolTipBorderStyle.TopColor = System.Drawing.SystemColors.ControlDarkDark
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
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
        Me.cmdCaract_Ajouter.Location = New System.Drawing.Point(12, 463)
        Me.cmdCaract_Ajouter.Name = "cmdCaract_Ajouter"
        Me.cmdCaract_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdCaract_Ajouter.TabIndex = 242
        Me.C1SuperTooltip1.SetToolTip(Me.cmdCaract_Ajouter, "Ajouter une entrée au stock")
        Me.cmdCaract_Ajouter.ToolTipText = ""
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
        Me.cmdExcel.Location = New System.Drawing.Point(74, 465)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 228
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = "Exporter le tableau au format Excel (XLS)"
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
        Me.cmdPdf.Location = New System.Drawing.Point(106, 465)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 227
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = "Exporter le tableau au format Acrobat Reader (PDF)"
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
        Me.cmdImprimer.Location = New System.Drawing.Point(42, 465)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 226
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = ""
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 2
        Me.AllarexLoupe3.a_Tab = Me.TabArt
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(267, 80)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 230
        '
        'TabArt
        '
        Me.TabArt.AllowDelete = True
        Me.TabArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabArt.AutoClipboard = True
        Me.TabArt.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabArt.BackColor = System.Drawing.Color.White
        Me.TabArt.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabArt.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabArt.BackColorFixed = System.Drawing.Color.Silver
        Me.TabArt.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabArt.Cols = 6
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
        Me.TabArt.Location = New System.Drawing.Point(12, 77)
        Me.TabArt.Name = "TabArt"
        Me.TabArt.NodeClosedPicture = Nothing
        Me.TabArt.NodeOpenPicture = Nothing
        Me.TabArt.OutlineCol = -1
        Me.TabArt.Rows = 1
        Me.TabArt.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabArt.Size = New System.Drawing.Size(735, 380)
        Me.TabArt.StyleInfo = resources.GetString("TabArt.StyleInfo")
        Me.TabArt.TabIndex = 225
        Me.TabArt.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe5
        '
        Me.AllarexLoupe5.a_Col = 4
        Me.AllarexLoupe5.a_Tab = Me.TabArt
        Me.AllarexLoupe5.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe5.Location = New System.Drawing.Point(537, 80)
        Me.AllarexLoupe5.Name = "AllarexLoupe5"
        Me.AllarexLoupe5.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe5.TabIndex = 232
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 1
        Me.AllarexLoupe2.a_Tab = Me.TabArt
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(96, 80)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 229
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 3
        Me.AllarexLoupe4.a_Tab = Me.TabArt
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(400, 80)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe4.TabIndex = 231
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(664, 498)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 35)
        Me.cmdAnnuler.TabIndex = 219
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
        Me.cmdActualiser.Location = New System.Drawing.Point(320, 46)
        Me.cmdActualiser.Name = "cmdActualiser"
        Me.cmdActualiser.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdActualiser.Picture_File = Nothing
        Me.cmdActualiser.Size = New System.Drawing.Size(115, 22)
        Me.cmdActualiser.TabIndex = 217
        Me.cmdActualiser.Texte = "Actualiser"
        Me.cmdActualiser.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdActualiser.ToolTipText = Nothing
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 5
        Me.AllarexLoupe1.a_Tab = Me.TabArt
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(713, 80)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 243
        '
        'lblSTOCK_Valeur
        '
        Me.lblSTOCK_Valeur.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSTOCK_Valeur.BackColor = System.Drawing.Color.White
        Me.lblSTOCK_Valeur.Location = New System.Drawing.Point(629, 465)
        Me.lblSTOCK_Valeur.Name = "lblSTOCK_Valeur"
        Me.lblSTOCK_Valeur.Size = New System.Drawing.Size(115, 16)
        Me.lblSTOCK_Valeur.TabIndex = 245
        Me.lblSTOCK_Valeur.Text = "<>"
        Me.lblSTOCK_Valeur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(413, 465)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(210, 16)
        Me.Label4.TabIndex = 244
        Me.Label4.Text = "Valeur HT estimée du stock :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmART_Stock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(759, 540)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe5)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.lblSTOCK_Valeur)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCaract_Ajouter)
        Me.Controls.Add(Me.cmbFiltre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.TabArt)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdActualiser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "frmART_Stock"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Stock en cours"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents TabArt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe5 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents cmdExcel As AllarexBoutonPopup
    Friend WithEvents cmdPdf As AllarexBoutonPopup
    Friend WithEvents cmdImprimer As AllarexBoutonPopup
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents lblTitre As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents cmdActualiser As AllarexBoutonXP
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbFiltre As ComboBox
    Friend WithEvents cmdCaract_Ajouter As AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents lblSTOCK_Valeur As Label
    Friend WithEvents Label4 As Label
End Class
