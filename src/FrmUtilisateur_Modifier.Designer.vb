<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUtilisateur_Modifier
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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents chkDroit As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtNom As PrileTor.AllarexTexteBox
    Friend WithEvents txtLogin As PrileTor.AllarexTexteBox
    Friend WithEvents txtPwd01 As PrileTor.AllarexTexteBox
    Friend WithEvents txtPwd02 As PrileTor.AllarexTexteBox
    Friend WithEvents lblUTILISATEUR_ID As System.Windows.Forms.Label
    Friend WithEvents CmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUtilisateur_Modifier))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkDroit = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblUTILISATEUR_ID = New System.Windows.Forms.Label()
        Me.CmdModifier = New PrileTor.AllarexBoutonXP()
        Me.txtPwd02 = New PrileTor.AllarexTexteBox()
        Me.txtPwd01 = New PrileTor.AllarexTexteBox()
        Me.txtLogin = New PrileTor.AllarexTexteBox()
        Me.txtNom = New PrileTor.AllarexTexteBox()
        Me.cmdAjouter = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 336)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(464, 48)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-24, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(464, 32)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(280, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(280, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Location = New System.Drawing.Point(294, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(122, 24)
        Me.lblTitre.TabIndex = 8
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(416, 2)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 9
        Me.PictureBox5.TabStop = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Nom Prénom de l'employé :"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Nom d'utilisateur :"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Mot de passe :"
        '
        'chkDroit
        '
        Me.chkDroit.IntegralHeight = False
        Me.chkDroit.Items.AddRange(New Object() {"Cet utilisateur peut accéder à la rubrique Facturation", "Cet utilisateur peut accéder à la rubrique Devis", "Cet utilisateur peut accéder à la rubrique Clients", "Cet utilisateur peut accéder à la rubrique Fournisseurs", "Cet utilisateur peut accéder à la rubrique Règlements", "Cet utilisateur peut accéder à la rubrique Articles", "Cet utilisateur peut accéder à la rubriques Statistiques", "Cet utilisateur a le droit de modifier la configuration du logiciel", "Cet utilisateur a le droit de gérer les utilisateurs"})
        Me.chkDroit.Location = New System.Drawing.Point(18, 17)
        Me.chkDroit.Name = "chkDroit"
        Me.chkDroit.Size = New System.Drawing.Size(360, 148)
        Me.chkDroit.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(5, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Ressaisir le mot de passe :"
        '
        'lblUTILISATEUR_ID
        '
        Me.lblUTILISATEUR_ID.Location = New System.Drawing.Point(40, 352)
        Me.lblUTILISATEUR_ID.Name = "lblUTILISATEUR_ID"
        Me.lblUTILISATEUR_ID.Size = New System.Drawing.Size(100, 23)
        Me.lblUTILISATEUR_ID.TabIndex = 23
        Me.lblUTILISATEUR_ID.Text = "0"
        Me.lblUTILISATEUR_ID.Visible = False
        '
        'CmdModifier
        '
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(234, 344)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Picture_File = CType(resources.GetObject("CmdModifier.Picture_File"), System.Drawing.Image)
        Me.CmdModifier.Size = New System.Drawing.Size(80, 32)
        Me.CmdModifier.TabIndex = 24
        Me.CmdModifier.Texte = "Modifier"
        Me.CmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.CmdModifier.ToolTipText = Nothing
        '
        'txtPwd02
        '
        Me.txtPwd02.Argument = Nothing
        Me.txtPwd02.Location = New System.Drawing.Point(164, 126)
        Me.txtPwd02.MaxLength = 50
        Me.txtPwd02.Name = "txtPwd02"
        Me.txtPwd02.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd02.Size = New System.Drawing.Size(236, 20)
        Me.txtPwd02.TabIndex = 22
        Me.txtPwd02.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtPwd01
        '
        Me.txtPwd01.Argument = Nothing
        Me.txtPwd01.Location = New System.Drawing.Point(164, 100)
        Me.txtPwd01.MaxLength = 50
        Me.txtPwd01.Name = "txtPwd01"
        Me.txtPwd01.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd01.Size = New System.Drawing.Size(236, 20)
        Me.txtPwd01.TabIndex = 21
        Me.txtPwd01.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtLogin
        '
        Me.txtLogin.Argument = Nothing
        Me.txtLogin.Location = New System.Drawing.Point(164, 74)
        Me.txtLogin.MaxLength = 50
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(236, 20)
        Me.txtLogin.TabIndex = 20
        Me.txtLogin.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'txtNom
        '
        Me.txtNom.Argument = Nothing
        Me.txtNom.Location = New System.Drawing.Point(164, 48)
        Me.txtNom.MaxLength = 50
        Me.txtNom.Name = "txtNom"
        Me.txtNom.Size = New System.Drawing.Size(236, 20)
        Me.txtNom.TabIndex = 19
        Me.txtNom.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdAjouter
        '
        Me.cmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAjouter.CommandArgument = Nothing
        Me.cmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAjouter.Location = New System.Drawing.Point(234, 344)
        Me.cmdAjouter.Name = "cmdAjouter"
        Me.cmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAjouter.Picture_File = CType(resources.GetObject("cmdAjouter.Picture_File"), System.Drawing.Image)
        Me.cmdAjouter.Size = New System.Drawing.Size(80, 32)
        Me.cmdAjouter.TabIndex = 5
        Me.cmdAjouter.Texte = "Ajouter"
        Me.cmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAjouter.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(320, 344)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 4
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.chkDroit)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 152)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Droit de l'utilisateur"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(392, 178)
        Me.AllarexGroupBox1.TabIndex = 25
        '
        'FrmUtilisateur_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(408, 383)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.txtPwd02)
        Me.Controls.Add(Me.txtPwd01)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.txtNom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdAjouter)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.lblUTILISATEUR_ID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUtilisateur_Modifier"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
