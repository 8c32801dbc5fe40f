<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClient_Selectionner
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClient_Selectionner))
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdTous = New PrileTor.AllarexBoutonXP()
        Me.cmdSelectionner = New PrileTor.AllarexBoutonXP()
        Me.TabClient = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdCLIENT_Rechercher = New AllarexBoutonPopup()
        Me.txtCLIENT_Rechercher = New AllarexTexteBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(506, 336)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 3
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(600, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 32
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(477, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(120, 24)
        Me.lblTitre.TabIndex = 31
        Me.lblTitre.Text = "Sélection d'un client"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(463, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 30
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, -6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(480, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 328)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(616, 72)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.PictureBox2.Location = New System.Drawing.Point(-12, -6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(644, 32)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'cmdTous
        '
        Me.cmdTous.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdTous.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdTous.CommandArgument = Nothing
        Me.cmdTous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTous.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdTous.Location = New System.Drawing.Point(134, 336)
        Me.cmdTous.Name = "cmdTous"
        Me.cmdTous.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdTous.Picture_File = CType(resources.GetObject("cmdTous.Picture_File"), System.Drawing.Image)
        Me.cmdTous.Size = New System.Drawing.Size(196, 32)
        Me.cmdTous.TabIndex = 1
        Me.cmdTous.Texte = "Sélectionner tous les clients"
        Me.cmdTous.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdTous.ToolTipText = Nothing
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.cmdSelectionner.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(338, 336)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(160, 32)
        Me.cmdSelectionner.TabIndex = 2
        Me.cmdSelectionner.Texte = "Sélectionner ce client"
        Me.cmdSelectionner.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner.ToolTipText = Nothing
        '
        'TabClient
        '
        Me.TabClient.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabClient.AutoClipboard = True
        Me.TabClient.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabClient.BackColor = System.Drawing.Color.White
        Me.TabClient.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabClient.BackColorBkg = System.Drawing.Color.FromArgb(93, 159, 200)
        Me.TabClient.BackColorFixed = System.Drawing.Color.Silver
        Me.TabClient.BackColorSel = System.Drawing.Color.FromArgb(0, 97, 140)
        Me.TabClient.Cols = 4
        Me.TabClient.ColumnInfo = resources.GetString("TabClient.ColumnInfo")
        Me.TabClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabClient.ExtendLastCol = True
        Me.TabClient.FixedCols = 0
        Me.TabClient.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabClient.ForeColor = System.Drawing.Color.Black
        Me.TabClient.ForeColorFixed = System.Drawing.Color.Black
        Me.TabClient.ForeColorSel = System.Drawing.Color.White
        Me.TabClient.GridColor = System.Drawing.Color.Silver
        Me.TabClient.GridColorFixed = System.Drawing.Color.Black
        Me.TabClient.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabClient.Location = New System.Drawing.Point(8, 67)
        Me.TabClient.Name = "TabClient"
        Me.TabClient.NodeClosedPicture = Nothing
        Me.TabClient.NodeOpenPicture = Nothing
        Me.TabClient.OutlineCol = -1
        Me.TabClient.Rows = 1
        Me.TabClient.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabClient.Size = New System.Drawing.Size(580, 253)
        Me.TabClient.StyleInfo = resources.GetString("TabClient.StyleInfo")
        Me.TabClient.TabIndex = 35
        Me.TabClient.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 1
        Me.AllarexLoupe1.a_Tab = Me.TabClient
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(98, 70)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 36
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabClient
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(368, 70)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 37
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabClient
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(554, 70)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(122, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 20)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Rechercher :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCLIENT_Rechercher
        '
        Me.cmdCLIENT_Rechercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCLIENT_Rechercher.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.cmdCLIENT_Rechercher.CouleurBordure = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.cmdCLIENT_Rechercher.CouleurClick = System.Drawing.Color.FromArgb(132, 132, 198)
        Me.cmdCLIENT_Rechercher.CouleurFond = System.Drawing.Color.FromArgb(173, 173, 214)
        Me.cmdCLIENT_Rechercher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCLIENT_Rechercher.ImageBouton = CType(resources.GetObject("cmdCLIENT_Rechercher.ImageBouton"), System.Drawing.Image)
        Me.cmdCLIENT_Rechercher.Location = New System.Drawing.Point(569, 41)
        Me.cmdCLIENT_Rechercher.Name = "cmdCLIENT_Rechercher"
        Me.cmdCLIENT_Rechercher.Size = New System.Drawing.Size(17, 17)
        Me.cmdCLIENT_Rechercher.TabIndex = 158
        Me.cmdCLIENT_Rechercher.ToolTipText = ""
        '
        'txtCLIENT_Rechercher
        '
        Me.txtCLIENT_Rechercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCLIENT_Rechercher.Argument = Nothing
        Me.txtCLIENT_Rechercher.Location = New System.Drawing.Point(240, 40)
        Me.txtCLIENT_Rechercher.MaxLength = 50
        Me.txtCLIENT_Rechercher.Name = "txtCLIENT_Rechercher"
        Me.txtCLIENT_Rechercher.Size = New System.Drawing.Size(323, 20)
        Me.txtCLIENT_Rechercher.TabIndex = 0
        Me.txtCLIENT_Rechercher.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'frmClient_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(594, 375)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCLIENT_Rechercher)
        Me.Controls.Add(Me.txtCLIENT_Rechercher)
        Me.Controls.Add(Me.TabClient)
        Me.Controls.Add(Me.cmdSelectionner)
        Me.Controls.Add(Me.cmdTous)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClient_Selectionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner un client"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTous As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdSelectionner As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents TabClient As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdCLIENT_Rechercher As AllarexBoutonPopup
    Friend WithEvents txtCLIENT_Rechercher As AllarexTexteBox
End Class
