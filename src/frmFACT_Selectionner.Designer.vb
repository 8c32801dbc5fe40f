<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFACT_Selectionner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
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
    Friend WithEvents cmdClient As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabFact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFACT_Selectionner))
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe()
        Me.TabFact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe()
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe()
        Me.cmdSelectionner = New PrileTor.AllarexBoutonXP()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdClient = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.TabFact, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.AllarexLoupe1.a_Tab = Me.TabFact
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(75, 87)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 170
        '
        'TabFact
        '
        Me.TabFact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFact.AutoClipboard = True
        Me.TabFact.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.TabFact.BackColor = System.Drawing.Color.White
        Me.TabFact.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabFact.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabFact.BackColorFixed = System.Drawing.Color.Silver
        Me.TabFact.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabFact.Cols = 4
        Me.TabFact.ColumnInfo = resources.GetString("TabFact.ColumnInfo")
        Me.TabFact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabFact.ExtendLastCol = True
        Me.TabFact.FixedCols = 0
        Me.TabFact.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabFact.ForeColor = System.Drawing.Color.Black
        Me.TabFact.ForeColorFixed = System.Drawing.Color.Black
        Me.TabFact.ForeColorSel = System.Drawing.Color.White
        Me.TabFact.GridColor = System.Drawing.Color.Silver
        Me.TabFact.GridColorFixed = System.Drawing.Color.Black
        Me.TabFact.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.Both
        Me.TabFact.Location = New System.Drawing.Point(8, 84)
        Me.TabFact.Name = "TabFact"
        Me.TabFact.NodeClosedPicture = Nothing
        Me.TabFact.NodeOpenPicture = Nothing
        Me.TabFact.OutlineCol = -1
        Me.TabFact.Rows = 1
        Me.TabFact.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.Free
        Me.TabFact.Size = New System.Drawing.Size(584, 244)
        Me.TabFact.StyleInfo = resources.GetString("TabFact.StyleInfo")
        Me.TabFact.TabIndex = 169
        Me.TabFact.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 2
        Me.AllarexLoupe2.a_Tab = Me.TabFact
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(314, 87)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 171
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 3
        Me.AllarexLoupe3.a_Tab = Me.TabFact
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(558, 87)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 172
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(408, 344)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(96, 32)
        Me.cmdSelectionner.TabIndex = 168
        Me.cmdSelectionner.Texte = "Sélectionner"
        Me.cmdSelectionner.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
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
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(512, 344)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 163
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(474, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(134, 24)
        Me.lblTitre.TabIndex = 165
        Me.lblTitre.Text = "Sélection d'une facture"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(460, 16)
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
        Me.PictureBox3.Size = New System.Drawing.Size(360, 40)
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
        Me.PictureBox2.Size = New System.Drawing.Size(644, 40)
        Me.PictureBox2.TabIndex = 161
        Me.PictureBox2.TabStop = False
        '
        'cmdClient
        '
        Me.cmdClient.ActiveLinkColor = System.Drawing.Color.Navy
        Me.cmdClient.AutoEllipsis = True
        Me.cmdClient.LinkColor = System.Drawing.Color.Navy
        Me.cmdClient.Location = New System.Drawing.Point(56, 55)
        Me.cmdClient.Name = "cmdClient"
        Me.cmdClient.Size = New System.Drawing.Size(536, 20)
        Me.cmdClient.TabIndex = 183
        Me.cmdClient.TabStop = True
        Me.cmdClient.Tag = "0"
        Me.cmdClient.Text = "Veuillez sélectionner un client"
        Me.cmdClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClient.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "Client : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFACT_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(600, 381)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdClient)
        Me.Controls.Add(Me.TabFact)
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
        Me.Name = "frmFACT_Selectionner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sélectionner une facture client"
        CType(Me.TabFact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
