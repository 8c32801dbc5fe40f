<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartie01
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

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmdValider As AllarexBoutonXP
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmdMail As System.Windows.Forms.LinkLabel
	Friend WithEvents cmdWeb As System.Windows.Forms.LinkLabel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents AllarexGroupBox2 As AllarexGroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents optACTIVATION_Offline As System.Windows.Forms.RadioButton
	Friend WithEvents optACTIVATION_Internet As System.Windows.Forms.RadioButton
	Friend WithEvents optAcheter As System.Windows.Forms.RadioButton
	Friend WithEvents cmdFermer As AllarexBoutonXP
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents optEssayer As System.Windows.Forms.RadioButton

	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartie01))
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.cmdFermer = New PrileTor.AllarexBoutonXP()
		Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
		Me.optACTIVATION_Offline = New System.Windows.Forms.RadioButton()
		Me.optACTIVATION_Internet = New System.Windows.Forms.RadioButton()
		Me.optAcheter = New System.Windows.Forms.RadioButton()
		Me.optEssayer = New System.Windows.Forms.RadioButton()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cmdValider = New PrileTor.AllarexBoutonXP()
		Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cmdWeb = New System.Windows.Forms.LinkLabel()
		Me.cmdMail = New System.Windows.Forms.LinkLabel()
		Me.Label4 = New System.Windows.Forms.Label()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AllarexGroupBox2.SuspendLayout()
		Me.AllarexGroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'PictureBox4
		'
		Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
		Me.PictureBox4.Location = New System.Drawing.Point(316, 0)
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.Size = New System.Drawing.Size(50, 56)
		Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox4.TabIndex = 30
		Me.PictureBox4.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(-250, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(572, 56)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 29
		Me.PictureBox1.TabStop = False
		'
		'cmdFermer
		'
		Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdFermer.CommandArgument = Nothing
		Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdFermer.Location = New System.Drawing.Point(248, 395)
		Me.cmdFermer.Name = "cmdFermer"
		Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
		Me.cmdFermer.Size = New System.Drawing.Size(104, 32)
		Me.cmdFermer.TabIndex = 37
		Me.cmdFermer.Texte = "Quitter"
		Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
		Me.cmdFermer.ToolTipText = Nothing
		'
		'AllarexGroupBox2
		'
		Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox2.AutoSize = True
		Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox2.Controls.Add(Me.optACTIVATION_Offline)
		Me.AllarexGroupBox2.Controls.Add(Me.optACTIVATION_Internet)
		Me.AllarexGroupBox2.Controls.Add(Me.optAcheter)
		Me.AllarexGroupBox2.Controls.Add(Me.optEssayer)
		Me.AllarexGroupBox2.Controls.Add(Me.Label3)
		Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox2.Location = New System.Drawing.Point(8, 258)
		Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
		Me.AllarexGroupBox2.Nom = ""
		Me.AllarexGroupBox2.Size = New System.Drawing.Size(345, 131)
		Me.AllarexGroupBox2.TabIndex = 36
		'
		'optACTIVATION_Offline
		'
		Me.optACTIVATION_Offline.AutoSize = True
		Me.optACTIVATION_Offline.Location = New System.Drawing.Point(25, 99)
		Me.optACTIVATION_Offline.Name = "optACTIVATION_Offline"
		Me.optACTIVATION_Offline.Size = New System.Drawing.Size(250, 17)
		Me.optACTIVATION_Offline.TabIndex = 30
		Me.optACTIVATION_Offline.Text = "Activer mon logiciel avec un code de débridage"
		Me.optACTIVATION_Offline.UseVisualStyleBackColor = True
		'
		'optACTIVATION_Internet
		'
		Me.optACTIVATION_Internet.AutoSize = True
		Me.optACTIVATION_Internet.Location = New System.Drawing.Point(25, 76)
		Me.optACTIVATION_Internet.Name = "optACTIVATION_Internet"
		Me.optACTIVATION_Internet.Size = New System.Drawing.Size(172, 17)
		Me.optACTIVATION_Internet.TabIndex = 29
		Me.optACTIVATION_Internet.Text = "Activer mon logiciel par internet"
		Me.optACTIVATION_Internet.UseVisualStyleBackColor = True
		'
		'optAcheter
		'
		Me.optAcheter.AutoSize = True
		Me.optAcheter.Location = New System.Drawing.Point(25, 53)
		Me.optAcheter.Name = "optAcheter"
		Me.optAcheter.Size = New System.Drawing.Size(108, 17)
		Me.optAcheter.TabIndex = 28
		Me.optAcheter.Text = "Acheter le logiciel"
		Me.optAcheter.UseVisualStyleBackColor = True
		'
		'optEssayer
		'
		Me.optEssayer.AutoSize = True
		Me.optEssayer.Checked = True
		Me.optEssayer.Location = New System.Drawing.Point(25, 30)
		Me.optEssayer.Name = "optEssayer"
		Me.optEssayer.Size = New System.Drawing.Size(190, 17)
		Me.optEssayer.TabIndex = 27
		Me.optEssayer.TabStop = True
		Me.optEssayer.Text = "Essayer le logiciel pendant 30 jours"
		Me.optEssayer.UseVisualStyleBackColor = True
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 11)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(185, 16)
		Me.Label3.TabIndex = 26
		Me.Label3.Text = "Que souhaitez-vous faire ?"
		'
		'cmdValider
		'
		Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdValider.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdValider.CommandArgument = Nothing
		Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdValider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdValider.Location = New System.Drawing.Point(143, 395)
		Me.cmdValider.Name = "cmdValider"
		Me.cmdValider.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdValider.Picture_File = CType(resources.GetObject("cmdValider.Picture_File"), System.Drawing.Image)
		Me.cmdValider.Size = New System.Drawing.Size(99, 32)
		Me.cmdValider.TabIndex = 28
		Me.cmdValider.Texte = "Valider"
		Me.cmdValider.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
		Me.cmdValider.ToolTipText = Nothing
		'
		'AllarexGroupBox1
		'
		Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox1.AutoSize = True
		Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox1.Controls.Add(Me.Label7)
		Me.AllarexGroupBox1.Controls.Add(Me.Label2)
		Me.AllarexGroupBox1.Controls.Add(Me.Label5)
		Me.AllarexGroupBox1.Controls.Add(Me.Label1)
		Me.AllarexGroupBox1.Controls.Add(Me.cmdWeb)
		Me.AllarexGroupBox1.Controls.Add(Me.cmdMail)
		Me.AllarexGroupBox1.Controls.Add(Me.Label4)
		Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 57)
		Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
		Me.AllarexGroupBox1.Nom = ""
		Me.AllarexGroupBox1.Size = New System.Drawing.Size(345, 195)
		Me.AllarexGroupBox1.TabIndex = 35
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(22, 71)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(309, 59)
		Me.Label7.TabIndex = 26
		Me.Label7.Text = "Editeur Logiciel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 Rue de l'Exemple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bâtiment A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0000" & _
            "0 VILLE - FRANCE"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(22, 130)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(144, 16)
		Me.Label2.TabIndex = 18
		Me.Label2.Text = "Téléphone : 01.23.45.67.89"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(22, 162)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(48, 16)
		Me.Label5.TabIndex = 22
		Me.Label5.Text = "Web :"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 11)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(323, 62)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = resources.GetString("Label1.Text")
		'
		'cmdWeb
		'
		Me.cmdWeb.LinkColor = System.Drawing.Color.Black
		Me.cmdWeb.Location = New System.Drawing.Point(82, 162)
		Me.cmdWeb.Name = "cmdWeb"
		Me.cmdWeb.Size = New System.Drawing.Size(176, 16)
		Me.cmdWeb.TabIndex = 23
		Me.cmdWeb.TabStop = True
		Me.cmdWeb.Text = "www.editeur-logiciel.example"
		'
		'cmdMail
		'
		Me.cmdMail.LinkColor = System.Drawing.Color.Black
		Me.cmdMail.Location = New System.Drawing.Point(82, 146)
		Me.cmdMail.Name = "cmdMail"
		Me.cmdMail.Size = New System.Drawing.Size(176, 16)
		Me.cmdMail.TabIndex = 21
		Me.cmdMail.TabStop = True
		Me.cmdMail.Text = "info@editeur-logiciel.example"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(22, 146)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 16)
		Me.Label4.TabIndex = 20
		Me.Label4.Text = "E-Mail : "
		'
		'frmPartie01
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(364, 439)
		Me.Controls.Add(Me.cmdFermer)
		Me.Controls.Add(Me.AllarexGroupBox2)
		Me.Controls.Add(Me.PictureBox4)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.cmdValider)
		Me.Controls.Add(Me.AllarexGroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPartie01"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Version d'évaluation"
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AllarexGroupBox2.ResumeLayout(False)
		Me.AllarexGroupBox2.PerformLayout()
		Me.AllarexGroupBox1.ResumeLayout(False)
		Me.AllarexGroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
