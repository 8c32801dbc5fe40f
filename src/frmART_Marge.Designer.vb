<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmART_Marge
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Marge))
        Me.CmdSelectionne = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.AllarexGroupBox1 = New PrileTor.AllarexGroupBox()
        Me.txtPuHA = New PrileTor.AllarexTexteBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMarge = New PrileTor.AllarexTexteBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPuHT = New PrileTor.AllarexTexteBox()
        Me.lblTVA = New System.Windows.Forms.Label()
        Me.CmbTVA = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPUTTC = New PrileTor.AllarexTexteBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AllarexGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSelectionne
        '
        Me.CmdSelectionne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSelectionne.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdSelectionne.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdSelectionne.CommandArgument = Nothing
        Me.CmdSelectionne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSelectionne.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdSelectionne.Location = New System.Drawing.Point(61, 206)
        Me.CmdSelectionne.Name = "CmdSelectionne"
        Me.CmdSelectionne.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdSelectionne.Picture_File = CType(resources.GetObject("CmdSelectionne.Picture_File"), System.Drawing.Image)
        Me.CmdSelectionne.Size = New System.Drawing.Size(114, 32)
        Me.CmdSelectionne.TabIndex = 176
        Me.CmdSelectionne.Texte = "Sélectionner"
        Me.CmdSelectionne.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdSelectionne.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(181, 206)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(85, 32)
        Me.cmdAnnuler.TabIndex = 175
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(300, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 172
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(186, 16)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(109, 24)
        Me.lblTitre.TabIndex = 171
        Me.lblTitre.Text = "Calcul de marge"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(172, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 170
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
        Me.PictureBox3.TabIndex = 169
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(290, 40)
        Me.PictureBox2.TabIndex = 173
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 198)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(522, 48)
        Me.PictureBox22.TabIndex = 174
        Me.PictureBox22.TabStop = False
        '
        'AllarexGroupBox1
        '
        Me.AllarexGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AllarexGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllarexGroupBox1.AutoSize = True
        Me.AllarexGroupBox1.BackColor = System.Drawing.Color.White
        Me.AllarexGroupBox1.Controls.Add(Me.Label4)
        Me.AllarexGroupBox1.Controls.Add(Me.txtPUTTC)
        Me.AllarexGroupBox1.Controls.Add(Me.Label1)
        Me.AllarexGroupBox1.Controls.Add(Me.lblTVA)
        Me.AllarexGroupBox1.Controls.Add(Me.txtPuHA)
        Me.AllarexGroupBox1.Controls.Add(Me.CmbTVA)
        Me.AllarexGroupBox1.Controls.Add(Me.txtMarge)
        Me.AllarexGroupBox1.Controls.Add(Me.Label3)
        Me.AllarexGroupBox1.Controls.Add(Me.Label2)
        Me.AllarexGroupBox1.Controls.Add(Me.txtPuHT)
        Me.AllarexGroupBox1.Couleur01 = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.AllarexGroupBox1.Couleur02 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AllarexGroupBox1.Location = New System.Drawing.Point(0, 48)
        Me.AllarexGroupBox1.Name = "AllarexGroupBox1"
        Me.AllarexGroupBox1.Nom = ""
        Me.AllarexGroupBox1.Size = New System.Drawing.Size(274, 150)
        Me.AllarexGroupBox1.TabIndex = 177
        '
        'txtPuHA
        '
        Me.txtPuHA.Argument = Nothing
        Me.txtPuHA.Location = New System.Drawing.Point(149, 14)
        Me.txtPuHA.MaxLength = 50
        Me.txtPuHA.Name = "txtPuHA"
        Me.txtPuHA.Size = New System.Drawing.Size(112, 20)
        Me.txtPuHA.TabIndex = 0
        Me.txtPuHA.Text = "0,00"
        Me.txtPuHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPuHA.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 16)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "Prix d'achat HT :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Marge (%) :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMarge
        '
        Me.txtMarge.Argument = Nothing
        Me.txtMarge.Location = New System.Drawing.Point(149, 40)
        Me.txtMarge.MaxLength = 50
        Me.txtMarge.Name = "txtMarge"
        Me.txtMarge.Size = New System.Drawing.Size(112, 20)
        Me.txtMarge.TabIndex = 1
        Me.txtMarge.Text = "0,00"
        Me.txtMarge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMarge.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 183
        Me.Label3.Text = "Prix de vente HT :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPuHT
        '
        Me.txtPuHT.Argument = Nothing
        Me.txtPuHT.Location = New System.Drawing.Point(149, 66)
        Me.txtPuHT.MaxLength = 50
        Me.txtPuHT.Name = "txtPuHT"
        Me.txtPuHT.Size = New System.Drawing.Size(112, 20)
        Me.txtPuHT.TabIndex = 2
        Me.txtPuHT.Text = "0,00"
        Me.txtPuHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPuHT.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'lblTVA
        '
        Me.lblTVA.ForeColor = System.Drawing.Color.Navy
        Me.lblTVA.Location = New System.Drawing.Point(12, 93)
        Me.lblTVA.Name = "lblTVA"
        Me.lblTVA.Size = New System.Drawing.Size(43, 20)
        Me.lblTVA.TabIndex = 185
        Me.lblTVA.Text = "<>"
        Me.lblTVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTVA
        '
        Me.CmbTVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTVA.Location = New System.Drawing.Point(61, 92)
        Me.CmbTVA.Name = "CmbTVA"
        Me.CmbTVA.Size = New System.Drawing.Size(200, 21)
        Me.CmbTVA.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 16)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "Prix de vente TTC :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPUTTC
        '
        Me.txtPUTTC.Argument = Nothing
        Me.txtPUTTC.Location = New System.Drawing.Point(149, 119)
        Me.txtPUTTC.MaxLength = 50
        Me.txtPUTTC.Name = "txtPUTTC"
        Me.txtPUTTC.Size = New System.Drawing.Size(112, 20)
        Me.txtPUTTC.TabIndex = 4
        Me.txtPUTTC.Text = "0,00"
        Me.txtPUTTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPUTTC.TypeTextBox = PrileTor.AllarexTexteBox.eTypeTextBox.NombrePositif
        '
        'frmART_Marge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(276, 245)
        Me.Controls.Add(Me.AllarexGroupBox1)
        Me.Controls.Add(Me.CmdSelectionne)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmART_Marge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calcul de marge"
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

    Friend WithEvents CmdSelectionne As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents AllarexGroupBox1 As AllarexGroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTVA As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPuHA As AllarexTexteBox
    Friend WithEvents txtMarge As AllarexTexteBox
    Friend WithEvents txtPuHT As AllarexTexteBox
    Friend WithEvents CmbTVA As ComboBox
    Friend WithEvents txtPUTTC As AllarexTexteBox
End Class
