<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbo_Gestion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbo_Gestion))
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.TabAbo = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdExcel = New PrileTor.AllarexBoutonPopup()
        Me.cmdPdf = New PrileTor.AllarexBoutonPopup()
        Me.cmdImprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdFermer = New PrileTor.AllarexBoutonXP()
        Me.CmdReferenceAjouter = New PrileTor.AllarexBoutonPopup()
        Me.CmdReferenceSupprimer = New PrileTor.AllarexBoutonPopup()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Opt_Tiers_Client = New System.Windows.Forms.RadioButton()
        Me.Opt_Tiers_Frs = New System.Windows.Forms.RadioButton()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.cmdModifier = New PrileTor.AllarexBoutonPopup()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.TabAbo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 2
        Me.AllarexLoupe1.a_Tab = Me.TabAbo
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(398, 51)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 148
        '
        'TabAbo
        '
        Me.TabAbo.AllowDelete = True
        Me.TabAbo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabAbo.AutoClipboard = True
        Me.TabAbo.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabAbo.BackColor = System.Drawing.Color.White
        Me.TabAbo.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabAbo.BackColorBkg = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.TabAbo.BackColorFixed = System.Drawing.Color.Silver
        Me.TabAbo.BackColorSel = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.TabAbo.Cols = 3
        Me.TabAbo.ColumnInfo = resources.GetString("TabAbo.ColumnInfo")
        Me.TabAbo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabAbo.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabAbo.ExtendLastCol = True
        Me.TabAbo.FixedCols = 0
        Me.TabAbo.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabAbo.ForeColor = System.Drawing.Color.Black
        Me.TabAbo.ForeColorFixed = System.Drawing.Color.Black
        Me.TabAbo.ForeColorSel = System.Drawing.Color.White
        Me.TabAbo.GridColor = System.Drawing.Color.Silver
        Me.TabAbo.GridColorFixed = System.Drawing.Color.Black
        Me.TabAbo.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabAbo.Location = New System.Drawing.Point(8, 48)
        Me.TabAbo.Name = "TabAbo"
        Me.TabAbo.NodeClosedPicture = Nothing
        Me.TabAbo.NodeOpenPicture = Nothing
        Me.TabAbo.OutlineCol = -1
        Me.TabAbo.Rows = 1
        Me.TabAbo.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabAbo.Size = New System.Drawing.Size(424, 332)
        Me.TabAbo.StyleInfo = resources.GetString("TabAbo.StyleInfo")
        Me.TabAbo.TabIndex = 138
        Me.TabAbo.TreeColor = System.Drawing.Color.DarkGray
        '
        'cmdExcel
        '
        Me.cmdExcel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdExcel.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdExcel.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdExcel.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdExcel.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExcel.ImageBouton = CType(resources.GetObject("cmdExcel.ImageBouton"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(120, 388)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(20, 20)
        Me.cmdExcel.TabIndex = 147
        Me.cmdExcel.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdExcel, "Exporter le listing au format Excel (XLS)")
        Me.cmdExcel.ToolTipText = "Exporter le tableau au format Excel (XLS)"
        '
        'cmdPdf
        '
        Me.cmdPdf.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdPdf.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdPdf.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdPdf.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdPdf.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPdf.ImageBouton = CType(resources.GetObject("cmdPdf.ImageBouton"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(144, 388)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(18, 18)
        Me.cmdPdf.TabIndex = 146
        Me.cmdPdf.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdPdf, "Exporter le listing au format Acrobat Reader (PDF)")
        Me.cmdPdf.ToolTipText = "Exporter le tableau au format Acrobat Reader (PDF)"
        '
        'cmdImprimer
        '
        Me.cmdImprimer.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdImprimer.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdImprimer.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdImprimer.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdImprimer.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdImprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImprimer.ImageBouton = CType(resources.GetObject("cmdImprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdImprimer.Location = New System.Drawing.Point(96, 388)
        Me.cmdImprimer.Name = "cmdImprimer"
        Me.cmdImprimer.Size = New System.Drawing.Size(20, 20)
        Me.cmdImprimer.TabIndex = 145
        Me.cmdImprimer.Tag = ""
        Me.C1SuperTooltip1.SetToolTip(Me.cmdImprimer, "Imprimer le listing")
        Me.cmdImprimer.ToolTipText = "Imprimer le tableau"
        '
        'cmdFermer
        '
        Me.cmdFermer.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdFermer.CommandArgument = Nothing
        Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFermer.Location = New System.Drawing.Point(346, 420)
        Me.cmdFermer.Name = "cmdFermer"
        Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
        Me.cmdFermer.Size = New System.Drawing.Size(86, 32)
        Me.cmdFermer.TabIndex = 143
        Me.cmdFermer.Texte = "Fermer"
        Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdFermer.ToolTipText = Nothing
        '
        'CmdReferenceAjouter
        '
        Me.CmdReferenceAjouter.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CmdReferenceAjouter.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.CmdReferenceAjouter.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.CmdReferenceAjouter.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.CmdReferenceAjouter.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.CmdReferenceAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceAjouter.ImageBouton = CType(resources.GetObject("CmdReferenceAjouter.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceAjouter.Location = New System.Drawing.Point(8, 388)
        Me.CmdReferenceAjouter.Name = "CmdReferenceAjouter"
        Me.CmdReferenceAjouter.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceAjouter.TabIndex = 140
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceAjouter, "Ajouter un abonnement")
        Me.CmdReferenceAjouter.ToolTipText = "Ajouter"
        '
        'CmdReferenceSupprimer
        '
        Me.CmdReferenceSupprimer.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CmdReferenceSupprimer.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.CmdReferenceSupprimer.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.CmdReferenceSupprimer.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.CmdReferenceSupprimer.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.CmdReferenceSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceSupprimer.ImageBouton = CType(resources.GetObject("CmdReferenceSupprimer.ImageBouton"), System.Drawing.Image)
        Me.CmdReferenceSupprimer.Location = New System.Drawing.Point(56, 388)
        Me.CmdReferenceSupprimer.Name = "CmdReferenceSupprimer"
        Me.CmdReferenceSupprimer.Size = New System.Drawing.Size(22, 22)
        Me.CmdReferenceSupprimer.TabIndex = 139
        Me.C1SuperTooltip1.SetToolTip(Me.CmdReferenceSupprimer, "Supprimer l'abonnement sélectionné")
        Me.CmdReferenceSupprimer.ToolTipText = "Supprimer "
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(472, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 135
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(355, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(88, 24)
        Me.lblTitre.TabIndex = 134
        Me.lblTitre.Text = "Abonnements"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(341, 8)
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
        Me.PictureBox3.Location = New System.Drawing.Point(0, -8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(272, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 132
        Me.PictureBox3.TabStop = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(-144, -8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 40)
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox22.Location = New System.Drawing.Point(-152, 412)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 137
        Me.PictureBox22.TabStop = False
        '
        'Opt_Tiers_Client
        '
        Me.Opt_Tiers_Client.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Opt_Tiers_Client.Checked = True
        Me.Opt_Tiers_Client.Location = New System.Drawing.Point(8, 428)
        Me.Opt_Tiers_Client.Name = "Opt_Tiers_Client"
        Me.Opt_Tiers_Client.Size = New System.Drawing.Size(80, 24)
        Me.Opt_Tiers_Client.TabIndex = 149
        Me.Opt_Tiers_Client.TabStop = True
        Me.Opt_Tiers_Client.Text = "Clients"
        Me.Opt_Tiers_Client.Visible = False
        '
        'Opt_Tiers_Frs
        '
        Me.Opt_Tiers_Frs.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Opt_Tiers_Frs.Location = New System.Drawing.Point(80, 428)
        Me.Opt_Tiers_Frs.Name = "Opt_Tiers_Frs"
        Me.Opt_Tiers_Frs.Size = New System.Drawing.Size(112, 24)
        Me.Opt_Tiers_Frs.TabIndex = 150
        Me.Opt_Tiers_Frs.Text = "Fournisseurs"
        Me.Opt_Tiers_Frs.Visible = False
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 1
        Me.AllarexLoupe2.a_Tab = Me.TabAbo
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(231, 51)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 151
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdModifier.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdModifier.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdModifier.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdModifier.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.ImageBouton = CType(resources.GetObject("cmdModifier.ImageBouton"), System.Drawing.Image)
        Me.cmdModifier.Location = New System.Drawing.Point(32, 388)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdModifier.TabIndex = 152
        Me.C1SuperTooltip1.SetToolTip(Me.cmdModifier, "Modifier l'abonnement sélectionné")
        Me.cmdModifier.ToolTipText = "Modifier"
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmAbo_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdFermer
        Me.ClientSize = New System.Drawing.Size(440, 457)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.Opt_Tiers_Client)
        Me.Controls.Add(Me.TabAbo)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdPdf)
        Me.Controls.Add(Me.cmdImprimer)
        Me.Controls.Add(Me.cmdFermer)
        Me.Controls.Add(Me.CmdReferenceAjouter)
        Me.Controls.Add(Me.CmdReferenceSupprimer)
        Me.Controls.Add(Me.Opt_Tiers_Frs)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbo_Gestion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestion des abonnements"
        CType(Me.TabAbo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents cmdExcel As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdPdf As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdImprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceAjouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents CmdReferenceSupprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Opt_Tiers_Client As System.Windows.Forms.RadioButton
    Friend WithEvents TabAbo As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents cmdFermer As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents Opt_Tiers_Frs As System.Windows.Forms.RadioButton
End Class
