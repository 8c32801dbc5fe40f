<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.cmdWeb = New System.Windows.Forms.LinkLabel()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cmdMail = New System.Windows.Forms.LinkLabel()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cmdFermer = New PrileTor.AllarexBoutonXP()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PictureBox4
		'
		Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
		Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
		Me.PictureBox4.Location = New System.Drawing.Point(288, 0)
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.Size = New System.Drawing.Size(50, 56)
		Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox4.TabIndex = 6
		Me.PictureBox4.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(-72, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(360, 56)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 5
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 64)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(320, 48)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "Pour tous renseignements, support technique, suggestions ou acquistion du logicie" & _
			"l vous pouvez nous contacter par ces différents moyens :"
		'
		'AllarexGroupBox1
		'
		Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
		Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
		Me.AllarexGroupBox1.Location = New System.Drawing.Point(8, 112)
		Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
		Me.AllarexGroupBox1.Nom = ""
		Me.AllarexGroupBox1.Size = New System.Drawing.Size(320, 169)
		Me.AllarexGroupBox1.TabIndex = 8
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(112, 208)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(203, 59)
		Me.Label7.TabIndex = 25
		Me.Label7.Text = "Editeur Logiciel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 Rue Exemple" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bâtiment A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00000 VILLE - FRANCE"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(24, 208)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(96, 16)
		Me.Label6.TabIndex = 24
		Me.Label6.Text = "Adresse postale :"
		'
		'cmdWeb
		'
		Me.cmdWeb.ActiveLinkColor = System.Drawing.Color.Navy
		Me.cmdWeb.LinkColor = System.Drawing.Color.Navy
		Me.cmdWeb.Location = New System.Drawing.Point(96, 184)
		Me.cmdWeb.Name = "cmdWeb"
		Me.cmdWeb.Size = New System.Drawing.Size(176, 16)
		Me.cmdWeb.TabIndex = 23
		Me.cmdWeb.TabStop = True
		Me.cmdWeb.Text = "www.editeur.example"
		Me.cmdWeb.VisitedLinkColor = System.Drawing.Color.Navy
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(24, 184)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(72, 16)
		Me.Label5.TabIndex = 22
		Me.Label5.Text = "Site internet :"
		'
		'cmdMail
		'
		Me.cmdMail.ActiveLinkColor = System.Drawing.Color.Navy
		Me.cmdMail.LinkColor = System.Drawing.Color.Navy
		Me.cmdMail.Location = New System.Drawing.Point(72, 168)
		Me.cmdMail.Name = "cmdMail"
		Me.cmdMail.Size = New System.Drawing.Size(176, 16)
		Me.cmdMail.TabIndex = 21
		Me.cmdMail.TabStop = True
		Me.cmdMail.Text = "contact@editeur.example"
		Me.cmdMail.VisitedLinkColor = System.Drawing.Color.Navy
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(24, 168)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 16)
		Me.Label4.TabIndex = 20
		Me.Label4.Text = "E-Mail : "
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(24, 144)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(152, 16)
		Me.Label3.TabIndex = 19
		Me.Label3.Text = "Télécopieur : 01.00.00.00.01"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(24, 128)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(144, 16)
		Me.Label2.TabIndex = 18
		Me.Label2.Text = "Téléphone : 01.00.00.00.00"
		'
		'cmdFermer
		'
		Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
		Me.cmdFermer.CommandArgument = Nothing
		Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdFermer.Location = New System.Drawing.Point(8, 287)
		Me.cmdFermer.Name = "cmdFermer"
		Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
		Me.cmdFermer.Picture_File = Nothing
		Me.cmdFermer.Size = New System.Drawing.Size(320, 32)
		Me.cmdFermer.TabIndex = 28
		Me.cmdFermer.Texte = "Fermer"
		Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
		Me.cmdFermer.ToolTipText = Nothing
		'
		'frmAbout
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.cmdFermer
		Me.ClientSize = New System.Drawing.Size(336, 331)
		Me.Controls.Add(Me.cmdFermer)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.cmdWeb)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.cmdMail)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.AllarexGroupBox1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.PictureBox4)
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAbout"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Contactez-nous"
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cmdWeb As System.Windows.Forms.LinkLabel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents cmdMail As System.Windows.Forms.LinkLabel
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents cmdFermer As AllarexBoutonXP
#End Region
End Class
