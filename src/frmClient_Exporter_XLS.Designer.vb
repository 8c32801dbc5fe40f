<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClient_Exporter_XLS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClient_Exporter_XLS))
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuRestaurer = New System.Windows.Forms.ContextMenu()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.cmdExporter = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbClient_Type = New System.Windows.Forms.ComboBox()
        Me.OptCLient_Type_2 = New System.Windows.Forms.RadioButton()
        Me.OptCLient_Type_1 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.OptCLient_Type_0 = New System.Windows.Forms.RadioButton()
        Me.cmbCLT_Critere_Lettre = New System.Windows.Forms.ComboBox()
        Me.cmdFermer = New PrileTor.AllarexBoutonXP()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Depuis un fichier..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Depuis la sauvegarde sur internet"
        '
        'mnuRestaurer
        '
        Me.mnuRestaurer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(-4, 37)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(429, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 184
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(273, 13)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(163, 24)
        Me.lblTitre.TabIndex = 183
        Me.lblTitre.Text = "Exporter la base des clients"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(259, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 182
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-4, -3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(272, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 181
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
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-140, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(565, 40)
        Me.PictureBox2.TabIndex = 185
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-101, 170)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(725, 48)
        Me.PictureBox22.TabIndex = 186
        Me.PictureBox22.TabStop = False
        '
        'cmdExporter
        '
        Me.cmdExporter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExporter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdExporter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdExporter.CommandArgument = Nothing
        Me.cmdExporter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExporter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExporter.Location = New System.Drawing.Point(226, 177)
        Me.cmdExporter.Name = "cmdExporter"
        Me.cmdExporter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdExporter.Picture_File = CType(resources.GetObject("cmdExporter.Picture_File"), System.Drawing.Image)
        Me.cmdExporter.Size = New System.Drawing.Size(105, 32)
        Me.cmdExporter.TabIndex = 189
        Me.cmdExporter.Texte = "Exporter"
        Me.cmdExporter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdExporter.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Label16)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbClient_Type)
        Me.AllarexGroupBox1.Controls.Add(Me.OptCLient_Type_2)
        Me.AllarexGroupBox1.Controls.Add(Me.OptCLient_Type_1)
        Me.AllarexGroupBox1.Controls.Add(Me.Label10)
        Me.AllarexGroupBox1.Controls.Add(Me.Label13)
        Me.AllarexGroupBox1.Controls.Add(Me.OptCLient_Type_0)
        Me.AllarexGroupBox1.Controls.Add(Me.cmbCLT_Critere_Lettre)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(12, 46)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Filtres d'exportation"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(398, 114)
        Me.AllarexGroupBox1.TabIndex = 188
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(14, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(157, 20)
        Me.Label16.TabIndex = 165
        Me.Label16.Text = "Dont le nom commence par :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbClient_Type
        '
        Me.CmbClient_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbClient_Type.Location = New System.Drawing.Point(103, 79)
        Me.CmbClient_Type.Name = "CmbClient_Type"
        Me.CmbClient_Type.Size = New System.Drawing.Size(282, 21)
        Me.CmbClient_Type.TabIndex = 231
        '
        'OptCLient_Type_2
        '
        Me.OptCLient_Type_2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OptCLient_Type_2.Checked = True
        Me.OptCLient_Type_2.Location = New System.Drawing.Point(202, 52)
        Me.OptCLient_Type_2.Name = "OptCLient_Type_2"
        Me.OptCLient_Type_2.Size = New System.Drawing.Size(49, 17)
        Me.OptCLient_Type_2.TabIndex = 234
        Me.OptCLient_Type_2.TabStop = True
        Me.OptCLient_Type_2.Text = "Tous"
        Me.OptCLient_Type_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'OptCLient_Type_1
        '
        Me.OptCLient_Type_1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OptCLient_Type_1.Location = New System.Drawing.Point(257, 52)
        Me.OptCLient_Type_1.Name = "OptCLient_Type_1"
        Me.OptCLient_Type_1.Size = New System.Drawing.Size(51, 17)
        Me.OptCLient_Type_1.TabIndex = 229
        Me.OptCLient_Type_1.Text = "Client"
        Me.OptCLient_Type_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(14, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 20)
        Me.Label10.TabIndex = 232
        Me.Label10.Text = "Le client est considéré comme un :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(14, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 20)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Type de client : "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptCLient_Type_0
        '
        Me.OptCLient_Type_0.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.OptCLient_Type_0.Location = New System.Drawing.Point(314, 52)
        Me.OptCLient_Type_0.Name = "OptCLient_Type_0"
        Me.OptCLient_Type_0.Size = New System.Drawing.Size(67, 17)
        Me.OptCLient_Type_0.TabIndex = 230
        Me.OptCLient_Type_0.Text = "Prospect"
        Me.OptCLient_Type_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'cmbCLT_Critere_Lettre
        '
        Me.cmbCLT_Critere_Lettre.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbCLT_Critere_Lettre.Location = New System.Drawing.Point(177, 20)
        Me.cmbCLT_Critere_Lettre.Name = "cmbCLT_Critere_Lettre"
        Me.cmbCLT_Critere_Lettre.Size = New System.Drawing.Size(56, 21)
        Me.cmbCLT_Critere_Lettre.TabIndex = 166
        '
        'cmdFermer
        '
        Me.cmdFermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdFermer.CommandArgument = Nothing
        Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFermer.Location = New System.Drawing.Point(337, 177)
        Me.cmdFermer.Name = "cmdFermer"
        Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
        Me.cmdFermer.Size = New System.Drawing.Size(72, 32)
        Me.cmdFermer.TabIndex = 187
        Me.cmdFermer.Texte = "Fermer"
        Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdFermer.ToolTipText = Nothing
        '
        'frmClient_Exporter_XLS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdFermer
        Me.ClientSize = New System.Drawing.Size(419, 216)
        Me.Controls.Add(Me.cmdExporter)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.cmdFermer)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClient_Exporter_XLS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Exporter la base client"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRestaurer As System.Windows.Forms.ContextMenu
    Friend WithEvents cmdFermer As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents cmbCLT_Critere_Lettre As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents OptCLient_Type_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptCLient_Type_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptCLient_Type_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbClient_Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExporter As PrileTor.AllarexBoutonXP
End Class
