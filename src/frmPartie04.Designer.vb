<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartie04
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
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cmdFermer As PrileTor.AllarexBoutonXP
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents lblPCID As System.Windows.Forms.Label
	Friend WithEvents cmdLicence As PrileTor.AllarexBoutonXP
	Friend WithEvents txtSerial As System.Windows.Forms.TextBox

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartie04))
		Me.Label1 = New System.Windows.Forms.Label()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.txtSerial = New System.Windows.Forms.TextBox()
		Me.cmdLicence = New PrileTor.AllarexBoutonXP()
		Me.cmdFermer = New PrileTor.AllarexBoutonXP()
		Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.lblPCID = New System.Windows.Forms.Label()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AllarexGroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 64)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(304, 48)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "Veuillez saisir votre code de débridage ci-dessous. Afin d'éviter les erreurs de f" & _
	 "rappes nous vous conseillons de faire un ""Copier/Coller"" du numéro de série."
		'
		'PictureBox4
		'
		Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
		Me.PictureBox4.Location = New System.Drawing.Point(290, 0)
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
		Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(296, 56)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 29
		Me.PictureBox1.TabStop = False
		'
		'txtSerial
		'
		Me.txtSerial.Location = New System.Drawing.Point(16, 145)
		Me.txtSerial.Multiline = True
		Me.txtSerial.Name = "txtSerial"
		Me.txtSerial.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtSerial.Size = New System.Drawing.Size(304, 167)
		Me.txtSerial.TabIndex = 35
		'
		'cmdLicence
		'
		Me.cmdLicence.BackColor = System.Drawing.Color.White
		Me.cmdLicence.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdLicence.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdLicence.CommandArgument = Nothing
		Me.cmdLicence.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdLicence.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdLicence.Location = New System.Drawing.Point(8, 328)
		Me.cmdLicence.Name = "cmdLicence"
		Me.cmdLicence.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdLicence.Picture_File = CType(resources.GetObject("cmdLicence.Picture_File"), System.Drawing.Image)
		Me.cmdLicence.Size = New System.Drawing.Size(232, 32)
		Me.cmdLicence.TabIndex = 34
		Me.cmdLicence.Texte = "Valider mon code de débridage"
		Me.cmdLicence.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
		Me.cmdLicence.ToolTipText = Nothing
		'
		'cmdFermer
		'
		Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdFermer.CommandArgument = Nothing
		Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.None
		Me.cmdFermer.Location = New System.Drawing.Point(248, 328)
		Me.cmdFermer.Name = "cmdFermer"
		Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
		Me.cmdFermer.Size = New System.Drawing.Size(80, 32)
		Me.cmdFermer.TabIndex = 28
		Me.cmdFermer.Texte = "Annuler"
		Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
		Me.cmdFermer.ToolTipText = Nothing
		'
		'AllarexGroupBox1
		'
		Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox1.AutoSize = True
		Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox1.Controls.Add(Me.Label6)
		Me.AllarexGroupBox1.Controls.Add(Me.lblPCID)
		Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 56)
		Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
		Me.AllarexGroupBox1.Nom = ""
		Me.AllarexGroupBox1.Size = New System.Drawing.Size(320, 264)
		Me.AllarexGroupBox1.TabIndex = 8
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(8, 56)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(113, 20)
		Me.Label6.TabIndex = 24
		Me.Label6.Text = "Identifiant du logiciel :"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblPCID
		'
		Me.lblPCID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPCID.Location = New System.Drawing.Point(127, 56)
		Me.lblPCID.Name = "lblPCID"
		Me.lblPCID.Size = New System.Drawing.Size(185, 20)
		Me.lblPCID.TabIndex = 33
		Me.lblPCID.Text = "<>"
		Me.lblPCID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmPartie04
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(338, 370)
		Me.Controls.Add(Me.txtSerial)
		Me.Controls.Add(Me.cmdLicence)
		Me.Controls.Add(Me.PictureBox4)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.cmdFermer)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.AllarexGroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPartie04"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Activation du logiciel par code de débridage"
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AllarexGroupBox1.ResumeLayout(False)
		Me.AllarexGroupBox1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
