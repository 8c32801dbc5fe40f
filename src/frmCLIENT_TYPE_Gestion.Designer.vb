<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCLIENT_TYPE_Gestion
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
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCLIENT_TYPE_Gestion))
        Me.CmdModifier = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdTVA_Defaut = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceAjouter = New PrileTor.AllarexBoutonPopup()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.CmdReferenceSupprimer = New PrileTor.AllarexBoutonPopup()
        Me.TabCLIENT_TYPE = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.TabCLIENT_TYPE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdModifier
        '
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(284, 344)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(79, 32)
        Me.CmdModifier.TabIndex = 127
        Me.CmdModifier.Texte = "Valider"
        Me.CmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(369, 344)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(79, 32)
        Me.cmdAnnuler.TabIndex = 126
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(424, 32)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "La colonne avec le tick est le type de client à utiliser par défaut. Pour modifier" & _
    " une valeur veuillez double-cliquer sur le tableau."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdTVA_Defaut
        '
        Me.cmdTVA_Defaut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdTVA_Defaut.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdTVA_Defaut.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdTVA_Defaut.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdTVA_Defaut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTVA_Defaut.ImageBouton = CType(resources.GetObject("cmdTVA_Defaut.ImageBouton"), System.Drawing.Image)
        Me.cmdTVA_Defaut.Location = New System.Drawing.Point(426, 131)
        Me.cmdTVA_Defaut.Name = "cmdTVA_Defaut"
        Me.cmdTVA_Defaut.Size = New System.Drawing.Size(22, 22)
        Me.cmdTVA_Defaut.TabIndex = 124
        Me.C1SuperTooltip1.SetToolTip(Me.cmdTVA_Defaut, "Utiliser le type de client sélectionné comme type par défaut")
        Me.cmdTVA_Defaut.ToolTipText = ""
        '
        'CmdReferenceAjouter
        '
        Me.CmdReferenceAjouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceAjouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceAjouter.ImageBouton = CType(resources.GetObject("CmdReferenceAjouter.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceAjouter.Location = New System.Drawing.Point(426, 83)
        Me.CmdReferenceAjouter.Name = "CmdReferenceAjouter"
        Me.CmdReferenceAjouter.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceAjouter.TabIndex = 123
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceAjouter, "Ajouter un type de client")
        Me.CmdReferenceAjouter.ToolTipText = "Ajouter"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'CmdReferenceSupprimer
        '
        Me.CmdReferenceSupprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdReferenceSupprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CmdReferenceSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceSupprimer.ImageBouton = CType(resources.GetObject("CmdReferenceSupprimer.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceSupprimer.Location = New System.Drawing.Point(426, 107)
        Me.CmdReferenceSupprimer.Name = "CmdReferenceSupprimer"
        Me.CmdReferenceSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceSupprimer.TabIndex = 122
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceSupprimer, "Supprimer le type de client sélectionné")
        Me.CmdReferenceSupprimer.ToolTipText = "Supprimer"
        '
        'TabCLIENT_TYPE
        '
        Me.TabCLIENT_TYPE.AllowDelete = True
        Me.TabCLIENT_TYPE.AutoClipboard = True
        Me.TabCLIENT_TYPE.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabCLIENT_TYPE.BackColor = System.Drawing.Color.White
        Me.TabCLIENT_TYPE.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabCLIENT_TYPE.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabCLIENT_TYPE.BackColorFixed = System.Drawing.Color.Silver
        Me.TabCLIENT_TYPE.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabCLIENT_TYPE.Cols = 4
        Me.TabCLIENT_TYPE.ColumnInfo = resources.GetString("TabCLIENT_TYPE.ColumnInfo")
        Me.TabCLIENT_TYPE.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabCLIENT_TYPE.ExtendLastCol = True
        Me.TabCLIENT_TYPE.FixedCols = 0
        Me.TabCLIENT_TYPE.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabCLIENT_TYPE.ForeColor = System.Drawing.Color.Black
        Me.TabCLIENT_TYPE.ForeColorFixed = System.Drawing.Color.Black
        Me.TabCLIENT_TYPE.ForeColorSel = System.Drawing.Color.White
        Me.TabCLIENT_TYPE.GridColor = System.Drawing.Color.Silver
        Me.TabCLIENT_TYPE.GridColorFixed = System.Drawing.Color.Black
        Me.TabCLIENT_TYPE.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabCLIENT_TYPE.Location = New System.Drawing.Point(8, 83)
        Me.TabCLIENT_TYPE.Name = "TabCLIENT_TYPE"
        Me.TabCLIENT_TYPE.NodeClosedPicture = Nothing
        Me.TabCLIENT_TYPE.NodeOpenPicture = Nothing
        Me.TabCLIENT_TYPE.OutlineCol = -1
        Me.TabCLIENT_TYPE.Rows = 1
        Me.TabCLIENT_TYPE.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabCLIENT_TYPE.Size = New System.Drawing.Size(412, 223)
        Me.TabCLIENT_TYPE.StyleInfo = resources.GetString("TabCLIENT_TYPE.StyleInfo")
        Me.TabCLIENT_TYPE.TabIndex = 121
        Me.TabCLIENT_TYPE.TreeColor = System.Drawing.Color.DarkGray
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-160, 336)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 113
        Me.PictureBox22.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(352, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(104, 24)
        Me.lblTitre.TabIndex = 110
        Me.lblTitre.Text = "Types de clients"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(338, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 109
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-152, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 40)
        Me.PictureBox2.TabIndex = 112
        Me.PictureBox2.TabStop = False
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(40, 312)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 130
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = ""
        '
        'cmdPdf
        '
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(72, 312)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 129
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = ""
        '
        'cmdImprimer
        '
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(8, 312)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 128
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = ""
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 2
        Me.AllarexLoupe1.a_Tab = Me.TabCLIENT_TYPE
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(283, 86)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 131
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(472, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 133
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(272, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmCLIENT_TYPE_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(456, 381)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdTVA_Defaut)
        Me.Controls.Add(Me.CmdReferenceAjouter)
        Me.Controls.Add(Me.CmdReferenceSupprimer)
        Me.Controls.Add(Me.TabCLIENT_TYPE)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCLIENT_TYPE_Gestion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestion des types de clients"
        CType(Me.TabCLIENT_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdTVA_Defaut As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceAjouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents CmdReferenceSupprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabCLIENT_TYPE As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
