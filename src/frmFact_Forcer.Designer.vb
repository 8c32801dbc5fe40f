<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFact_Forcer
    Inherits System.Windows.Forms.Form

    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFact_Forcer))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New AllarexGroupBox()
        Me.AllarexGroupBox2 = New AllarexGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPuTTC = New AllarexTexteBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPuHT = New AllarexTexteBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemiseTTC = New AllarexTexteBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRemiseHT = New AllarexTexteBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMontantTTC = New AllarexTexteBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMontantHT = New AllarexTexteBox()
        Me.cmdValider = New AllarexBoutonXP()
        Me.cmdAnnuler = New AllarexBoutonXP()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.AllarexGroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(600, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 171
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(155, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(120, 24)
        Me.lblTitre.TabIndex = 170
        Me.lblTitre.Text = "Forçage d'une ligne"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(141, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 169
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(152, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 168
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(644, 40)
        Me.PictureBox2.TabIndex = 167
        Me.PictureBox2.TabStop = False
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = "Informations"
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(272, 104)
        Me.AllarexGroupBox1.TabIndex = 172
        '
        'AllarexGroupBox2
        '
        Me.AllarexGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox2.AutoSize = True
        Me.AllarexGroupBox2.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox2.Controls.Add(Me.txtPuHT)
        Me.AllarexGroupBox2.Controls.Add(Me.txtPuTTC)
        Me.AllarexGroupBox2.Controls.Add(Me.txtRemiseHT)
        Me.AllarexGroupBox2.Controls.Add(Me.Label6)
        Me.AllarexGroupBox2.Controls.Add(Me.txtMontantTTC)
        Me.AllarexGroupBox2.Controls.Add(Me.Label7)
        Me.AllarexGroupBox2.Controls.Add(Me.txtRemiseTTC)
        Me.AllarexGroupBox2.Controls.Add(Me.Label3)
        Me.AllarexGroupBox2.Controls.Add(Me.txtMontantHT)
        Me.AllarexGroupBox2.Controls.Add(Me.Label5)
        Me.AllarexGroupBox2.Controls.Add(Me.Label1)
        Me.AllarexGroupBox2.Controls.Add(Me.Label2)
        Me.AllarexGroupBox2.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox2.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox2.Location = New System.Drawing.Point(0, 152)
        Me.AllarexGroupBox2.Name = "AllarexGroupBox2"
        Me.AllarexGroupBox2.Nom = "Valeurs à forcer"
        Me.AllarexGroupBox2.Size = New System.Drawing.Size(272, 176)
        Me.AllarexGroupBox2.TabIndex = 173
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 16)
        Me.Label2.TabIndex = 188
        Me.Label2.Text = "Prix unitaire TTC :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPuTTC
        '
        Me.txtPuTTC.Argument = Nothing
        Me.txtPuTTC.Location = New System.Drawing.Point(144, 44)
        Me.txtPuTTC.MaxLength = 50
        Me.txtPuTTC.Name = "txtPuTTC"
        Me.txtPuTTC.Size = New System.Drawing.Size(112, 20)
        Me.txtPuTTC.TabIndex = 185
        Me.txtPuTTC.Text = "0,00"
        Me.txtPuTTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPuTTC.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 16)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "Prix unitaire HT :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPuHT
        '
        Me.txtPuHT.Argument = Nothing
        Me.txtPuHT.Location = New System.Drawing.Point(144, 20)
        Me.txtPuHT.MaxLength = 50
        Me.txtPuHT.Name = "txtPuHT"
        Me.txtPuHT.Size = New System.Drawing.Size(112, 20)
        Me.txtPuHT.TabIndex = 184
        Me.txtPuHT.Text = "0,00"
        Me.txtPuHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPuHT.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 81)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 16)
        Me.Label3.TabIndex = 194
        Me.Label3.Text = "Remise TTC :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRemiseTTC
        '
        Me.txtRemiseTTC.Argument = Nothing
        Me.txtRemiseTTC.Location = New System.Drawing.Point(144, 92)
        Me.txtRemiseTTC.MaxLength = 50
        Me.txtRemiseTTC.Name = "txtRemiseTTC"
        Me.txtRemiseTTC.Size = New System.Drawing.Size(112, 20)
        Me.txtRemiseTTC.TabIndex = 192
        Me.txtRemiseTTC.Text = "0,00"
        Me.txtRemiseTTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRemiseTTC.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 16)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Remise HT :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRemiseHT
        '
        Me.txtRemiseHT.Argument = Nothing
        Me.txtRemiseHT.Location = New System.Drawing.Point(144, 68)
        Me.txtRemiseHT.MaxLength = 50
        Me.txtRemiseHT.Name = "txtRemiseHT"
        Me.txtRemiseHT.Size = New System.Drawing.Size(112, 20)
        Me.txtRemiseHT.TabIndex = 191
        Me.txtRemiseHT.Text = "0,00"
        Me.txtRemiseHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRemiseHT.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 16)
        Me.Label6.TabIndex = 198
        Me.Label6.Text = "Montant TTC :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMontantTTC
        '
        Me.txtMontantTTC.Argument = Nothing
        Me.txtMontantTTC.Location = New System.Drawing.Point(144, 140)
        Me.txtMontantTTC.MaxLength = 50
        Me.txtMontantTTC.Name = "txtMontantTTC"
        Me.txtMontantTTC.Size = New System.Drawing.Size(112, 20)
        Me.txtMontantTTC.TabIndex = 196
        Me.txtMontantTTC.Text = "0,00"
        Me.txtMontantTTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMontantTTC.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 16)
        Me.Label7.TabIndex = 197
        Me.Label7.Text = "Montant HT :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMontantHT
        '
        Me.txtMontantHT.Argument = Nothing
        Me.txtMontantHT.Location = New System.Drawing.Point(144, 116)
        Me.txtMontantHT.MaxLength = 50
        Me.txtMontantHT.Name = "txtMontantHT"
        Me.txtMontantHT.Size = New System.Drawing.Size(112, 20)
        Me.txtMontantHT.TabIndex = 195
        Me.txtMontantHT.Text = "0,00"
        Me.txtMontantHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMontantHT.TypeTextBox = AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'cmdValider
        '
        Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdValider.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdValider.CommandArgument = Nothing
        Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdValider.Location = New System.Drawing.Point(96, 336)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdValider.Picture_File = CType(resources.GetObject("cmdValider.Picture_File"), System.Drawing.Image)
        Me.cmdValider.Size = New System.Drawing.Size(80, 32)
        Me.cmdValider.TabIndex = 210
        Me.cmdValider.Texte = "Valider"
        Me.cmdValider.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdValider.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(184, 336)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 209
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-24, 328)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(736, 72)
        Me.PictureBox1.TabIndex = 208
        Me.PictureBox1.TabStop = False
        '
        'frmFact_Forcer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(274, 375)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.AllarexGroupBox2)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFact_Forcer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Forcer une ligne de calcul"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AllarexGroupBox1.ResumeLayout(False)
        Me.AllarexGroupBox1.PerformLayout()
        Me.AllarexGroupBox2.ResumeLayout(False)
        Me.AllarexGroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents AllarexGroupBox2 As AllarexGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdValider As AllarexBoutonXP
    Friend WithEvents cmdAnnuler As AllarexBoutonXP
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPuTTC As AllarexTexteBox
    Friend WithEvents txtPuHT As AllarexTexteBox
    Friend WithEvents txtRemiseTTC As AllarexTexteBox
    Friend WithEvents txtRemiseHT As AllarexTexteBox
    Friend WithEvents txtMontantTTC As AllarexTexteBox
    Friend WithEvents txtMontantHT As AllarexTexteBox
End Class
