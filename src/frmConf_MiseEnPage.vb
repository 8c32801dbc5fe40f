Public Class frmConf_MiseEnPage

    ''' <summary>
    ''' Full path of the header image now shown in ImgLogo, used by CmdModifier_Click as the copy
    ''' source. It is set only after AfficherImageHaut loads a file, and CheckedChanged sets it to
    ''' Nothing for header modes 1 and 2, so no header image is copied in those modes.
    ''' </summary>
    Private Entete_Image As String = ""
    ''' <summary>
    ''' Source paths of the bottom-left and bottom-right images, set by AfficherImageGauche and
    ''' AfficherImageDroite and reset to "" by the delete buttons. If they are still "" when saving,
    ''' the matching configuration key is cleared.
    ''' </summary>
    Private BasGauche_Image As String = ""
    Private BasDroite_Image As String = ""
    ''' <summary>
    ''' Starting styles for the text previews; Initialise assigns every font and colour field again
    ''' from configuration, so these values only hold until the form has loaded.
    ''' </summary>
    Private Reference_Police As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
    Private Reference_Couleur As Color = Color.Black
    Private Remarque_Police As New Font("Microsoft Sans Serif", 11, FontStyle.Italic)
    Private Remarque_Couleur As Color = Color.Black
    Private Defaut_Police As New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
    Private Defaut_Couleur As Color = Color.Black
    Private Entete_Police As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
    Private Entete_Couleur As Color = Color.Black
    ''' <summary>
    ''' Background colour of the header band. It is stored and reloaded on its own key, separate
    ''' from the header font colour.
    ''' </summary>
    Private Entete_CouleurFond As Color = Color.LightGray
    Private Adresse_Police As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    Private Adresse_Couleur As Color = Color.Black
    Private Legal_Police As New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
    Private Legal_Couleur As Color = Color.Black

