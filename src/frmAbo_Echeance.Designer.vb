<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbo_Echeance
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbo_Echeance))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkFACT_VALIDER_PDF = New System.Windows.Forms.CheckBox
        Me.chkFACT_VALIDER_FAX = New System.Windows.Forms.CheckBox
        Me.chkFACT_VALIDER_MAIL = New System.Windows.Forms.CheckBox
        Me.chkFACT_VALIDER_IMPRIMER_2EX = New System.Windows.Forms.CheckBox
        Me.chkFACT_VALIDER_IMPRIMER_1EX = New System.Windows.Forms.CheckBox
        Me.chkFACT_VALIDER_APERCU = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.AllarexLoupe2 = New PrileTor.AllarexLoupe
        Me.TabABO = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.AllarexLoupe1 = New PrileTor.AllarexLoupe
        Me.AllarexLoupe4 = New PrileTor.AllarexLoupe
        Me.AllarexLoupe3 = New PrileTor.AllarexLoupe
        Me.cmdSelectionner_Aucun = New PrileTor.AllarexBoutonPopup
        Me.cmdSelectionner_Tous = New PrileTor.AllarexBoutonPopup
        Me.cmdModifier = New PrileTor.AllarexBoutonPopup
        Me.cmdValider = New PrileTor.AllarexBoutonXP
        Me.cmdAnnuler = New PrileTor.AllarexBoutonXP
        Me.C1SuperTooltip1 = New C1.Win.C1SuperTooltip.C1SuperTooltip(Me.components)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabABO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(806, 3)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 190
        Me.PictureBox5.TabStop = False
        '
        'lblTitre
        '
        Me.lblTitre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitre.BackColor = System.Drawing.Color.White
        Me.lblTitre.Location = New System.Drawing.Point(659, 8)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(120, 24)
        Me.lblTitre.TabIndex = 189
        Me.lblTitre.Text = "Abonnements"
        Me.lblTitre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(645, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(17, 31)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 188
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(352, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 186
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 373)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(779, 72)
        Me.PictureBox1.TabIndex = 184
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(801, 32)
        Me.PictureBox2.TabIndex = 185
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(739, 24)
        Me.Label1.TabIndex = 199
        Me.Label1.Text = "Certaines factures de vos abonnements doivent être générées veuillez confirmer ce" & _
            "tte action."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFACT_VALIDER_PDF
        '
        Me.chkFACT_VALIDER_PDF.Location = New System.Drawing.Point(517, 343)
        Me.chkFACT_VALIDER_PDF.Name = "chkFACT_VALIDER_PDF"
        Me.chkFACT_VALIDER_PDF.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_PDF.TabIndex = 206
        Me.chkFACT_VALIDER_PDF.Text = "Exporter le document au format Pdf"
        '
        'chkFACT_VALIDER_FAX
        '
        Me.chkFACT_VALIDER_FAX.Location = New System.Drawing.Point(517, 327)
        Me.chkFACT_VALIDER_FAX.Name = "chkFACT_VALIDER_FAX"
        Me.chkFACT_VALIDER_FAX.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_FAX.TabIndex = 205
        Me.chkFACT_VALIDER_FAX.Text = "Faxer le document"
        '
        'chkFACT_VALIDER_MAIL
        '
        Me.chkFACT_VALIDER_MAIL.Location = New System.Drawing.Point(517, 311)
        Me.chkFACT_VALIDER_MAIL.Name = "chkFACT_VALIDER_MAIL"
        Me.chkFACT_VALIDER_MAIL.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_MAIL.TabIndex = 204
        Me.chkFACT_VALIDER_MAIL.Text = "Envoyer le document par e-mail"
        '
        'chkFACT_VALIDER_IMPRIMER_2EX
        '
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Location = New System.Drawing.Point(285, 343)
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Name = "chkFACT_VALIDER_IMPRIMER_2EX"
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Size = New System.Drawing.Size(232, 16)
        Me.chkFACT_VALIDER_IMPRIMER_2EX.TabIndex = 203
        Me.chkFACT_VALIDER_IMPRIMER_2EX.Text = "Imprimer deux exemplaires du document"
        '
        'chkFACT_VALIDER_IMPRIMER_1EX
        '
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Location = New System.Drawing.Point(285, 327)
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Name = "chkFACT_VALIDER_IMPRIMER_1EX"
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_IMPRIMER_1EX.TabIndex = 202
        Me.chkFACT_VALIDER_IMPRIMER_1EX.Text = "Imprimer un exemplaire du document"
        '
        'chkFACT_VALIDER_APERCU
        '
        Me.chkFACT_VALIDER_APERCU.Location = New System.Drawing.Point(285, 311)
        Me.chkFACT_VALIDER_APERCU.Name = "chkFACT_VALIDER_APERCU"
        Me.chkFACT_VALIDER_APERCU.Size = New System.Drawing.Size(224, 16)
        Me.chkFACT_VALIDER_APERCU.TabIndex = 201
        Me.chkFACT_VALIDER_APERCU.Text = "Lancer un aperçu avant impression"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(271, 48)
        Me.Label2.TabIndex = 207
        Me.Label2.Text = "Si la facture est d'un client faire après la génération :"
        '
        'AllarexLoupe2
        '
        Me.AllarexLoupe2.a_Col = 7
        Me.AllarexLoupe2.a_Tab = Me.TabABO
        Me.AllarexLoupe2.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe2.Location = New System.Drawing.Point(303, 67)
        Me.AllarexLoupe2.Name = "AllarexLoupe2"
        Me.AllarexLoupe2.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe2.TabIndex = 194
        '
        'TabABO
        '
        Me.TabABO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabABO.AutoClipboard = True
        Me.TabABO.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.TabABO.BackColor = System.Drawing.Color.White
        Me.TabABO.BackColorAlternate = System.Drawing.Color.LightSteelBlue
        Me.TabABO.BackColorBkg = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.TabABO.BackColorFixed = System.Drawing.Color.Silver
        Me.TabABO.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.TabABO.ColumnInfo = resources.GetString("TabABO.ColumnInfo")
        Me.TabABO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabABO.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.TabABO.ExtendLastCol = True
        Me.TabABO.FixedCols = 0
        Me.TabABO.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.TabABO.ForeColor = System.Drawing.Color.Black
        Me.TabABO.ForeColorFixed = System.Drawing.Color.Black
        Me.TabABO.ForeColorSel = System.Drawing.Color.White
        Me.TabABO.GridColor = System.Drawing.Color.Silver
        Me.TabABO.GridColorFixed = System.Drawing.Color.Black
        Me.TabABO.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridExcel
        Me.TabABO.Location = New System.Drawing.Point(8, 64)
        Me.TabABO.Name = "TabABO"
        Me.TabABO.NodeClosedPicture = Nothing
        Me.TabABO.NodeOpenPicture = Nothing
        Me.TabABO.OutlineCol = -1
        Me.TabABO.Rows = 1
        Me.TabABO.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.TabABO.Size = New System.Drawing.Size(733, 242)
        Me.TabABO.StyleInfo = resources.GetString("TabABO.StyleInfo")
        Me.TabABO.TabIndex = 192
        Me.TabABO.TreeColor = System.Drawing.Color.DarkGray
        '
        'AllarexLoupe1
        '
        Me.AllarexLoupe1.a_Col = 9
        Me.AllarexLoupe1.a_Tab = Me.TabABO
        Me.AllarexLoupe1.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe1.Location = New System.Drawing.Point(707, 67)
        Me.AllarexLoupe1.Name = "AllarexLoupe1"
        Me.AllarexLoupe1.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe1.TabIndex = 193
        '
        'AllarexLoupe4
        '
        Me.AllarexLoupe4.a_Col = 8
        Me.AllarexLoupe4.a_Tab = Me.TabABO
        Me.AllarexLoupe4.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe4.Location = New System.Drawing.Point(506, 67)
        Me.AllarexLoupe4.Name = "AllarexLoupe4"
        Me.AllarexLoupe4.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe4.TabIndex = 198
        '
        'AllarexLoupe3
        '
        Me.AllarexLoupe3.a_Col = 6
        Me.AllarexLoupe3.a_Tab = Me.TabABO
        Me.AllarexLoupe3.BackColor = System.Drawing.Color.Silver
        Me.AllarexLoupe3.Location = New System.Drawing.Point(114, 67)
        Me.AllarexLoupe3.Name = "AllarexLoupe3"
        Me.AllarexLoupe3.Size = New System.Drawing.Size(14, 14)
        Me.AllarexLoupe3.TabIndex = 195
        '
        'cmdSelectionner_Aucun
        '
        Me.cmdSelectionner_Aucun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectionner_Aucun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdSelectionner_Aucun.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdSelectionner_Aucun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner_Aucun.ImageBouton = CType(resources.GetObject("cmdSelectionner_Aucun.ImageBouton"), System.Drawing.Image)
        Me.cmdSelectionner_Aucun.Location = New System.Drawing.Point(747, 120)
        Me.cmdSelectionner_Aucun.Name = "cmdSelectionner_Aucun"
        Me.cmdSelectionner_Aucun.Size = New System.Drawing.Size(18, 18)
        Me.cmdSelectionner_Aucun.TabIndex = 211
        Me.C1SuperTooltip1.SetToolTip(Me.cmdSelectionner_Aucun, "Tout déselectionner")
        Me.cmdSelectionner_Aucun.ToolTipText = ""
        '
        'cmdSelectionner_Tous
        '
        Me.cmdSelectionner_Tous.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelectionner_Tous.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdSelectionner_Tous.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdSelectionner_Tous.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectionner_Tous.ImageBouton = CType(resources.GetObject("cmdSelectionner_Tous.ImageBouton"), System.Drawing.Image)
        Me.cmdSelectionner_Tous.Location = New System.Drawing.Point(747, 144)
        Me.cmdSelectionner_Tous.Name = "cmdSelectionner_Tous"
        Me.cmdSelectionner_Tous.Size = New System.Drawing.Size(18, 18)
        Me.cmdSelectionner_Tous.TabIndex = 210
        Me.C1SuperTooltip1.SetToolTip(Me.cmdSelectionner_Tous, "Tout sélectionner")
        Me.cmdSelectionner_Tous.ToolTipText = ""
        '
        'cmdModifier
        '
        Me.cmdModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdModifier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdModifier.CouleurBordure = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cmdModifier.CouleurClick = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdModifier.CouleurFond = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.cmdModifier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModifier.ImageBouton = CType(resources.GetObject("cmdModifier.ImageBouton"), System.Drawing.Image)
        Me.cmdModifier.Location = New System.Drawing.Point(747, 80)
        Me.cmdModifier.Name = "cmdModifier"
        Me.cmdModifier.Size = New System.Drawing.Size(22, 22)
        Me.cmdModifier.TabIndex = 200
        Me.C1SuperTooltip1.SetToolTip(Me.cmdModifier, "Editer le montant de la ligne sélectionnée")
        Me.cmdModifier.ToolTipText = ""
        '
        'cmdValider
        '
        Me.cmdValider.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdValider.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdValider.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdValider.CommandArgument = Nothing
        Me.cmdValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdValider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdValider.Location = New System.Drawing.Point(595, 381)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdValider.Picture_File = CType(resources.GetObject("cmdValider.Picture_File"), System.Drawing.Image)
        Me.cmdValider.Size = New System.Drawing.Size(80, 32)
        Me.cmdValider.TabIndex = 191
        Me.cmdValider.Texte = "Valider"
        Me.cmdValider.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdValider.ToolTipText = Nothing
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnuler.Bouton_BackGround = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.cmdAnnuler.Bouton_State = PrileTor.AllarexBoutonXP.EtatDuBouton.Normal
        Me.cmdAnnuler.CommandArgument = Nothing
        Me.cmdAnnuler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnuler.Location = New System.Drawing.Point(683, 381)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Picture_Align = PrileTor.AllarexBoutonXP.eTexteAlign.Gauche
        Me.cmdAnnuler.Picture_File = CType(resources.GetObject("cmdAnnuler.Picture_File"), System.Drawing.Image)
        Me.cmdAnnuler.Size = New System.Drawing.Size(80, 32)
        Me.cmdAnnuler.TabIndex = 187
        Me.cmdAnnuler.Texte = "Annuler"
        Me.cmdAnnuler.TexteAlign = PrileTor.AllarexBoutonXP.eTexteAlign.CentrerImage20px
        Me.cmdAnnuler.ToolTipText = Nothing
        '
        'C1SuperTooltip1
        '
        Me.C1SuperTooltip1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        '
        'frmAbo_Echeance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnuler
        Me.ClientSize = New System.Drawing.Size(773, 420)
        Me.Controls.Add(Me.AllarexLoupe3)
        Me.Controls.Add(Me.AllarexLoupe1)
        Me.Controls.Add(Me.AllarexLoupe4)
        Me.Controls.Add(Me.AllarexLoupe2)
        Me.Controls.Add(Me.cmdSelectionner_Aucun)
        Me.Controls.Add(Me.cmdSelectionner_Tous)
        Me.Controls.Add(Me.cmdModifier)
        Me.Controls.Add(Me.TabABO)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.chkFACT_VALIDER_PDF)
        Me.Controls.Add(Me.chkFACT_VALIDER_FAX)
        Me.Controls.Add(Me.chkFACT_VALIDER_MAIL)
        Me.Controls.Add(Me.chkFACT_VALIDER_IMPRIMER_2EX)
        Me.Controls.Add(Me.chkFACT_VALIDER_IMPRIMER_1EX)
        Me.Controls.Add(Me.chkFACT_VALIDER_APERCU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblTitre)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbo_Echeance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factures des abonnements"
        Me.TopMost = True
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabABO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AllarexLoupe3 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe2 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe1 As PrileTor.AllarexLoupe
    Friend WithEvents AllarexLoupe4 As PrileTor.AllarexLoupe
    Friend WithEvents cmdValider As PrileTor.AllarexBoutonXP
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdAnnuler As PrileTor.AllarexBoutonXP
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdModifier As PrileTor.AllarexBoutonPopup
    Friend WithEvents TabABO As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents chkFACT_VALIDER_PDF As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_FAX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_MAIL As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_IMPRIMER_2EX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_IMPRIMER_1EX As System.Windows.Forms.CheckBox
    Friend WithEvents chkFACT_VALIDER_APERCU As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSelectionner_Tous As PrileTor.AllarexBoutonPopup
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents cmdSelectionner_Aucun As PrileTor.AllarexBoutonPopup
End Class
