<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Selectionner
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Nécessaire à la conception de Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox5 As PrileTor.AllarexGroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Loupe_Art_ReferenceFRS As PrileTor.AllarexLoupe
    Friend WithEvents TabArt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Loupe_Art_Reference As PrileTor.AllarexLoupe
    Friend WithEvents Loupe_Art_Libelle As PrileTor.AllarexLoupe
    Friend WithEvents Loupe_Art_Prix As PrileTor.AllarexLoupe
    Friend WithEvents Loupe_Art_Unite As PrileTor.AllarexLoupe
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdART_Rechercher As PrileTor.AllarexBoutonPopup
    Friend WithEvents txtART_Rechercher As PrileTor.AllarexTexteBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents mnuART_Col As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuArt_Reference As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArt_ReferenceFRS As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArt_Libelle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArt_Unite As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArt_Prix As System.Windows.Forms.MenuItem
    Friend WithEvents TreeART_Fam As PrileTor.AllarexTreeview
    Friend WithEvents CmdSelectionne As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents mnuART_PrixTTC As System.Windows.Forms.MenuItem
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents Loupe_Art_PrixTTC As PrileTor.AllarexLoupe

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Selectionner))
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mnuART_Col = New System.Windows.Forms.ContextMenu()
        Me.mnuArt_Reference = New System.Windows.Forms.MenuItem()
        Me.mnuArt_ReferenceFRS = New System.Windows.Forms.MenuItem()
        Me.mnuArt_Libelle = New System.Windows.Forms.MenuItem()
        Me.mnuArt_Unite = New System.Windows.Forms.MenuItem()
        Me.mnuArt_Prix = New System.Windows.Forms.MenuItem()
        Me.mnuART_PrixTTC = New System.Windows.Forms.MenuItem()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        Me.cmdModifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdART_Rechercher = New PrileTor.AllarexBoutonPopup()
        Me.Loupe_Art_Unite = New PrileTor.AllarexLoupe()
        Me.TabArt = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Loupe_Art_Prix = New PrileTor.AllarexLoupe()
        Me.Loupe_Art_ReferenceFRS = New PrileTor.AllarexLoupe()
        Me.Loupe_Art_Libelle = New PrileTor.AllarexLoupe()
        Me.Loupe_Art_Reference = New PrileTor.AllarexLoupe()
        Me.CmdSelectionne = New PrileTor.AllarexBoutonXP()
        Me.txtART_Rechercher = New PrileTor.AllarexTexteBox()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Loupe_Art_PrixTTC = New PrileTor.AllarexLoupe()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox5 = New PrileTor.AllarexGroupBox()
        Me.TreeART_Fam = New PrileTor.AllarexTreeview()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.AllarexGroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(0, 544)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(857, 48)
        Me.PictureBox22.TabIndex = 138
        Me.PictureBox22.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(857, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 135
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(715, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(144, 24)
        Me.lblTitre.TabIndex = 134
        Me.lblTitre.Text = "Selectionner un article"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(700, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 133
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(192, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(857, 40)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(42, 456)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Rechercher :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuART_Col
        '
        Me.mnuART_Col.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuArt_Reference, Me.mnuArt_ReferenceFRS, Me.mnuArt_Libelle, Me.mnuArt_Unite, Me.mnuArt_Prix, Me.mnuART_PrixTTC})
        '
        'mnuArt_Reference
        '
        Me.mnuArt_Reference.Index = 0
        Me.mnuArt_Reference.Text = "Référence"
        '
        'mnuArt_ReferenceFRS
        '
        Me.mnuArt_ReferenceFRS.Index = 1
        Me.mnuArt_ReferenceFRS.Text = "Référence fournisseur"
        '
        'mnuArt_Libelle
        '
        Me.mnuArt_Libelle.Index = 2
        Me.mnuArt_Libelle.Text = "Désignation"
        '
        'mnuArt_Unite
        '
        Me.mnuArt_Unite.Index = 3
        Me.mnuArt_Unite.Text = "Unité"
        '
        'mnuArt_Prix
        '
        Me.mnuArt_Prix.Index = 4
        Me.mnuArt_Prix.Text = "Prix unitaire HT"
        '
        'mnuART_PrixTTC
        '
        Me.mnuART_PrixTTC.Index = 5
        Me.mnuART_PrixTTC.Text = "Prix unitaire TTC"
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdModifier.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdModifier.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdModifier.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.ImageBouton = CType(resources.GetObject("cmdModifier.ImageBouton"), System.Drawing.Image)
        Me.cmdModifier.Location = New System.Drawing.Point(14, 454)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdModifier.TabIndex = 169
        Me.C1SuperTooltip1.SetToolTip(Me.cmdModifier, "Modifier l'article sélectionné")
        Me.cmdModifier.ToolTipText = ""
        '
        'cmdART_Rechercher
        '
        Me.cmdART_Rechercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdART_Rechercher.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdART_Rechercher.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdART_Rechercher.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdART_Rechercher.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdART_Rechercher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdART_Rechercher.ImageBouton = CType(resources.GetObject("cmdART_Rechercher.ImageBouton"), System.Drawing.Image)
        Me.cmdART_Rechercher.Location = New System.Drawing.Point(525, 459)
        Me.cmdART_Rechercher.Name = "cmdART_Rechercher"
        Me.cmdART_Rechercher.Size = New System.Drawing.Size(17, 17)
        Me.cmdART_Rechercher.TabIndex = 1
        Me.C1SuperTooltip1.SetToolTip(Me.cmdART_Rechercher, "Lancer la recherche")
        Me.cmdART_Rechercher.ToolTipText = ""
        '
        'Loupe_Art_Unite
        '
        Me.Loupe_Art_Unite.a_Col = 4
        Me.Loupe_Art_Unite.a_Tab = Me.TabArt
        Me.Loupe_Art_Unite.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_Unite.Location = New System.Drawing.Point(288, 24)
        Me.Loupe_Art_Unite.Name = "Loupe_Art_Unite"
        Me.Loupe_Art_Unite.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_Unite.TabIndex = 167
        '
        'TabArt
        '
        Me.TabArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabArt.AutoClipboard = True
        Me.TabArt.BackColor = System.Drawing.Color.White
        Me.TabArt.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabArt.BackColorBkg = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.TabArt.BackColorFixed = System.Drawing.Color.Silver
        Me.TabArt.BackColorSel = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.TabArt.Cols = 7
        Me.TabArt.ColumnInfo = resources.GetString("TabArt.ColumnInfo")
        Me.TabArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabArt.ExtendLastCol = True
        Me.TabArt.FixedCols = 0
        Me.TabArt.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabArt.ForeColor = System.Drawing.Color.Black
        Me.TabArt.ForeColorFixed = System.Drawing.Color.Black
        Me.TabArt.ForeColorSel = System.Drawing.Color.White
        Me.TabArt.GridColor = System.Drawing.Color.Silver
        Me.TabArt.GridColorFixed = System.Drawing.Color.Black
        Me.TabArt.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabArt.Location = New System.Drawing.Point(8, 21)
        Me.TabArt.Name = "TabArt"
        Me.TabArt.NodeClosedPicture = Nothing
        Me.TabArt.NodeOpenPicture = Nothing
        Me.TabArt.OutlineCol = -1
        Me.TabArt.Rows = 1
        Me.TabArt.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionListBox
        Me.TabArt.ShowErrors = True
        Me.TabArt.Size = New System.Drawing.Size(534, 427)
        Me.TabArt.StyleInfo = resources.GetString("TabArt.StyleInfo")
        Me.TabArt.TabIndex = 159
        Me.TabArt.TreeColor = System.Drawing.Color.DarkGray
        '
        'Loupe_Art_Prix
        '
        Me.Loupe_Art_Prix.a_Col = 5
        Me.Loupe_Art_Prix.a_Tab = Me.TabArt
        Me.Loupe_Art_Prix.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_Prix.Location = New System.Drawing.Point(373, 24)
        Me.Loupe_Art_Prix.Name = "Loupe_Art_Prix"
        Me.Loupe_Art_Prix.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_Prix.TabIndex = 162
        '
        'Loupe_Art_ReferenceFRS
        '
        Me.Loupe_Art_ReferenceFRS.a_Col = 2
        Me.Loupe_Art_ReferenceFRS.a_Tab = Me.TabArt
        Me.Loupe_Art_ReferenceFRS.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_ReferenceFRS.Location = New System.Drawing.Point(133, 24)
        Me.Loupe_Art_ReferenceFRS.Name = "Loupe_Art_ReferenceFRS"
        Me.Loupe_Art_ReferenceFRS.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_ReferenceFRS.TabIndex = 163
        '
        'Loupe_Art_Libelle
        '
        Me.Loupe_Art_Libelle.a_Col = 3
        Me.Loupe_Art_Libelle.a_Tab = Me.TabArt
        Me.Loupe_Art_Libelle.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_Libelle.Location = New System.Drawing.Point(218, 24)
        Me.Loupe_Art_Libelle.Name = "Loupe_Art_Libelle"
        Me.Loupe_Art_Libelle.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_Libelle.TabIndex = 161
        '
        'Loupe_Art_Reference
        '
        Me.Loupe_Art_Reference.a_Col = 1
        Me.Loupe_Art_Reference.a_Tab = Me.TabArt
        Me.Loupe_Art_Reference.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_Reference.Location = New System.Drawing.Point(48, 24)
        Me.Loupe_Art_Reference.Name = "Loupe_Art_Reference"
        Me.Loupe_Art_Reference.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_Reference.TabIndex = 160
        '
        'CmdSelectionne
        '
        Me.CmdSelectionne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSelectionne.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.CmdSelectionne.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdSelectionne.CommandArgument = Nothing
        Me.CmdSelectionne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSelectionne.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdSelectionne.Location = New System.Drawing.Point(645, 551)
        Me.CmdSelectionne.Name = "CmdSelectionne"
        Me.CmdSelectionne.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdSelectionne.Picture_File = CType(resources.GetObject("CmdSelectionne.Picture_File"), System.Drawing.Image)
        Me.CmdSelectionne.Size = New System.Drawing.Size(115, 32)
        Me.CmdSelectionne.TabIndex = 1
        Me.CmdSelectionne.Texte = "Sélectionner"
        Me.CmdSelectionne.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdSelectionne.ToolTipText = Nothing
        '
        'txtART_Rechercher
        '
        Me.txtART_Rechercher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtART_Rechercher.Argument = Nothing
        Me.txtART_Rechercher.Location = New System.Drawing.Point(125, 457)
        Me.txtART_Rechercher.MaxLength = 50
        Me.txtART_Rechercher.Name = "txtART_Rechercher"
        Me.txtART_Rechercher.Size = New System.Drawing.Size(394, 20)
        Me.txtART_Rechercher.TabIndex = 0
        Me.txtART_Rechercher.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_Unite)
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_PrixTTC)
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_Prix)
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_ReferenceFRS)
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_Libelle)
        Me.AllarexGroupBox1.Controls.Add(Me.Loupe_Art_Reference)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdART_Rechercher)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdModifier)
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.txtART_Rechercher)
        Me.AllarexGroupBox1.Controls.Add(Me.TabArt)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(293, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Articles"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(556, 488)
        Me.AllarexGroupBox1.TabIndex = 0
        '
        'Loupe_Art_PrixTTC
        '
        Me.Loupe_Art_PrixTTC.a_Col = 6
        Me.Loupe_Art_PrixTTC.a_Tab = Me.TabArt
        Me.Loupe_Art_PrixTTC.BackColor = System.Drawing.Color.Silver
        Me.Loupe_Art_PrixTTC.Location = New System.Drawing.Point(508, 24)
        Me.Loupe_Art_PrixTTC.Name = "Loupe_Art_PrixTTC"
        Me.Loupe_Art_PrixTTC.Size = New System.Drawing.Size(15, 15)
        Me.Loupe_Art_PrixTTC.TabIndex = 170
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(766, 551)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(83, 32)
        Me.cmdAnnuler.TabIndex = 2
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'AllarexGroupBox5
        '
        Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox5.AutoSize = True
        Me.AllarexGroupBox5.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox5.Controls.Add(Me.TreeART_Fam)
        Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.AllarexGroupBox5.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
        Me.AllarexGroupBox5.Nom = "Familles"
        Me.AllarexGroupBox5.Size = New System.Drawing.Size(279, 488)
        Me.AllarexGroupBox5.TabIndex = 137
        '
        'TreeART_Fam
        '
        Me.TreeART_Fam.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeART_Fam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeART_Fam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreeART_Fam.HideSelection = False
        Me.TreeART_Fam.ImageIndex = 0
        Me.TreeART_Fam.ImageList = Me.ImageList
        Me.TreeART_Fam.LabelEdit = True
        Me.TreeART_Fam.Location = New System.Drawing.Point(9, 21)
        Me.TreeART_Fam.Name = "TreeART_Fam"
        Me.TreeART_Fam.SelectedImageIndex = 0
        Me.TreeART_Fam.Size = New System.Drawing.Size(260, 457)
        Me.TreeART_Fam.TabIndex = 140
        Me.TreeART_Fam.Text = "Noeud2"
        '
        'frmART_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(857, 589)
        Me.Controls.Add(Me.CmdSelectionne)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.AllarexGroupBox5)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmART_Selectionner"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner un article"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.AllarexGroupBox5.ResumeLayout(False)
        Me.AllarexGroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
