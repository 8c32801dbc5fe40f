Partial Class frmbackup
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdFermer As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents chkBackup As System.Windows.Forms.CheckBox
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents cmdEmplacement As PrileTor.AllarexBoutonXP
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents chkBackupFichier As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackupInternet As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPeriodicite As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSauvegarder As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdRestaurer As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdValider As PrileTor.AllarexBoutonXP
    Friend WithEvents mnuRestaurer As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAvancement As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmbackup))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.txtDestination = New System.Windows.Forms.TextBox
        Me.chkBackupFichier = New System.Windows.Forms.CheckBox
        Me.chkBackupInternet = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPeriodicite = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.mnuRestaurer = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAvancement = New System.Windows.Forms.Label
        Me.cmdValider = New PrileTor.AllarexBoutonXP
        Me.cmdRestaurer = New PrileTor.AllarexBoutonXP
        Me.cmdSauvegarder = New PrileTor.AllarexBoutonXP
        Me.cmdEmplacement = New PrileTor.AllarexBoutonXP
        Me.cmdFermer = New PrileTor.AllarexBoutonXP
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(93, Byte), CType(159, Byte), CType(200, Byte))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(472, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 156
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(368, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(88, 24)
        Me.lblTitre.TabIndex = 155
        Me.lblTitre.Text = "Sauvegardes"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(354, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 154
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(93, Byte), CType(159, Byte), CType(200, Byte))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(272, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 153
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(97, Byte), CType(140, Byte))
        Me.PictureBox2.Location = New System.Drawing.Point(-136, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 40)
        Me.PictureBox2.TabIndex = 157
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(97, Byte), CType(140, Byte))
        Me.PictureBox22.Location = New System.Drawing.Point(-136, 247)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 158
        Me.PictureBox22.TabStop = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'chkBackup
        '
        Me.chkBackup.Location = New System.Drawing.Point(19, 46)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkBackup.Size = New System.Drawing.Size(244, 21)
        Me.chkBackup.TabIndex = 163
        Me.chkBackup.Text = "Faire des sauvegardes depuis ce poste"
        '
        'txtDestination
        '
        Me.txtDestination.Enabled = False
        Me.txtDestination.Location = New System.Drawing.Point(177, 144)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(215, 20)
        Me.txtDestination.TabIndex = 176
        '
        'chkBackupFichier
        '
        Me.chkBackupFichier.Enabled = False
        Me.chkBackupFichier.Location = New System.Drawing.Point(24, 120)
        Me.chkBackupFichier.Name = "chkBackupFichier"
        Me.chkBackupFichier.Size = New System.Drawing.Size(408, 24)
        Me.chkBackupFichier.TabIndex = 175
        Me.chkBackupFichier.Text = "Copier la sauvegarde dans un fichier"
        '
        'chkBackupInternet
        '
        Me.chkBackupInternet.Enabled = False
        Me.chkBackupInternet.Location = New System.Drawing.Point(24, 96)
        Me.chkBackupInternet.Name = "chkBackupInternet"
        Me.chkBackupInternet.Size = New System.Drawing.Size(408, 24)
        Me.chkBackupInternet.TabIndex = 174
        Me.chkBackupInternet.Text = "Copier la sauvegarde sur internet"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 20)
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "Destination par défaut :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPeriodicite
        '
        Me.cmbPeriodicite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriodicite.Enabled = False
        Me.cmbPeriodicite.Items.AddRange(New Object() {"Journalière", "Hebdomadaire", "Mensuelle"})
        Me.cmbPeriodicite.Location = New System.Drawing.Point(86, 23)
        Me.cmbPeriodicite.Name = "cmbPeriodicite"
        Me.cmbPeriodicite.Size = New System.Drawing.Size(144, 21)
        Me.cmbPeriodicite.TabIndex = 172
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 20)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "Périodicité :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuRestaurer
        '
        Me.mnuRestaurer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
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
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "Avancement :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAvancement
        '
        Me.lblAvancement.Location = New System.Drawing.Point(91, 222)
        Me.lblAvancement.Name = "lblAvancement"
        Me.lblAvancement.Size = New System.Drawing.Size(357, 16)
        Me.lblAvancement.TabIndex = 182
        Me.lblAvancement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdValider
        '
        Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(0, Byte), CType(97, Byte), CType(140, Byte))
        Me.cmdValider.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdValider.CommandArgument = Nothing
        Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdValider.Location = New System.Drawing.Point(274, 255)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdValider.Picture_File = CType(resources.GetObject("cmdValider.Picture_File"), System.Drawing.Image)
        Me.cmdValider.Size = New System.Drawing.Size(84, 32)
        Me.cmdValider.TabIndex = 180
        Me.cmdValider.Texte = "Valider"
        Me.cmdValider.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdValider.ToolTipText = Nothing
        '
        'cmdRestaurer
        '
        Me.cmdRestaurer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
        Me.cmdRestaurer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdRestaurer.CommandArgument = Nothing
        Me.cmdRestaurer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdRestaurer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdRestaurer.Location = New System.Drawing.Point(222, 184)
        Me.cmdRestaurer.Name = "cmdRestaurer"
        Me.cmdRestaurer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdRestaurer.Picture_File = Nothing
        Me.cmdRestaurer.Size = New System.Drawing.Size(226, 32)
        Me.cmdRestaurer.TabIndex = 179
        Me.cmdRestaurer.Texte = "Restaurer une sauvegarde maintenant"
        Me.cmdRestaurer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdRestaurer.ToolTipText = Nothing
        '
        'cmdSauvegarder
        '
        Me.cmdSauvegarder.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
        Me.cmdSauvegarder.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdSauvegarder.CommandArgument = Nothing
        Me.cmdSauvegarder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSauvegarder.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSauvegarder.Location = New System.Drawing.Point(8, 184)
        Me.cmdSauvegarder.Name = "cmdSauvegarder"
        Me.cmdSauvegarder.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdSauvegarder.Picture_File = Nothing
        Me.cmdSauvegarder.Size = New System.Drawing.Size(208, 32)
        Me.cmdSauvegarder.TabIndex = 178
        Me.cmdSauvegarder.Texte = "Faire une sauvegarde maintenant"
        Me.cmdSauvegarder.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdSauvegarder.ToolTipText = Nothing
        '
        'cmdEmplacement
        '
        Me.cmdEmplacement.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
        Me.cmdEmplacement.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdEmplacement.CommandArgument = Nothing
        Me.cmdEmplacement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEmplacement.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdEmplacement.Enabled = False
        Me.cmdEmplacement.Location = New System.Drawing.Point(392, 96)
        Me.cmdEmplacement.Name = "cmdEmplacement"
        Me.cmdEmplacement.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdEmplacement.Picture_File = Nothing
        Me.cmdEmplacement.Size = New System.Drawing.Size(32, 20)
        Me.cmdEmplacement.TabIndex = 177
        Me.cmdEmplacement.Texte = "..."
        Me.cmdEmplacement.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdEmplacement.ToolTipText = Nothing
        '
        'cmdFermer
        '
        Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(0, Byte), CType(97, Byte), CType(140, Byte))
        Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdFermer.CommandArgument = Nothing
        Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFermer.Location = New System.Drawing.Point(364, 255)
        Me.cmdFermer.Name = "cmdFermer"
        Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
        Me.cmdFermer.Size = New System.Drawing.Size(84, 32)
        Me.cmdFermer.TabIndex = 162
        Me.cmdFermer.Texte = "Fermer"
        Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdFermer.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.cmbPeriodicite)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdEmplacement)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(93, Byte), CType(159, Byte), CType(200, Byte))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(0, Byte), CType(97, Byte), CType(140, Byte))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(440, 128)
        Me.AllarexGroupBox1.TabIndex = 164
        '
        'frmbackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdFermer
        Me.ClientSize = New System.Drawing.Size(456, 295)
        Me.Controls.Add(Me.lblAvancement)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.cmdRestaurer)
        Me.Controls.Add(Me.cmdSauvegarder)
        Me.Controls.Add(Me.txtDestination)
        Me.Controls.Add(Me.cmdFermer)
        Me.Controls.Add(Me.chkBackupFichier)
        Me.Controls.Add(Me.chkBackupInternet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkBackup)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmbackup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sauvegarde de la base de données"
        Me.TopMost = True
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
End Class
