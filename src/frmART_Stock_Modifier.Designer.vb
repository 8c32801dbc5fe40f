<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmART_Stock_Modifier
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Forms.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmART_Stock_Modifier))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cldART_Stock_entree_Date = New System.Windows.Forms.DateTimePicker
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT = New PrileTor.AllarexTexteBox
        Me.txtART_Stock_entree_Qte = New PrileTor.AllarexTexteBox
        Me.txtART_Stock_entree_Nom = New PrileTor.AllarexTexteBox
        Me.cmdModifier = New PrileTor.AllarexBoutonXP
        Me.CmdAjouter = New PrileTor.AllarexBoutonXP
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(-5, 35)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(472, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 129
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(211, 11)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 130
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-5, -5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(160, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 128
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(3, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "Date de l'entrée :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(-163, 158)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(768, 48)
        Me.PictureBox22.TabIndex = 126
        Me.PictureBox22.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(228, 11)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(112, 24)
        Me.lblTitre.TabIndex = 124
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-149, -5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 40)
        Me.PictureBox2.TabIndex = 125
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.TabIndex = 132
        Me.Label2.Text = "Numéro de livraison :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 23)
        Me.Label3.TabIndex = 133
        Me.Label3.Text = "Quantité :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(4, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 23)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "Prix d'achat HT :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldART_Stock_entree_Date
        '
        Me.cldART_Stock_entree_Date.Location = New System.Drawing.Point(139, 51)
        Me.cldART_Stock_entree_Date.Name = "cldART_Stock_entree_Date"
        Me.cldART_Stock_entree_Date.Size = New System.Drawing.Size(187, 20)
        Me.cldART_Stock_entree_Date.TabIndex = 153
        '
        'txtART_STOCK_ENTREE_Prix_Achat_HT
        '
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.Argument = Nothing
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.Location = New System.Drawing.Point(139, 129)
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.MaxLength = 50
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.Name = "txtART_STOCK_ENTREE_Prix_Achat_HT"
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.Size = New System.Drawing.Size(187, 20)
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.TabIndex = 152
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.Text = "0,00"
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtART_STOCK_ENTREE_Prix_Achat_HT.TypeTextBox = AllarexTexteBox.eTypeTextBox.Nombre
        '
        'txtART_Stock_entree_Qte
        '
        Me.txtART_Stock_entree_Qte.Argument = Nothing
        Me.txtART_Stock_entree_Qte.Location = New System.Drawing.Point(139, 103)
        Me.txtART_Stock_entree_Qte.MaxLength = 50
        Me.txtART_Stock_entree_Qte.Name = "txtART_Stock_entree_Qte"
        Me.txtART_Stock_entree_Qte.Size = New System.Drawing.Size(187, 20)
        Me.txtART_Stock_entree_Qte.TabIndex = 151
        Me.txtART_Stock_entree_Qte.Text = "0,00"
        Me.txtART_Stock_entree_Qte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtART_Stock_entree_Qte.TypeTextBox = AllarexTexteBox.eTypeTextBox.Nombre
        '
        'txtART_Stock_entree_Nom
        '
        Me.txtART_Stock_entree_Nom.Argument = Nothing
        Me.txtART_Stock_entree_Nom.Location = New System.Drawing.Point(139, 77)
        Me.txtART_Stock_entree_Nom.MaxLength = 50
        Me.txtART_Stock_entree_Nom.Name = "txtART_Stock_entree_Nom"
        Me.txtART_Stock_entree_Nom.Size = New System.Drawing.Size(187, 20)
        Me.txtART_Stock_entree_Nom.TabIndex = 150
        Me.txtART_Stock_entree_Nom.TypeTextBox = AllarexTexteBox.eTypeTextBox.Texte
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdModifier.CommandArgument = Nothing
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdModifier.Location = New System.Drawing.Point(160, 165)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdModifier.Picture_File = CType(resources.GetObject("cmdModifier.Picture_File"), System.Drawing.Image)
        Me.cmdModifier.Size = New System.Drawing.Size(80, 32)
        Me.cmdModifier.TabIndex = 149
        Me.cmdModifier.Texte = "Modifier"
        Me.cmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdModifier.ToolTipText = Nothing
        '
        'CmdAjouter
        '
        Me.CmdAjouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdAjouter.CommandArgument = Nothing
        Me.CmdAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAjouter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAjouter.Location = New System.Drawing.Point(160, 165)
        Me.CmdAjouter.Name = "CmdAjouter"
        Me.CmdAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdAjouter.Picture_File = CType(resources.GetObject("CmdAjouter.Picture_File"), System.Drawing.Image)
        Me.CmdAjouter.Size = New System.Drawing.Size(80, 32)
        Me.CmdAjouter.TabIndex = 148
        Me.CmdAjouter.Texte = "Ajouter"
        Me.CmdAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.CmdAjouter.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(246, 165)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 131
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Droite
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'frmART_Stock_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(338, 205)
        Me.Controls.Add(Me.cldART_Stock_entree_Date)
        Me.Controls.Add(Me.txtART_STOCK_ENTREE_Prix_Achat_HT)
        Me.Controls.Add(Me.txtART_Stock_entree_Qte)
        Me.Controls.Add(Me.txtART_Stock_entree_Nom)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.CmdAjouter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmART_Stock_Modifier"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "<>"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents txtART_Stock_entree_Nom As PrileTor.AllarexTexteBox
    Friend WithEvents txtART_Stock_entree_Qte As PrileTor.AllarexTexteBox
    Friend WithEvents txtART_STOCK_ENTREE_Prix_Achat_HT As PrileTor.AllarexTexteBox
    Friend WithEvents cldART_Stock_entree_Date As System.Windows.Forms.DateTimePicker
End Class
