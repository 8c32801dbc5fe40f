<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArt_Fam_Selectionner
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

    Friend WithEvents cmdFAM_Supprimer As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdFAM_Modifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents cmdFAM_Ajouter As PrileTor.AllarexBoutonPopup
    Friend WithEvents TreeCat As PrileTor.AllarexTreeview
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox5 As PrileTor.AllarexGroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSelectionner As PrileTor.AllarexBoutonXP
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArt_Fam_Selectionner))
        Me.cmdFAM_Supprimer = New PrileTor.AllarexBoutonPopup()
        Me.cmdFAM_Modifier = New PrileTor.AllarexBoutonPopup()
        Me.cmdFAM_Ajouter = New PrileTor.AllarexBoutonPopup()
        Me.TreeCat = New PrileTor.AllarexTreeview()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox5 = New PrileTor.AllarexGroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdSelectionner = New PrileTor.AllarexBoutonXP()
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFAM_Supprimer
        '
        Me.cmdFAM_Supprimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFAM_Supprimer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFAM_Supprimer.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFAM_Supprimer.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFAM_Supprimer.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFAM_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFAM_Supprimer.ImageBouton = CType(resources.GetObject("cmdFAM_Supprimer.ImageBouton"), System.Drawing.Image)
        Me.cmdFAM_Supprimer.Location = New System.Drawing.Point(80, 504)
        Me.cmdFAM_Supprimer.Name = "cmdFAM_Supprimer"
        Me.cmdFAM_Supprimer.Size = New System.Drawing.Size(22, 22)
        Me.cmdFAM_Supprimer.TabIndex = 130
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFAM_Supprimer, "Supprimer une famille")
        Me.cmdFAM_Supprimer.ToolTipText = "Supprimer une famille"
        '
        'cmdFAM_Modifier
        '
        Me.cmdFAM_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFAM_Modifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFAM_Modifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFAM_Modifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFAM_Modifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFAM_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFAM_Modifier.ImageBouton = CType(resources.GetObject("cmdFAM_Modifier.ImageBouton"), System.Drawing.Image)
        Me.cmdFAM_Modifier.Location = New System.Drawing.Point(48, 504)
        Me.cmdFAM_Modifier.Name = "cmdFAM_Modifier"
        Me.cmdFAM_Modifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdFAM_Modifier.TabIndex = 129
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFAM_Modifier, "Renommer une famille")
        Me.cmdFAM_Modifier.ToolTipText = "Renommer une famille"
        '
        'cmdFAM_Ajouter
        '
        Me.cmdFAM_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFAM_Ajouter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFAM_Ajouter.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdFAM_Ajouter.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdFAM_Ajouter.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdFAM_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFAM_Ajouter.ImageBouton = CType(resources.GetObject("cmdFAM_Ajouter.ImageBouton"), System.Drawing.Image)
        Me.cmdFAM_Ajouter.Location = New System.Drawing.Point(16, 504)
        Me.cmdFAM_Ajouter.Name = "cmdFAM_Ajouter"
        Me.cmdFAM_Ajouter.Size = New System.Drawing.Size(22, 22)
        Me.cmdFAM_Ajouter.TabIndex = 128
        Me.C1SuperTooltip1.SetToolTip(Me.cmdFAM_Ajouter, "Ajouter une famille")
        Me.cmdFAM_Ajouter.ToolTipText = "Ajouter une famille"
        '
        'TreeCat
        '
        Me.TreeCat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TreeCat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeCat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreeCat.HideSelection = False
        Me.TreeCat.ImageIndex = 0
        Me.TreeCat.ImageList = Me.ImageList
        Me.TreeCat.LabelEdit = True
        Me.TreeCat.Location = New System.Drawing.Point(16, 64)
        Me.TreeCat.Name = "TreeCat"
        Me.TreeCat.SelectedImageIndex = 0
        Me.TreeCat.Size = New System.Drawing.Size(351, 440)
        Me.TreeCat.TabIndex = 127
        Me.TreeCat.Text = "Noeud2"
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
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(284, 552)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(92, 32)
        Me.cmdAnnuler.TabIndex = 126
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 544)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(392, 48)
        Me.PictureBox22.TabIndex = 125
        Me.PictureBox22.TabStop = False
        '
        'AllarexGroupBox5
        '
        Me.AllarexGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox5.AutoSize = True
        Me.AllarexGroupBox5.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox5.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox5.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox5.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox5.Name = "AllarexGroupBox5"
        Me.AllarexGroupBox5.Nom = "Familles"
        Me.AllarexGroupBox5.Size = New System.Drawing.Size(374, 488)
        Me.AllarexGroupBox5.TabIndex = 124
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(384, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 122
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(258, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(128, 24)
        Me.lblTitre.TabIndex = 121
        Me.lblTitre.Text = "Selectionner une famille"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(244, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 120
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(192, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 119
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(401, 40)
        Me.PictureBox2.TabIndex = 123
        Me.PictureBox2.TabStop = False
        '
        'cmdSelectionner
        '
        Me.cmdSelectionner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectionner.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdSelectionner.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSelectionner.CommandArgument = Nothing
        Me.cmdSelectionner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSelectionner.Location = New System.Drawing.Point(8, 552)
        Me.cmdSelectionner.Name = "cmdSelectionner"
        Me.cmdSelectionner.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSelectionner.Picture_File = CType(resources.GetObject("cmdSelectionner.Picture_File"), System.Drawing.Image)
        Me.cmdSelectionner.Size = New System.Drawing.Size(270, 32)
        Me.cmdSelectionner.TabIndex = 131
        Me.cmdSelectionner.Texte = "Sélectionner cette famille"
        Me.cmdSelectionner.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdSelectionner.ToolTipText = Nothing
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmArt_Fam_Selectionner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(386, 589)
        Me.Controls.Add(Me.cmdSelectionner)
        Me.Controls.Add(Me.cmdFAM_Supprimer)
        Me.Controls.Add(Me.cmdFAM_Modifier)
        Me.Controls.Add(Me.cmdFAM_Ajouter)
        Me.Controls.Add(Me.TreeCat)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.AllarexGroupBox5)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArt_Fam_Selectionner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selectionner une famille"
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
End Class
