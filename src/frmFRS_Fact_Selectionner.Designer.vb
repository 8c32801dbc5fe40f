<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFRS_Fact_Selectionner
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

    Friend WithEvents AllarexLoupe1 As AllarexLoupe
    Friend WithEvents AllarexLoupe2 As AllarexLoupe
    Friend WithEvents AllarexLoupe3 As AllarexLoupe
    Friend WithEvents cmdSelectionner As AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabFRS_Fact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdFournisseur As System.Windows.Forms.LinkLabel
    Friend WithEvents AllarexLoupe4 As AllarexLoupe

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFRS_Fact_Selectionner))
        Me.AllarexLoupe1 = New AllarexLoupe()
        Me.TabFRS_Fact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New AllarexLoupe()
        Me.AllarexLoupe3 = New AllarexLoupe()
        Me.cmdSelectionner = New AllarexBoutonXP()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.AllarexLoupe4 = New AllarexLoupe()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFournisseur = New System.Windows.Forms.LinkLabel()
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
        Me.AllarexLoupe1.Location = New System.Drawing.Point(75, 86)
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
        Me.TabFRS_Fact.Cols = 5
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
        Me.TabFRS_Fact.Location = New System.Drawing.Point(8, 83)
        Me.TabFRS_Fact.Name = "TabFRS_Fact"
        Me.TabFRS_Fact.NodeClosedPicture = Nothing
        Me.TabFRS_Fact.NodeOpenPicture = Nothing
        Me.TabFRS_Fact.OutlineCol = -1
        Me.TabFRS_Fact.Rows = 1
        Me.TabFRS_Fact.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFRS_Fact.Size = New System.Drawing.Size(584, 244)
        Me.TabFRS_Fact.StyleInfo = resources.GetString("TabFRS_Fact.StyleInfo")
        Me.TabFRS_Fact.TabIndex = 169
        Me.TabFRS_Fact.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(186, 86)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 171
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(400, 86)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 172
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(392, 344)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(112, 32)
        Me.cmdSelectionner.TabIndex = 168
        Me.cmdSelectionner.Texte = "Sélectionner"
        Me.cmdSelectionner.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner.ToolTipText = Nothing
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(600, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 166
        Me.PictureBox5.TabStop = False
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(512, 344)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 163
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(476, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(136, 24)
        Me.lblTitre.TabIndex = 165
        Me.lblTitre.Text = "Sélection d'une facture"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(462, 16)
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
        Me.PictureBox3.Size = New System.Drawing.Size(480, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 162
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 336)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(616, 72)
        Me.PictureBox1.TabIndex = 160
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(644, 32)
        Me.PictureBox2.TabIndex = 161
        Me.PictureBox2.TabStop = False
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 4
        Me.AllarexLoupe4.a_Tab = Me.TabFRS_Fact
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(558, 86)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe4.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "Fournisseur : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFournisseur
        '
        Me.cmdFournisseur.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdFournisseur.AutoEllipsis = True
        Me.cmdFournisseur.LinkColor = System.Drawing.Color.Navy
        Me.cmdFournisseur.Location = New System.Drawing.Point(81, 52)
        Me.cmdFournisseur.Name = "cmdFournisseur"
        Me.cmdFournisseur.Size = New System.Drawing.Size(511, 20)
        Me.cmdFournisseur.TabIndex = 185
        Me.cmdFournisseur.TabStop = True
        Me.cmdFournisseur.Tag = "0"
        Me.cmdFournisseur.Text = "Veuillez sélectionner un fournisseur"
        Me.cmdFournisseur.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFournisseur.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'frmFRS_Fact_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(600, 381)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdFournisseur)
        Me.Controls.Add(Me.TabFRS_Fact)
        Me.Controls.Add(Me.cmdSelectionner)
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
        Me.Name = "frmFRS_Fact_Selectionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner une facture fournisseur"
        CType(Me.TabFRS_Fact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
