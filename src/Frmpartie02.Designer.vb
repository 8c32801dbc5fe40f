<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartie02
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartie02))
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdValider = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdWeb = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdMail = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdFermer = New PrileTor.AllarexBoutonXP()
        Me.AllarexGroupBox2 = New PrileTor.AllarexGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optACTIVATION_Offline = New System.Windows.Forms.RadioButton()
        Me.optACTIVATION_Internet = New System.Windows.Forms.RadioButton()
        Me.optAcheter = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.AllarexGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(322, 0)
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
        Me.PictureBox1.Location = New System.Drawing.Point(-151, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(479, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'cmdValider
        '
        Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdValider.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdValider.CommandArgument = Nothing
        Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdValider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdValider.Location = New System.Drawing.Point(148, 392)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdValider.Picture_File = CType(resources.GetObject("cmdValider.Picture_File"), System.Drawing.Image)
        Me.cmdValider.Size = New System.Drawing.Size(99, 32)
        Me.cmdValider.TabIndex = 37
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
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Controls.Add(Me.Label5)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdWeb)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.cmdMail)
        Me.AllarexGroupBox1.Controls.Add(Me.Label6)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(12, 62)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(345, 213)
        Me.AllarexGroupBox1.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(309, 59)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Editeur Logiciel" & vbCrLf & "1 rue de l'Exemple" & vbCrLf & "Bâtiment B1" & vbCrLf & "00000 VILLE - FRANCE"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(330, 40)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Pour acquérir le logiciel veuillez cliquer sur ""Acheter le logiciel"", puis sur ""Valider"" ou vous pouvez nous contacter par les moyens suivants :"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Téléphone : 01.02.03.04.05"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Web :"
        '
        'cmdWeb
        '
        Me.cmdWeb.LinkColor = System.Drawing.Color.Black
        Me.cmdWeb.Location = New System.Drawing.Point(82, 181)
        Me.cmdWeb.Name = "cmdWeb"
        Me.cmdWeb.Size = New System.Drawing.Size(176, 16)
        Me.cmdWeb.TabIndex = 23
        Me.cmdWeb.TabStop = True
        Me.cmdWeb.Text = "www.vendor.example"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 35)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Votre version de démonstration a expirée. Vous devez acheter une licence pour continuer à utiliser le logiciel."
        '
        'cmdMail
        '
        Me.cmdMail.LinkColor = System.Drawing.Color.Black
        Me.cmdMail.Location = New System.Drawing.Point(82, 165)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(176, 16)
        Me.cmdMail.TabIndex = 21
        Me.cmdMail.TabStop = True
        Me.cmdMail.Text = "info@vendor.example"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(22, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "E-Mail : "
        '
        'cmdFermer
        '
        Me.cmdFermer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFermer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdFermer.CommandArgument = Nothing
        Me.cmdFermer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFermer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdFermer.Location = New System.Drawing.Point(253, 392)
        Me.cmdFermer.Name = "cmdFermer"
        Me.cmdFermer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdFermer.Picture_File = CType(resources.GetObject("cmdFermer.Picture_File"), System.Drawing.Image)
        Me.cmdFermer.Size = New System.Drawing.Size(104, 32)
        Me.cmdFermer.TabIndex = 28
        Me.cmdFermer.Texte = "Quitter"
        Me.cmdFermer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdFermer.ToolTipText = Nothing
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.Label3)
        Me.AllarexGroupBox2.Controls.Add(Me.optACTIVATION_Offline)
        Me.AllarexGroupBox2.Controls.Add(Me.optACTIVATION_Internet)
        Me.AllarexGroupBox2.Controls.Add(Me.optAcheter)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(12, 281)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = ""
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(345, 105)
        Me.AllarexGroupBox2.TabIndex = 39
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
        'optACTIVATION_Offline
        '
        Me.optACTIVATION_Offline.AutoSize = True
        Me.optACTIVATION_Offline.Location = New System.Drawing.Point(25, 76)
        Me.optACTIVATION_Offline.Name = "optACTIVATION_Offline"
        Me.optACTIVATION_Offline.Size = New System.Drawing.Size(250, 17)
        Me.optACTIVATION_Offline.TabIndex = 30
        Me.optACTIVATION_Offline.Text = "Activer mon logiciel avec un code de débridage"
        Me.optACTIVATION_Offline.UseVisualStyleBackColor = True
        '
        'optACTIVATION_Internet
        '
        Me.optACTIVATION_Internet.AutoSize = True
        Me.optACTIVATION_Internet.Location = New System.Drawing.Point(25, 53)
        Me.optACTIVATION_Internet.Name = "optACTIVATION_Internet"
        Me.optACTIVATION_Internet.Size = New System.Drawing.Size(172, 17)
        Me.optACTIVATION_Internet.TabIndex = 29
        Me.optACTIVATION_Internet.Text = "Activer mon logiciel par internet"
        Me.optACTIVATION_Internet.UseVisualStyleBackColor = True
        '
        'optAcheter
        '
        Me.optAcheter.AutoSize = True
        Me.optAcheter.Checked = True
        Me.optAcheter.Location = New System.Drawing.Point(25, 30)
        Me.optAcheter.Name = "optAcheter"
        Me.optAcheter.Size = New System.Drawing.Size(108, 17)
        Me.optAcheter.TabIndex = 28
        Me.optAcheter.TabStop = True
        Me.optAcheter.Text = "Acheter le logiciel"
        Me.optAcheter.UseVisualStyleBackColor = True
        '
        'frmPartie02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(370, 436)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdFermer)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartie02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Version d'évaluation - EXPIREE"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdFermer As AllarexBoutonXP
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AllarexGroupBox2 As PrileTor.AllarexGroupBox
    Friend WithEvents optACTIVATION_Offline As System.Windows.Forms.RadioButton
    Friend WithEvents optACTIVATION_Internet As System.Windows.Forms.RadioButton
    Friend WithEvents optAcheter As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdValider As AllarexBoutonXP
    Friend WithEvents AllarexGroupBox1 As PrileTor.AllarexGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdMail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
