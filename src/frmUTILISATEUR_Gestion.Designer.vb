<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUTILISATEUR_Gestion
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

    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lstUtilisateur As System.Windows.Forms.ListView
    Friend WithEvents cmdUTILISATEUR_Supprimer As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdUTILISATEUR_Modifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdUTILISATEUR_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents chkUtilisateur As System.Windows.Forms.CheckBox
    Friend WithEvents ImgUtilisateur As System.Windows.Forms.ImageList

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUTILISATEUR_Gestion))
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lstUtilisateur = New System.Windows.Forms.ListView
        Me.ImgUtilisateur = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdUTILISATEUR_Supprimer = New PrileTor.AllarexBoutonXP
        Me.CmdUTILISATEUR_Modifier = New PrileTor.AllarexBoutonXP
        Me.cmdUTILISATEUR_Ajouter = New PrileTor.AllarexBoutonXP
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox
        Me.chkUtilisateur = New System.Windows.Forms.CheckBox
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(352, 304)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(72, 32)
        Me.cmdAnnuler.TabIndex = 29
        Me.cmdAnnuler.Texte = "Fermer"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(448, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 33
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Location = New System.Drawing.Point(328, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(112, 24)
        Me.lblTitre.TabIndex = 32
        Me.lblTitre.Text = "Utilisateurs"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(314, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 31
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(280, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 28
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 296)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(464, 48)
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-16, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(464, 32)
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'lstUtilisateur
        '
        Me.lstUtilisateur.FullRowSelect = True
        Me.lstUtilisateur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lstUtilisateur.Location = New System.Drawing.Point(16, 88)
        Me.lstUtilisateur.MultiSelect = False
        Me.lstUtilisateur.Name = "lstUtilisateur"
        Me.lstUtilisateur.Size = New System.Drawing.Size(408, 152)
        Me.lstUtilisateur.SmallImageList = Me.ImgUtilisateur
        Me.lstUtilisateur.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstUtilisateur.StateImageList = Me.ImgUtilisateur
        Me.lstUtilisateur.TabIndex = 39
        Me.lstUtilisateur.UseCompatibleStateImageBehavior = False
        Me.lstUtilisateur.View = System.Windows.Forms.View.List
        '
        'ImgUtilisateur
        '
        Me.ImgUtilisateur.ImageStream = CType(resources.GetObject("ImgUtilisateur.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgUtilisateur.TransparentColor = System.Drawing.Color.White
        Me.ImgUtilisateur.Images.SetKeyName(0, "")
        '
        'cmdUTILISATEUR_Supprimer
        '
        Me.cmdUTILISATEUR_Supprimer.Bouton_BackGround = System.Drawing.Color.White
        Me.cmdUTILISATEUR_Supprimer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdUTILISATEUR_Supprimer.CommandArgument = Nothing
        Me.cmdUTILISATEUR_Supprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUTILISATEUR_Supprimer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdUTILISATEUR_Supprimer.Enabled = False
        Me.cmdUTILISATEUR_Supprimer.Location = New System.Drawing.Point(184, 174)
        Me.cmdUTILISATEUR_Supprimer.Name = "cmdUTILISATEUR_Supprimer"
        Me.cmdUTILISATEUR_Supprimer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdUTILISATEUR_Supprimer.Picture_File = CType(resources.GetObject("cmdUTILISATEUR_Supprimer.Picture_File"), System.Drawing.Image)
        Me.cmdUTILISATEUR_Supprimer.Size = New System.Drawing.Size(88, 30)
        Me.cmdUTILISATEUR_Supprimer.TabIndex = 38
        Me.cmdUTILISATEUR_Supprimer.Texte = "Supprimer"
        Me.cmdUTILISATEUR_Supprimer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdUTILISATEUR_Supprimer.ToolTipText = Nothing
        '
        'CmdUTILISATEUR_Modifier
        '
        Me.CmdUTILISATEUR_Modifier.Bouton_BackGround = System.Drawing.Color.White
        Me.CmdUTILISATEUR_Modifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdUTILISATEUR_Modifier.CommandArgument = Nothing
        Me.CmdUTILISATEUR_Modifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdUTILISATEUR_Modifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdUTILISATEUR_Modifier.Enabled = False
        Me.CmdUTILISATEUR_Modifier.Location = New System.Drawing.Point(96, 174)
        Me.CmdUTILISATEUR_Modifier.Name = "CmdUTILISATEUR_Modifier"
        Me.CmdUTILISATEUR_Modifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdUTILISATEUR_Modifier.Picture_File = CType(resources.GetObject("CmdUTILISATEUR_Modifier.Picture_File"), System.Drawing.Image)
        Me.CmdUTILISATEUR_Modifier.Size = New System.Drawing.Size(80, 30)
        Me.CmdUTILISATEUR_Modifier.TabIndex = 37
        Me.CmdUTILISATEUR_Modifier.Texte = "Modifier"
        Me.CmdUTILISATEUR_Modifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdUTILISATEUR_Modifier.ToolTipText = Nothing
        '
        'cmdUTILISATEUR_Ajouter
        '
        Me.cmdUTILISATEUR_Ajouter.Bouton_BackGround = System.Drawing.Color.White
        Me.cmdUTILISATEUR_Ajouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdUTILISATEUR_Ajouter.CommandArgument = Nothing
        Me.cmdUTILISATEUR_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUTILISATEUR_Ajouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdUTILISATEUR_Ajouter.Enabled = False
        Me.cmdUTILISATEUR_Ajouter.Location = New System.Drawing.Point(8, 174)
        Me.cmdUTILISATEUR_Ajouter.Name = "cmdUTILISATEUR_Ajouter"
        Me.cmdUTILISATEUR_Ajouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdUTILISATEUR_Ajouter.Picture_File = CType(resources.GetObject("cmdUTILISATEUR_Ajouter.Picture_File"), System.Drawing.Image)
        Me.cmdUTILISATEUR_Ajouter.Size = New System.Drawing.Size(80, 30)
        Me.cmdUTILISATEUR_Ajouter.TabIndex = 36
        Me.cmdUTILISATEUR_Ajouter.Texte = "Ajouter"
        Me.cmdUTILISATEUR_Ajouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdUTILISATEUR_Ajouter.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.cmdUTILISATEUR_Supprimer)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdUTILISATEUR_Ajouter)
        Me.AllarexGroupBox1.Controls.Add(Me.CmdUTILISATEUR_Modifier)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 72)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Liste des utilisateurs"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(424, 216)
        Me.AllarexGroupBox1.TabIndex = 35
        '
        'chkUtilisateur
        '
        Me.chkUtilisateur.Location = New System.Drawing.Point(8, 40)
        Me.chkUtilisateur.Name = "chkUtilisateur"
        Me.chkUtilisateur.Size = New System.Drawing.Size(416, 24)
        Me.chkUtilisateur.TabIndex = 34
        Me.chkUtilisateur.Text = "Je souhaite utiliser la fonction de gestions des utilisateurs"
        '
        'frmUTILISATEUR_Gestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(434, 343)
        Me.Controls.Add(Me.lstUtilisateur)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.chkUtilisateur)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUTILISATEUR_Gestion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestion des utilisateurs"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
