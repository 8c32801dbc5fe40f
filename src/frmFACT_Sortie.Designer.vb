<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFACT_Sortie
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

    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkFACT_VALIDER_APERCU As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_IMPRIMER_1EX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_IMPRIMER_2EX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_MAIL As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_FAX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_PDF As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_Fusion As System.Windows.Forms.CheckBox
    Friend WithEvents TabFusion As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdValider As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdFusion_Ajouter As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkFACT_VALIDER_APERCU = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_IMPRIMER_1EX = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_IMPRIMER_2EX = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_MAIL = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_FAX = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_PDF = New System.Windows.Forms.CheckBox()
        Me.chkFACT_VALIDER_Fusion = New System.Windows.Forms.CheckBox()
        Me.TabFusion = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdValider = New PrileTor.AllarexBoutonXP()
        Me.cmdFusion_Ajouter = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        CType(Me.TabFusion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitre.Location = New System.Drawing.Point(8, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(464, 24)
        Me.lblTitre.TabIndex = 0
        Me.lblTitre.Text = "<>"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(464, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Après l'enregistrement du document :"
        '
        'chkFACT_VALIDER_APERCU
        '
        Me.chkFACT_VALIDER_APERCU.Location = New System.Drawing.Point(16, 64)
        Me.chkFACT_VALIDER_APERCU.Name = "chkFACT_VALIDER_APERCU"
        Me.chkFACT_VALIDER_APERCU.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_APERCU.TabIndex = 2
        Me.chkFACT_VALIDER_APERCU.Text = "Lancer un aperçu avant impression"
        '
        'chkFACT_VALIDER_IMPRIMER_1EX
        '
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Location = New System.Drawing.Point(16, 80)
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Name = "chkFACT_VALIDER_IMPRIMER_1EX"
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_IMPRIMER_1EX.TabIndex = 3
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Text = "Imprimer un exemplaire du document"
        '
        'chkFACT_VALIDER_IMPRIMER_2EX
        '
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Location = New System.Drawing.Point(16, 96)
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Name = "chkFACT_VALIDER_IMPRIMER_2EX"
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Size = New System.Drawing.Size(232, 16)
        Me.chkFACT_VALIDER_IMPRIMER_2EX.TabIndex = 4
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Text = "Imprimer deux exemplaires du document"
        '
        'chkFACT_VALIDER_MAIL
        '
        Me.chkFACT_VALIDER_MAIL.Location = New System.Drawing.Point(248, 64)
        Me.chkFACT_VALIDER_MAIL.Name = "chkFACT_VALIDER_MAIL"
        Me.chkFACT_VALIDER_MAIL.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_MAIL.TabIndex = 5
        Me.chkFACT_VALIDER_MAIL.Text = "Envoyer le document par e-mail"
        '
        'chkFACT_VALIDER_FAX
        '
        Me.chkFACT_VALIDER_FAX.Location = New System.Drawing.Point(248, 80)
        Me.chkFACT_VALIDER_FAX.Name = "chkFACT_VALIDER_FAX"
        Me.chkFACT_VALIDER_FAX.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_FAX.TabIndex = 6
        Me.chkFACT_VALIDER_FAX.Text = "Faxer le document"
        '
        'chkFACT_VALIDER_PDF
        '
        Me.chkFACT_VALIDER_PDF.Location = New System.Drawing.Point(248, 96)
        Me.chkFACT_VALIDER_PDF.Name = "chkFACT_VALIDER_PDF"
        Me.chkFACT_VALIDER_PDF.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_PDF.TabIndex = 7
        Me.chkFACT_VALIDER_PDF.Text = "Exporter le document au format Pdf"
        '
        'chkFACT_VALIDER_Fusion
        '
        Me.chkFACT_VALIDER_Fusion.Location = New System.Drawing.Point(16, 120)
        Me.chkFACT_VALIDER_Fusion.Name = "chkFACT_VALIDER_Fusion"
        Me.chkFACT_VALIDER_Fusion.Size = New System.Drawing.Size(456, 16)
        Me.chkFACT_VALIDER_Fusion.TabIndex = 8
        Me.chkFACT_VALIDER_Fusion.Text = "Fusionner le document avec les modèles suivants :"
        '
        'TabFusion
        '
        Me.TabFusion.BackColor = System.Drawing.Color.White
        Me.TabFusion.Cols = 2
        Me.TabFusion.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabFusion.ExtendLastCol = True
        Me.TabFusion.FixedCols = 0
        Me.TabFusion.Location = New System.Drawing.Point(16, 140)
        Me.TabFusion.Name = "TabFusion"
        Me.TabFusion.Rows = 1
        Me.TabFusion.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabFusion.Size = New System.Drawing.Size(456, 100)
        Me.TabFusion.TabIndex = 9
        '
        'cmdFusion_Ajouter
        '
        Me.cmdFusion_Ajouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdFusion_Ajouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFusion_Ajouter.Location = New System.Drawing.Point(16, 252)
        Me.cmdFusion_Ajouter.Name = "cmdFusion_Ajouter"
        Me.cmdFusion_Ajouter.Size = New System.Drawing.Size(130, 32)
        Me.cmdFusion_Ajouter.TabIndex = 12
        Me.cmdFusion_Ajouter.Texte = "Ajouter un modèle"
        '
        'cmdValider
        '
        Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdValider.Location = New System.Drawing.Point(304, 252)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Size = New System.Drawing.Size(80, 32)
        Me.cmdValider.TabIndex = 10
        Me.cmdValider.Texte = "Valider"
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(392, 252)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 11
        Me.cmdAnnuler.Texte = "Annuler"
        '
        'frmFACT_Sortie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(480, 292)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.cmdFusion_Ajouter)
        Me.Controls.Add(Me.TabFusion)
        Me.Controls.Add(Me.chkFACT_VALIDER_Fusion)
        Me.Controls.Add(Me.chkFACT_VALIDER_PDF)
        Me.Controls.Add(Me.chkFACT_VALIDER_FAX)
        Me.Controls.Add(Me.chkFACT_VALIDER_MAIL)
        Me.Controls.Add(Me.chkFACT_VALIDER_IMPRIMER_2EX)
        Me.Controls.Add(Me.chkFACT_VALIDER_IMPRIMER_1EX)
        Me.Controls.Add(Me.chkFACT_VALIDER_APERCU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFACT_Sortie"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sortie du document"
        CType(Me.TabFusion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
