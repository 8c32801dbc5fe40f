<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf_Taxe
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

    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabTVA As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmdReferenceAjouter As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdReferenceModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdReferenceSupprimer As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdTVA_Defaut As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdTVA_Dupliquer As PrileTor.AllarexBoutonXP
    Friend WithEvents CmdModifier As PrileTor.AllarexBoutonXP
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabTVA = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CmdReferenceAjouter = New PrileTor.AllarexBoutonXP()
        Me.CmdReferenceModifier = New PrileTor.AllarexBoutonXP()
        Me.CmdReferenceSupprimer = New PrileTor.AllarexBoutonXP()
        Me.cmdTVA_Defaut = New PrileTor.AllarexBoutonXP()
        Me.cmdTVA_Dupliquer = New PrileTor.AllarexBoutonXP()
        Me.CmdModifier = New PrileTor.AllarexBoutonXP()
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        CType(Me.TabTVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitre
        '
        Me.lblTitre.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblTitre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre.ForeColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(8, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(504, 24)
        Me.lblTitre.TabIndex = 1
        Me.lblTitre.Text = "Gestion des taux de TVA"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(504, 32)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "La ligne cochée est le taux utilisé par défaut. Pour modifier un libellé ou un taux, double-cliquez sur le tableau."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabTVA
        '
        Me.TabTVA.BackColor = System.Drawing.Color.White
        Me.TabTVA.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabTVA.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabTVA.BackColorFixed = System.Drawing.Color.Silver
        Me.TabTVA.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabTVA.Cols = 4
        Me.TabTVA.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabTVA.ExtendLastCol = True
        Me.TabTVA.FixedCols = 0
        Me.TabTVA.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabTVA.ForeColor = System.Drawing.Color.Black
        Me.TabTVA.ForeColorFixed = System.Drawing.Color.Black
        Me.TabTVA.ForeColorSel = System.Drawing.Color.White
        Me.TabTVA.GridColor = System.Drawing.Color.Silver
        Me.TabTVA.GridColorFixed = System.Drawing.Color.Black
        Me.TabTVA.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabTVA.Location = New System.Drawing.Point(8, 83)
        Me.TabTVA.Name = "TabTVA"
        Me.TabTVA.Rows = 1
        Me.TabTVA.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabTVA.Size = New System.Drawing.Size(380, 245)
        Me.TabTVA.TabIndex = 0
        '
        'CmdReferenceAjouter
        '
        Me.CmdReferenceAjouter.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdReferenceAjouter.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdReferenceAjouter.CommandArgument = Nothing
        Me.CmdReferenceAjouter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceAjouter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdReferenceAjouter.Location = New System.Drawing.Point(396, 83)
        Me.CmdReferenceAjouter.Name = "CmdReferenceAjouter"
        Me.CmdReferenceAjouter.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdReferenceAjouter.Size = New System.Drawing.Size(116, 28)
        Me.CmdReferenceAjouter.TabIndex = 1
        Me.CmdReferenceAjouter.Texte = "Ajouter"
        Me.CmdReferenceAjouter.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.CmdReferenceAjouter.ToolTipText = Nothing
        '
        'CmdReferenceModifier
        '
        Me.CmdReferenceModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdReferenceModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdReferenceModifier.CommandArgument = Nothing
        Me.CmdReferenceModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdReferenceModifier.Location = New System.Drawing.Point(396, 115)
        Me.CmdReferenceModifier.Name = "CmdReferenceModifier"
        Me.CmdReferenceModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdReferenceModifier.Size = New System.Drawing.Size(116, 28)
        Me.CmdReferenceModifier.TabIndex = 2
        Me.CmdReferenceModifier.Texte = "Modifier"
        Me.CmdReferenceModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.CmdReferenceModifier.ToolTipText = Nothing
        '
        'CmdReferenceSupprimer
        '
        Me.CmdReferenceSupprimer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdReferenceSupprimer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdReferenceSupprimer.CommandArgument = Nothing
        Me.CmdReferenceSupprimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdReferenceSupprimer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdReferenceSupprimer.Location = New System.Drawing.Point(396, 147)
        Me.CmdReferenceSupprimer.Name = "CmdReferenceSupprimer"
        Me.CmdReferenceSupprimer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdReferenceSupprimer.Size = New System.Drawing.Size(116, 28)
        Me.CmdReferenceSupprimer.TabIndex = 3
        Me.CmdReferenceSupprimer.Texte = "Supprimer"
        Me.CmdReferenceSupprimer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.CmdReferenceSupprimer.ToolTipText = Nothing
        '
        'cmdTVA_Defaut
        '
        Me.cmdTVA_Defaut.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdTVA_Defaut.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdTVA_Defaut.CommandArgument = Nothing
        Me.cmdTVA_Defaut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTVA_Defaut.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdTVA_Defaut.Location = New System.Drawing.Point(396, 179)
        Me.cmdTVA_Defaut.Name = "cmdTVA_Defaut"
        Me.cmdTVA_Defaut.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdTVA_Defaut.Size = New System.Drawing.Size(116, 28)
        Me.cmdTVA_Defaut.TabIndex = 4
        Me.cmdTVA_Defaut.Texte = "Par défaut"
        Me.cmdTVA_Defaut.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdTVA_Defaut.ToolTipText = Nothing
        '
        'cmdTVA_Dupliquer
        '
        Me.cmdTVA_Dupliquer.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdTVA_Dupliquer.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdTVA_Dupliquer.CommandArgument = Nothing
        Me.cmdTVA_Dupliquer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTVA_Dupliquer.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdTVA_Dupliquer.Location = New System.Drawing.Point(396, 211)
        Me.cmdTVA_Dupliquer.Name = "cmdTVA_Dupliquer"
        Me.cmdTVA_Dupliquer.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdTVA_Dupliquer.Size = New System.Drawing.Size(116, 28)
        Me.cmdTVA_Dupliquer.TabIndex = 5
        Me.cmdTVA_Dupliquer.Texte = "Convertir"
        Me.cmdTVA_Dupliquer.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdTVA_Dupliquer.ToolTipText = Nothing
        '
        'CmdModifier
        '
        Me.CmdModifier.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CmdModifier.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.CmdModifier.CommandArgument = Nothing
        Me.CmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdModifier.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CmdModifier.Location = New System.Drawing.Point(352, 344)
        Me.CmdModifier.Name = "CmdModifier"
        Me.CmdModifier.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.CmdModifier.Size = New System.Drawing.Size(76, 32)
        Me.CmdModifier.TabIndex = 7
        Me.CmdModifier.Texte = "Valider"
        Me.CmdModifier.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.CmdModifier.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(436, 344)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Size = New System.Drawing.Size(76, 32)
        Me.cmdAnnuler.TabIndex = 8
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.Centrer
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(520, 40)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox22.Location = New System.Drawing.Point(0, 336)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(520, 48)
        Me.PictureBox22.TabIndex = 2
        Me.PictureBox22.TabStop = False
        '
        'frmConf_Taxe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(520, 384)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TabTVA)
        Me.Controls.Add(Me.CmdReferenceAjouter)
        Me.Controls.Add(Me.CmdReferenceModifier)
        Me.Controls.Add(Me.CmdReferenceSupprimer)
        Me.Controls.Add(Me.cmdTVA_Defaut)
        Me.Controls.Add(Me.cmdTVA_Dupliquer)
        Me.Controls.Add(Me.CmdModifier)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox22)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConf_Taxe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestion des taux de TVA"
        CType(Me.TabTVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