#Region "Image Menu"

    ''' <summary>
    ''' Both header image buttons open the same picker. CheckedChanged enables only the one that
    ''' matches the selected header mode, so each button only works in its own mode.
    ''' </summary>
    Private Sub imgENTETE_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgENTETE_3.Click
        AfficherImageHaut(SelectImage())
    End Sub

    Private Sub imgENTETE_4_Click(sender As Object, e As EventArgs) Handles imgENTETE_4.Click
        AfficherImageHaut(SelectImage())
    End Sub

    ''' <summary>
    ''' Draws a scaled preview of Fichier into ImgLogo and records the path in Entete_Image.
    ''' Initialise and CheckedChanged pass it the stored logo path, and the header image buttons
    ''' pass the user's pick.
    ''' </summary>
    Private Sub AfficherImageHaut(Fichier As String)

        Dim Image As String = Fichier
        ' A path that does not name an existing file returns early. Entete_Image and the current
        ' preview are left as they were.
        If IO.File.Exists(Image) = False Then Exit Sub

        If Image <> "" Then

            ' A Bitmap built from a file keeps that file open until it is disposed. This is why
            ' the source is disposed right after drawing below.
            Dim Bmp As New Bitmap(IO.Path.GetFullPath(Image))
            ImgLogo.Invalidate()
            Dim lLargeurImage As Integer = Bmp.Width
            Dim lHauteurImage As Integer = Bmp.Height

            ' Fit to the box width first, keeping the aspect ratio with integer division. Example:
            ' an 800x400 image in a 200x150 box gives height 400*200\800 = 100 and width 200,
            ' which already fits the height.
            If Bmp.Width > ImgLogo.Width Then
                lHauteurImage = (lHauteurImage * ImgLogo.Width) \ lLargeurImage
                lLargeurImage = ImgLogo.Width
            End If

            ' Then fit the height if it is still too tall. Example: a 300x600 image in a 200x150
            ' box first becomes 200x400, and here width = 200*150\400 = 75 and height = 150, so
            ' the result is 75x150. Images smaller than the box are never enlarged.
            If lHauteurImage > ImgLogo.Height Then
                lLargeurImage = (lLargeurImage * ImgLogo.Height) \ lHauteurImage
                lHauteurImage = ImgLogo.Height
            End If

            ' The preview bitmap has exactly the scaled size, so the picture box shows it at that
            ' size rather than stretched to fill the box.
            Dim bmpTemp As New Bitmap(lLargeurImage, lHauteurImage)
            Dim gr As Graphics = Graphics.FromImage(bmpTemp)
            gr.CompositingMode = Drawing2D.CompositingMode.SourceOver
            gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gr.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

            'RAZ
            Dim Rect As Rectangle
            Rect.Height = ImgLogo.Height
            Rect.Width = ImgLogo.Width
            Rect.X = 0
            Rect.Y = 0
            ' Fill with white first so that transparent parts of the source appear white once
            ' drawn with SourceOver. The rectangle has the box size but is clipped to the smaller
            ' bitmap.
            gr.FillRectangle(Brushes.White, Rect)

            gr.DrawImage(Bmp, 0, 0, lLargeurImage, lHauteurImage)
            gr.Dispose()
            ' Releasing the source here frees the file. CmdModifier_Click may later delete or copy
            ' that same path, and it could not do so while the file is still held open.
            Bmp.Dispose()
            Bmp = Nothing

            ImgLogo.Image = bmpTemp
            ' The path is recorded only once the preview has been drawn, so a file that fails to
            ' load never becomes the save source.
            Entete_Image = Image

        End If

    End Sub

    Private Sub imgReference_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgReference_Police.Click
        ' The returned font replaces both the field and the preview label's font.
        ' CmdModifier_Click reads only the field, so the two must stay in step, as they do in
        ' every font and colour handler here.
        Reference_Police = SelectFont(Reference_Police)
        lblReference.Font = Reference_Police
    End Sub

    Private Sub imgReference_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgReference_Couleur.Click
        ' The chosen colour is kept in the field and shown on the preview label. When saved, only
        ' its red, green and blue parts are written.
        Reference_Couleur = SelectColor(Reference_Couleur)
        lblReference.ForeColor = Reference_Couleur
    End Sub

    Private Sub imgRemarque_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgRemarque_Police.Click
        Remarque_Police = SelectFont(Remarque_Police)
        lblRemarque.Font = Remarque_Police
    End Sub

    Private Sub imgRemarque_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgRemarque_Couleur.Click
        Remarque_Couleur = SelectColor(Remarque_Couleur)
        lblRemarque.ForeColor = Remarque_Couleur
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub frmConf_MiseEnPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All stored values are applied once, when the form first loads. Nothing re-reads them
        ' while the form is open.
        Initialise()
    End Sub

    Private Sub imgEntete_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEntete_Police.Click
        Entete_Police = SelectFont(Entete_Police)
        lblEntete.Font = Entete_Police
    End Sub

    Private Sub imgAdresse_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgAdresse_Police.Click
        Adresse_Police = SelectFont(Adresse_Police)
        lblAdresse.Font = Adresse_Police
    End Sub

    Private Sub imgLegal_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgLegal_Police.Click
        Legal_Police = SelectFont(Legal_Police)
        lblLegal.Font = Legal_Police
    End Sub

    Private Sub imgDefaut_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgDefaut_Couleur.Click
        Defaut_Couleur = SelectColor(Defaut_Couleur)
        lblDefaut.ForeColor = Defaut_Couleur
    End Sub

    Private Sub imgEntete_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEntete_Couleur.Click
        Entete_Couleur = SelectColor(Entete_Couleur)
        lblEntete.ForeColor = Entete_Couleur
    End Sub

    Private Sub imgAdresse_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgAdresse_Couleur.Click
        Adresse_Couleur = SelectColor(Adresse_Couleur)
        lblAdresse.ForeColor = Adresse_Couleur
    End Sub

    Private Sub imgLegal_Couleur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgLegal_Couleur.Click
        Legal_Couleur = SelectColor(Legal_Couleur)
        lblLegal.ForeColor = Legal_Couleur
    End Sub

    ''' <summary>
    ''' Reads every setting from configuration and pushes it onto the fields and controls. For each
    ''' text style it reads five keys (name, size, colour, bold, italic) and rebuilds the font in
    ''' points. The header mode is applied last among the controls, and changing it triggers
    ''' CheckedChanged.
    ''' </summary>
    Private Sub Initialise()

        ' The wait cursor covers the many GetConfigValeur calls. It is put back at the end of this
        ' method.
        Me.Cursor = Cursors.WaitCursor

        Dim lTempFontName As String
        Dim lTempFontSize As String
        Dim lTempFontColor As System.Drawing.Color
        Dim lTempFontBold As Boolean
        Dim lTempFontItalic As Boolean

        lTempFontName = GetConfigValeur("CONFIG_MP_REFERENCE_FONTNAME")
        ' The size comes from FaireNombre, is held in a String and is converted back to a number
        ' when passed to the Font constructor.
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_REFERENCE_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_REFERENCE_FONTCOLOR"))
        ' Only the exact value "1" means true; any other stored value, including an empty one,
        ' gives false.
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_REFERENCE_FONTITALIC") = "1", True, False)

        ' The four branches cover every bold/italic combination, so exactly one runs and the field
        ' is always replaced. The same pattern repeats for each style below.
        If lTempFontBold = True And lTempFontItalic = True Then
            Reference_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Reference_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Reference_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Reference_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        ' Stored colours are read back through GetColorFromBD. CmdModifier_Click writes them as
        ' "R;G;B" text.
        Reference_Couleur = lTempFontColor

        lblReference.Font = Reference_Police
        lblReference.ForeColor = Reference_Couleur

        lTempFontName = GetConfigValeur("CONFIG_MP_REMARQUE_FONTNAME")
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_REMARQUE_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_REMARQUE_FONTCOLOR"))
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_REMARQUE_FONTITALIC") = "1", True, False)

        If lTempFontBold = True And lTempFontItalic = True Then
            Remarque_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Remarque_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Remarque_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Remarque_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Remarque_Couleur = lTempFontColor

        lblRemarque.Font = Remarque_Police
        lblRemarque.ForeColor = Remarque_Couleur

        lTempFontName = GetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME")
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR"))
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC") = "1", True, False)

        If lTempFontBold = True And lTempFontItalic = True Then
            Defaut_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Defaut_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Defaut_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Defaut_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Defaut_Couleur = lTempFontColor

        lblDefaut.Font = Defaut_Police
        lblDefaut.ForeColor = Defaut_Couleur

        lTempFontName = GetConfigValeur("CONFIG_MP_ENTETE_FONTNAME")
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_ENTETE_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_ENTETE_FONTCOLOR"))
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_ENTETE_FONTITALIC") = "1", True, False)

        If lTempFontBold = True And lTempFontItalic = True Then
            Entete_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Entete_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Entete_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Entete_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Entete_Couleur = lTempFontColor

        lblEntete.Font = Entete_Police
        lblEntete.ForeColor = Entete_Couleur

        ' The header band also has a stored background colour. It is applied to lblEntete's
        ' BackColor, separate from its text colour.
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_ENTETE_BACKCOLOR"))
        Entete_CouleurFond = lTempFontColor
        lblEntete.BackColor = Entete_CouleurFond

        lTempFontName = GetConfigValeur("CONFIG_MP_ADRESSE_FONTNAME")
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_ADRESSE_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_ADRESSE_FONTCOLOR"))
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_ADRESSE_FONTITALIC") = "1", True, False)

        If lTempFontBold = True And lTempFontItalic = True Then
            Adresse_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Adresse_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Adresse_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Adresse_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Adresse_Couleur = lTempFontColor

        lblAdresse.Font = Adresse_Police
        lblAdresse.ForeColor = Adresse_Couleur

        lTempFontName = GetConfigValeur("CONFIG_MP_LEGAL_FONTNAME")
        lTempFontSize = FaireNombre(GetConfigValeur("CONFIG_MP_LEGAL_FONTSIZE"))
        lTempFontColor = GetColorFromBD(GetConfigValeur("CONFIG_MP_LEGAL_FONTCOLOR"))
        lTempFontBold = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTBOLD") = "1", True, False)
        lTempFontItalic = IIf(GetConfigValeur("CONFIG_MP_LEGAL_FONTITALIC") = "1", True, False)

        If lTempFontBold = True And lTempFontItalic = True Then
            Legal_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = True Then
            Legal_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Italic, GraphicsUnit.Point)
        ElseIf lTempFontBold = False And lTempFontItalic = False Then
            Legal_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ElseIf lTempFontBold = True And lTempFontItalic = False Then
            Legal_Police = New Font(lTempFontName, lTempFontSize, FontStyle.Bold, GraphicsUnit.Point)
        End If

        Legal_Couleur = lTempFontColor

        lblLegal.Font = Legal_Police
        lblLegal.ForeColor = Legal_Couleur

        ' Each check box is ticked only when its key holds exactly "1". CmdModifier_Click writes
        ' "1" or "0" back to the same keys.
        If GetConfigValeur("CONFIG_MP_POINTILLE") = "1" Then
            chkLigne.Checked = True
        Else
            chkLigne.Checked = False
        End If

        If GetConfigValeur("CONFIG_MP_ADRESSE_BORDURE") = "1" Then
            chkCONFIG_MP_ADRESSE_BORDURE.Checked = True
        Else
            chkCONFIG_MP_ADRESSE_BORDURE.Checked = False
        End If

        ' Stored values are file names inside the shared Logo folder. When the file is missing,
        ' nothing is loaded and the path field stays "", so saving then clears that key.
        AfficherImageGauche(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_BASGAUCHE_IMAGE"))
        AfficherImageDroite(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_BASDROITE_IMAGE"))

        'Image de l'entete (logo ou texte)
        Select Case GetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE")
            Case "1"
                optENTETE_1.Checked = True
            Case "2"
                optENTETE_2.Checked = True
                ' The margin text is read only in mode 2, the only mode in which CheckedChanged
                ' enables txtMarge_Haut.
                txtMarge_Haut.Text = GetConfigValeur("CONFIG_MP_MARGE_HAUT_MM")
            Case "3"
                optENTETE_3.Checked = True
                ' This loads the same file that CheckedChanged has just loaded, so the preview and
                ' Entete_Image come out the same.
                AfficherImageHaut(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))
            Case "4"
                optENTETE_4.Checked = True
                AfficherImageHaut(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))
        End Select

        'Devis/Factures
        txtDEVIS_PRINT_ESPACE.Text = FormatNombre(FaireNombre(GetConfigValeur("DEVIS_PRINT_ESPACE")))
        txtFACT_PRINT_ESPACE.Text = FormatNombre(FaireNombre(GetConfigValeur("FACT_PRINT_ESPACE")))

        'Image des documents
        txtDOC_IMAGE_PRINT_LARGEUR.Text = FaireEntier(GetConfigValeur("DOC_IMAGE_PRINT_LARGEUR"))

        'Remise/echeance dans les factures/devis
        chkREGL_SHOW_FACT_ECHEANCE.Checked = IntToBool(GetConfigValeur("REGL_SHOW_FACT_ECHEANCE"))
        chkREGL_SHOW_DEVIS_ECHEANCE.Checked = IntToBool(GetConfigValeur("REGL_SHOW_DEVIS_ECHEANCE"))
        chkDOC_LOGO_PAGE_SUITE.Checked = IntToBool(GetConfigValeur("DOC_LOGO_PAGE_SUITE"))

        ' The normal cursor is put back once every control has been filled.
        Me.Cursor = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' Only the band background changes here. The header font colour has its own handler.
    ''' </summary>
    Private Sub imgEntete_Fond_Click(sender As Object, e As EventArgs) Handles imgEntete_Fond.Click
        Entete_CouleurFond = SelectColor(Entete_CouleurFond)
        lblEntete.BackColor = Entete_CouleurFond
    End Sub

    ''' <summary>
    ''' The preview areas have hover feedback: their caption turns Navy while the pointer is over
    ''' them and goes back to Black when it leaves. The same pattern repeats for each preview below.
    ''' </summary>
    Private Sub ImgLogo_MouseEnter(sender As Object, e As EventArgs) Handles ImgLogo.MouseEnter
        optENTETE_1.ForeColor = Color.Navy
    End Sub

    Private Sub ImgLogo_MouseLeave(sender As Object, e As EventArgs) Handles ImgLogo.MouseLeave
        optENTETE_1.ForeColor = Color.Black
    End Sub

    Private Sub lblReference_MouseEnter(sender As Object, e As EventArgs) Handles lblReference.MouseEnter
        lblReference_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblReference_MouseLeave(sender As Object, e As EventArgs) Handles lblReference.MouseLeave
        lblReference_Texte.ForeColor = Color.Black
    End Sub

    Private Sub lblRemarque_MouseEnter(sender As Object, e As EventArgs) Handles lblRemarque.MouseEnter
        lblRemarque_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblRemarque_MouseLeave(sender As Object, e As EventArgs) Handles lblRemarque.MouseLeave
        lblRemarque_Texte.ForeColor = Color.Black
    End Sub

    Private Sub lblDefaut_MouseEnter(sender As Object, e As EventArgs) Handles lblDefaut.MouseEnter
        lblDefaut_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblDefaut_MouseLeave(sender As Object, e As EventArgs) Handles lblDefaut.MouseLeave
        lblDefaut_Texte.ForeColor = Color.Black
    End Sub

    Private Sub lblEntete_MouseEnter(sender As Object, e As EventArgs) Handles lblEntete.MouseEnter
        lblEntete_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblEntete_MouseLeave(sender As Object, e As EventArgs) Handles lblEntete.MouseLeave
        lblEntete_Texte.ForeColor = Color.Black
    End Sub

    Private Sub lblAdresse_MouseEnter(sender As Object, e As EventArgs) Handles lblAdresse.MouseEnter
        lblAdresse_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblAdresse_MouseLeave(sender As Object, e As EventArgs) Handles lblAdresse.MouseLeave
        lblAdresse_Texte.ForeColor = Color.Black
    End Sub

    Private Sub lblLegal_MouseEnter(sender As Object, e As EventArgs) Handles lblLegal.MouseEnter
        lblLegal_Texte.ForeColor = Color.Navy
    End Sub

    Private Sub lblLegal_MouseLeave(sender As Object, e As EventArgs) Handles lblLegal.MouseLeave
        lblLegal_Texte.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' The bottom image boxes highlight their captions in the same way as the text previews.
    ''' </summary>
    Private Sub imgLogo_Gauche_MouseEnter(sender As Object, e As EventArgs) Handles imgLogo_Gauche.MouseEnter
        lblLogo_Gauche.ForeColor = Color.Navy
    End Sub

    Private Sub imgLogo_Gauche_MouseLeave(sender As Object, e As EventArgs) Handles imgLogo_Gauche.MouseLeave
        lblLogo_Gauche.ForeColor = Color.Black
    End Sub

    Private Sub imgLogo_Droite_MouseEnter(sender As Object, e As EventArgs) Handles imgLogo_Droite.MouseEnter
        lblLogo_Droite.ForeColor = Color.Navy
    End Sub

    Private Sub imgLogo_Droite_MouseLeave(sender As Object, e As EventArgs) Handles imgLogo_Droite.MouseLeave
        lblLogo_Droite.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same pattern as the other font handlers. The field is what gets saved, and the label only
    ''' shows it.
    ''' </summary>
    Private Sub imgDefaut_Police_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgDefaut_Police.Click
        Defaut_Police = SelectFont(Defaut_Police)
        lblDefaut.Font = Defaut_Police
    End Sub

    ''' <summary>
    ''' The picked path goes through AfficherImageGauche, so BasGauche_Image changes only if that
    ''' file exists and loads.
    ''' </summary>
    Private Sub imgLogo_Gauche_Select_Click(sender As Object, e As EventArgs) Handles imgLogo_Gauche_Select.Click
        AfficherImageGauche(SelectImage())
    End Sub

    ''' <summary>
    ''' Does the same work as AfficherImageHaut, but for the bottom-left box and BasGauche_Image.
    ''' Initialise passes the stored path and the select button passes the user's pick.
    ''' </summary>
    Private Sub AfficherImageGauche(Image As String)
        ' A missing file leaves the previous path and preview in place, including the "" state
        ' after a delete.
        If IO.File.Exists(Image) = False Then Exit Sub

        If Image <> "" Then

            Dim Bmp As New Bitmap(IO.Path.GetFullPath(Image))
            imgLogo_Gauche.Invalidate()
            Dim lLargeurImage As Integer = Bmp.Width
            Dim lHauteurImage As Integer = Bmp.Height

            ' Same two-step fit as the header image, this time against the imgLogo_Gauche box. A
            ' 600x300 image in a 150x100 box becomes 150x75.
            If Bmp.Width > imgLogo_Gauche.Width Then
                lHauteurImage = (lHauteurImage * imgLogo_Gauche.Width) \ lLargeurImage
                lLargeurImage = imgLogo_Gauche.Width
            End If

            If lHauteurImage > imgLogo_Gauche.Height Then
                lLargeurImage = (lLargeurImage * imgLogo_Gauche.Height) \ lHauteurImage
                lHauteurImage = imgLogo_Gauche.Height
            End If

            Dim bmpTemp As New Bitmap(lLargeurImage, lHauteurImage)
            Dim gr As Graphics = Graphics.FromImage(bmpTemp)
            gr.CompositingMode = Drawing2D.CompositingMode.SourceOver
            gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gr.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

            'RAZ
            Dim Rect As Rectangle
            Rect.Height = imgLogo_Gauche.Height
            Rect.Width = imgLogo_Gauche.Width
            Rect.X = 0
            Rect.Y = 0
            ' White background under the drawn image, clipped to the scaled bitmap.
            gr.FillRectangle(Brushes.White, Rect)

            gr.DrawImage(Bmp, 0, 0, lLargeurImage, lHauteurImage)
            gr.Dispose()
            ' Frees the source file so the save step can copy or replace it.
            Bmp.Dispose()
            Bmp = Nothing

            imgLogo_Gauche.Image = bmpTemp
            ' Recorded only after a successful draw, for use as the copy source in
            ' CmdModifier_Click.
            BasGauche_Image = Image

        End If
    End Sub

    ''' <summary>
    ''' The right-hand picker follows the same flow as the left one, through AfficherImageDroite.
    ''' </summary>
    Private Sub imgLogo_Droite_Select_Click(sender As Object, e As EventArgs) Handles imgLogo_Droite_Select.Click
        AfficherImageDroite(SelectImage())
    End Sub

    ''' <summary>
    ''' Does the same work as AfficherImageGauche, but for the bottom-right box and BasDroite_Image.
    ''' </summary>
    Private Sub AfficherImageDroite(Image As String)
        ' A missing file exits early and keeps the current BasDroite_Image and preview.
        If IO.File.Exists(Image) = False Then Exit Sub


        If Image <> "" Then

            Dim Bmp As New Bitmap(IO.Path.GetFullPath(Image))
            imgLogo_Droite.Invalidate()
            Dim lLargeurImage As Integer = Bmp.Width
            Dim lHauteurImage As Integer = Bmp.Height

            ' Same width-then-height fit against the imgLogo_Droite box, using integer division
            ' and never enlarging.
            If Bmp.Width > imgLogo_Droite.Width Then
                lHauteurImage = (lHauteurImage * imgLogo_Droite.Width) \ lLargeurImage
                lLargeurImage = imgLogo_Droite.Width
            End If

            If lHauteurImage > imgLogo_Droite.Height Then
                lLargeurImage = (lLargeurImage * imgLogo_Droite.Height) \ lHauteurImage
                lHauteurImage = imgLogo_Droite.Height
            End If

            Dim bmpTemp As New Bitmap(lLargeurImage, lHauteurImage)
            Dim gr As Graphics = Graphics.FromImage(bmpTemp)
            gr.CompositingMode = Drawing2D.CompositingMode.SourceOver
            gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gr.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

            'RAZ
            Dim Rect As Rectangle
            Rect.Height = imgLogo_Droite.Height
            Rect.Width = imgLogo_Droite.Width
            Rect.X = 0
            Rect.Y = 0
            gr.FillRectangle(Brushes.White, Rect)

            gr.DrawImage(Bmp, 0, 0, lLargeurImage, lHauteurImage)
            gr.Dispose()
            Bmp.Dispose()
            ' The source file is released here, so the later delete or copy of that path can
            ' succeed.
            Bmp = Nothing

            imgLogo_Droite.Image = bmpTemp
            ' Only a path that has loaded successfully reaches this point, so it is the one saved.
            BasDroite_Image = Image

        End If
    End Sub

    Private Sub cmdAnnuler_Load(sender As Object, e As EventArgs) Handles cmdAnnuler.Load

    End Sub

    ''' <summary>
    ''' Closing here writes nothing, because every change so far lives only in this form's fields
    ''' and controls.
    ''' </summary>
    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub CmdModifier_Load(sender As Object, e As EventArgs) Handles CmdModifier.Load

    End Sub

    ''' <summary>
    ''' Saves every setting, then closes. The three numeric checks run before any write, so a
    ''' rejected value leaves the whole configuration unchanged. After that, each image copy fails
    ''' on its own: an error is reported, but the remaining settings are still written.
    ''' </summary>
    Private Sub CmdModifier_Click(sender As Object, e As EventArgs) Handles CmdModifier.Click

        'Quelques vérifications
        If FaireNombre(txtDEVIS_PRINT_ESPACE.Text) > 10 Then
            MsgBox("L'espace entre les lignes des devis ne peut-être supérieure à 10 mm !")
            txtDEVIS_PRINT_ESPACE.Focus()
            Exit Sub
        End If
        If FaireNombre(txtFACT_PRINT_ESPACE.Text) > 10 Then
            MsgBox("L'espace entre les lignes des factures ne peut-être supérieure à 10 mm !")
            txtFACT_PRINT_ESPACE.Focus()
            Exit Sub
        End If
        ' The width is a percentage, parsed to an integer with FaireEntier and limited to 100.
        If FaireEntier(txtDOC_IMAGE_PRINT_LARGEUR.Text) > 100 Then
            MsgBox("La largeur maximale des images à l'impression ne peut-être supérieure à 100 % !")
            txtDOC_IMAGE_PRINT_LARGEUR.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Bold and italic are written as "1" or "0", which matches the exact "1" test in
        ' Initialise.
        SetConfigValeur("CONFIG_MP_ADRESSE_FONTBOLD", IIf(Adresse_Police.Bold = True, "1", "0"))
        ' Colours are written as red, green and blue joined by semicolons, and the alpha channel
        ' is dropped. For example, the default LightGray header background is saved as
        ' "211;211;211".
        SetConfigValeur("CONFIG_MP_ADRESSE_FONTCOLOR", Adresse_Couleur.R & ";" & Adresse_Couleur.G & ";" & Adresse_Couleur.B)
        SetConfigValeur("CONFIG_MP_ADRESSE_FONTITALIC", IIf(Adresse_Police.Italic = True, "1", "0"))
        ' Only the family name and size are kept, and Initialise rebuilds the font from them in
        ' points.
        SetConfigValeur("CONFIG_MP_ADRESSE_FONTNAME", Adresse_Police.FontFamily.Name)
        ' Size is in the font's own unit. Fonts built in this form use points, which matches the
        ' GraphicsUnit.Point used when reloading.
        SetConfigValeur("CONFIG_MP_ADRESSE_FONTSIZE", Adresse_Police.Size)

        SetConfigValeur("CONFIG_MP_REFERENCE_FONTBOLD", IIf(Reference_Police.Bold = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_REFERENCE_FONTCOLOR", Reference_Couleur.R & ";" & Reference_Couleur.G & ";" & Reference_Couleur.B)
        SetConfigValeur("CONFIG_MP_REFERENCE_FONTITALIC", IIf(Reference_Police.Italic = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_REFERENCE_FONTNAME", Reference_Police.FontFamily.Name)
        SetConfigValeur("CONFIG_MP_REFERENCE_FONTSIZE", Reference_Police.Size)

        SetConfigValeur("CONFIG_MP_REMARQUE_FONTBOLD", IIf(Remarque_Police.Bold = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_REMARQUE_FONTCOLOR", Remarque_Couleur.R & ";" & Remarque_Couleur.G & ";" & Remarque_Couleur.B)
        SetConfigValeur("CONFIG_MP_REMARQUE_FONTITALIC", IIf(Remarque_Police.Italic = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_REMARQUE_FONTNAME", Remarque_Police.FontFamily.Name)
        SetConfigValeur("CONFIG_MP_REMARQUE_FONTSIZE", Remarque_Police.Size)

        SetConfigValeur("CONFIG_MP_DEFAUT_FONTBOLD", IIf(Defaut_Police.Bold = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_DEFAUT_FONTCOLOR", Defaut_Couleur.R & ";" & Defaut_Couleur.G & ";" & Defaut_Couleur.B)
        SetConfigValeur("CONFIG_MP_DEFAUT_FONTITALIC", IIf(Defaut_Police.Italic = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_DEFAUT_FONTNAME", Defaut_Police.FontFamily.Name)
        SetConfigValeur("CONFIG_MP_DEFAUT_FONTSIZE", Defaut_Police.Size)

        SetConfigValeur("CONFIG_MP_ENTETE_FONTBOLD", IIf(Entete_Police.Bold = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_ENTETE_FONTCOLOR", Entete_Couleur.R & ";" & Entete_Couleur.G & ";" & Entete_Couleur.B)
        SetConfigValeur("CONFIG_MP_ENTETE_FONTITALIC", IIf(Entete_Police.Italic = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_ENTETE_FONTNAME", Entete_Police.FontFamily.Name)
        SetConfigValeur("CONFIG_MP_ENTETE_FONTSIZE", Entete_Police.Size)

        ' The header background colour is written in the same "R;G;B" form as the font colours.
        SetConfigValeur("CONFIG_MP_ENTETE_BACKCOLOR", Entete_CouleurFond.R & ";" & Entete_CouleurFond.G & ";" & Entete_CouleurFond.B)

        SetConfigValeur("CONFIG_MP_LEGAL_FONTBOLD", IIf(Legal_Police.Bold = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_LEGAL_FONTCOLOR", Legal_Couleur.R & ";" & Legal_Couleur.G & ";" & Legal_Couleur.B)
        SetConfigValeur("CONFIG_MP_LEGAL_FONTITALIC", IIf(Legal_Police.Italic = True, "1", "0"))
        SetConfigValeur("CONFIG_MP_LEGAL_FONTNAME", Legal_Police.FontFamily.Name)
        SetConfigValeur("CONFIG_MP_LEGAL_FONTSIZE", Legal_Police.Size)

        ' Both check boxes are written as "1" or "0", which Initialise reads back with an exact
        ' "1" test.
        SetConfigValeur("CONFIG_MP_POINTILLE", IIf(chkLigne.Checked = True, "1", "0"))

        SetConfigValeur("CONFIG_MP_ADRESSE_BORDURE", IIf(chkCONFIG_MP_ADRESSE_BORDURE.Checked = True, "1", "0"))

        'Image de l'entete (logo ou texte)
        If optENTETE_1.Checked = True Then
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", "1")
        ElseIf optENTETE_2.Checked = True Then
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", "2")
            ' The margin is saved as typed, without going through FaireNombre, and only in mode 2.
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_MM", CStr(txtMarge_Haut.Text))
        ElseIf optENTETE_3.Checked = True Then
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", "3")
        ElseIf optENTETE_4.Checked = True Then
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", "4")
        End If

        ' This one variable is reused in turn as the target path for the header, left and right
        ' images.
        Dim lTempImagePath As String = ""

        ' File.Exists returns False for Nothing or "", so a header mode without an image skips
        ' this block.
        If IO.File.Exists(Entete_Image) Then

            ' The target name is the key name plus the source's extension. For example, a source
            ' named logo.png is copied to SharedPath & "Logo\CONFIG_MP_ENTETE_IMAGE.png".
            lTempImagePath = SharedPath & "Logo\" & "CONFIG_MP_ENTETE_IMAGE" & Entete_Image.Substring(Entete_Image.LastIndexOf("."))

            ' The stored logo is loaded from this same target path at startup, so unless another
            ' file was picked, source and target are equal. The test ignores case, as Windows file
            ' names do. Skipping here avoids deleting the source just before copying it.
            If LCase(lTempImagePath) <> LCase(Entete_Image) Then

                Try
                    ' File.Copy without an overwrite flag throws when the target exists, so any
                    ' earlier copy is removed first.
                    If IO.File.Exists(lTempImagePath) = True Then IO.File.Delete(lTempImagePath)
                    IO.File.Copy(Entete_Image, lTempImagePath)
                    ' Only the file name is stored. Initialise and CheckedChanged put SharedPath &
                    ' "Logo\" back in front of it.
                    SetConfigValeur("CONFIG_MP_ENTETE_IMAGE", "CONFIG_MP_ENTETE_IMAGE" & Entete_Image.Substring(Entete_Image.LastIndexOf(".")))

                Catch ex As Exception

                    ' On failure the key keeps its previous file name, the error text is shown,
                    ' and the save goes on with the remaining settings.
                    Dim Chaine As String = ""
                    Chaine &= "Impossible de copier l'image d'en-tête ! " & vbCrLf
                    Chaine &= "Veuillez vérifier votre espace disque, et vos droits d'accès." & vbCrLf & vbCrLf
                    Chaine &= "Message interne d'erreur : " & ex.Message

                    MsgBox(Chaine, MsgBoxStyle.Critical)

                End Try

            End If

        End If


        ' The left image follows the same steps as the header: build the target from the key name
        ' and extension, skip when source equals target, delete, copy, then store the name.
        If IO.File.Exists(BasGauche_Image) Then

            lTempImagePath = SharedPath & "Logo\" & "CONFIG_MP_BASGAUCHE_IMAGE" & BasGauche_Image.Substring(BasGauche_Image.LastIndexOf("."))

            If LCase(lTempImagePath) <> LCase(BasGauche_Image) Then

                Try
                    If IO.File.Exists(lTempImagePath) = True Then IO.File.Delete(lTempImagePath)
                    IO.File.Copy(BasGauche_Image, lTempImagePath)
                    SetConfigValeur("CONFIG_MP_BASGAUCHE_IMAGE", "CONFIG_MP_BASGAUCHE_IMAGE" & BasGauche_Image.Substring(BasGauche_Image.LastIndexOf(".")))

                Catch ex As Exception

                    Dim Chaine As String = ""
                    Chaine &= "Impossible de copier l'image du bord gauche ! " & vbCrLf
                    Chaine &= "Veuillez vérifier votre espace disque, et vos droits d'accès." & vbCrLf & vbCrLf
                    Chaine &= "Message interne d'erreur : " & ex.Message

                    MsgBox(Chaine, MsgBoxStyle.Critical)

                End Try

            End If

        End If

        ' After a delete, or when no stored file existed at load, the key is emptied, so no left
        ' image is loaded next time.
        If BasGauche_Image = "" Then
            SetConfigValeur("CONFIG_MP_BASGAUCHE_IMAGE", "")
        End If

        ' The right image follows the same copy steps, using CONFIG_MP_BASDROITE_IMAGE as the
        ' target name.
        If IO.File.Exists(BasDroite_Image) Then

            lTempImagePath = SharedPath & "Logo\" & "CONFIG_MP_BASDROITE_IMAGE" & BasDroite_Image.Substring(BasDroite_Image.LastIndexOf("."))

            If LCase(lTempImagePath) <> LCase(BasDroite_Image) Then

                Try
                    If IO.File.Exists(lTempImagePath) = True Then IO.File.Delete(lTempImagePath)
                    IO.File.Copy(BasDroite_Image, lTempImagePath)
                    SetConfigValeur("CONFIG_MP_BASDROITE_IMAGE", "CONFIG_MP_BASDROITE_IMAGE" & BasDroite_Image.Substring(BasDroite_Image.LastIndexOf(".")))

                Catch ex As Exception

                    Dim Chaine As String = ""
                    Chaine &= "Impossible de copier l'image du bord droit ! " & vbCrLf
                    Chaine &= "Veuillez vérifier votre espace disque, et vos droits d'accès." & vbCrLf & vbCrLf
                    Chaine &= "Message interne d'erreur : " & ex.Message

                    MsgBox(Chaine, MsgBoxStyle.Critical)

                End Try

            End If

        End If

        ' Clearing BasDroite_Image through the delete button ends up here and empties the stored
        ' name.
        If BasDroite_Image = "" Then
            SetConfigValeur("CONFIG_MP_BASDROITE_IMAGE", "")
        End If

        'Devis/Factures
        SetConfigValeur("FACT_PRINT_ESPACE", FormatNombre(FaireNombre(txtFACT_PRINT_ESPACE.Text)))
        SetConfigValeur("DEVIS_PRINT_ESPACE", FormatNombre(FaireNombre(txtDEVIS_PRINT_ESPACE.Text)))
        ' The width is stored as an integer string, already checked to be at most 100.
        SetConfigValeur("DOC_IMAGE_PRINT_LARGEUR", CStr(FaireEntier(txtDOC_IMAGE_PRINT_LARGEUR.Text)))
        ' The check boxes are stored through BoolToInt, which Initialise reads back with
        ' IntToBool.
        SetConfigValeur("REGL_SHOW_FACT_ECHEANCE", CStr(BoolToInt(chkREGL_SHOW_FACT_ECHEANCE.Checked)))
        SetConfigValeur("REGL_SHOW_DEVIS_ECHEANCE", CStr(BoolToInt(chkREGL_SHOW_DEVIS_ECHEANCE.Checked)))

        SetConfigValeur("DOC_LOGO_PAGE_SUITE", CStr(BoolToInt(chkDOC_LOGO_PAGE_SUITE.Checked)))

        Me.Cursor = Cursors.Default

        ' The form closes even if an image copy reported an error above. Every other setting has
        ' been written by then.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs when any header option changes, including the changes made by Initialise. It reads the
    ''' current state of all four options rather than the sender, so it gives the same result
    ''' whether it fires for the option being checked or the one being unchecked.
    ''' </summary>
    Private Sub CheckedChanged(sender As Object, e As EventArgs) Handles optENTETE_2.CheckedChanged, optENTETE_1.CheckedChanged, optENTETE_3.CheckedChanged, optENTETE_4.CheckedChanged
        If optENTETE_1.Checked = True Then
            imgENTETE_3.Enabled = False
            imgENTETE_4.Enabled = False
            txtMarge_Haut.Enabled = False
            ' Clearing the path means CmdModifier_Click will not copy a header image in modes 1
            ' and 2.
            Entete_Image = Nothing
            ImgLogo.Image = Nothing
        ElseIf optENTETE_2.Checked = True Then
            imgENTETE_3.Enabled = False
            imgENTETE_4.Enabled = False
            txtMarge_Haut.Enabled = True
            Entete_Image = Nothing
            ImgLogo.Image = Nothing
        ElseIf optENTETE_3.Checked = True Then
            imgENTETE_3.Enabled = True
            imgENTETE_4.Enabled = False
            txtMarge_Haut.Enabled = False
            ' Entering mode 3 or 4 reloads the stored header image, which replaces any image
            ' picked in the other mode before saving.
            AfficherImageHaut(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))
        ElseIf optENTETE_4.Checked = True Then
            imgENTETE_3.Enabled = False
            imgENTETE_4.Enabled = True
            txtMarge_Haut.Enabled = False
            AfficherImageHaut(SharedPath & "Logo\" & GetConfigValeur("CONFIG_MP_ENTETE_IMAGE"))
        End If
    End Sub

    ''' <summary>
    ''' Clearing the path to "" makes CmdModifier_Click empty CONFIG_MP_BASGAUCHE_IMAGE. The file in
    ''' the Logo folder is not deleted here.
    ''' </summary>
    Private Sub imgLogo_Gauche_Delete_Click(sender As Object, e As EventArgs) Handles imgLogo_Gauche_Delete.Click
        BasGauche_Image = ""
        imgLogo_Gauche.Image = Nothing
    End Sub

    ''' <summary>
    ''' The same for the right image: CONFIG_MP_BASDROITE_IMAGE is emptied when the form is saved.
    ''' </summary>
    Private Sub imgLogo_Droite_Delete_Click(sender As Object, e As EventArgs) Handles imgLogo_Droite_Delete.Click
        BasDroite_Image = ""
        imgLogo_Droite.Image = Nothing
    End Sub
End Class
