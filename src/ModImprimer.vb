Imports System.Drawing.Printing

Module ModImprimer

	''' <summary>
	''' Y plus the text height must stay below this, in the units of e.Graphics.
	''' </summary>
	Private Print_Page_Hauteur As Single = 290 ' Hauteur maximum d'une page

	''' <summary>
	''' Methode d'impression, si imprimante ou PDF
	''' </summary>
	Public Enum ePrint_Methode
		Imprimante = 0
		PDF = 1
	End Enum

	''' <summary>
	''' Permet de savoir si une ligne a été ecrite ou pas, cela signifie donc que la page est pleine si renvoi False,
	''' Imprime une lingne de texte avec alignement et longueur,
	''' </summary>
	''' <param name="X">Largeur fixe à <= 560 avec marge à gauche</param>
	''' <param name="Y">Ajouter automatiquement un retour chariot Y += Hauteur</param>
	''' <param name="Largeur">Largeur fixe à <= 560 avec marge à gauche</param>
	''' <param name="Hauteur">Hauteur fixer à <= 290</param>
	''' <param name="CouleurBD">Couleur de texte en string, comme le retourne la base de donnée</param>
	Public Function ImprimerLigne(ByVal Texte As String, ByVal Police As Font, ByVal Alignement As Printer_Alignement, ByVal e As Printing.PrintPageEventArgs, ByVal X As Integer, ByRef Y As Integer, ByVal Largeur As Integer, ByVal Hauteur As Integer, Optional ByVal CouleurBD As String = "0;0;0") As Boolean
		Dim Localisation As New PointF()
		Dim Dimension As New SizeF()
		' In the MeasureString overload used below, these receive the characters fitted and the
		' number of lines filled.
		Dim LigneCharWidth, LigneCharHeight As Integer
		Dim F As New StringFormat()
		Dim r As New RectangleF()

		Dim FontHeight As Single = Police.GetHeight(e.Graphics)

		' Alignement
		Select Case Alignement
			Case Printer_Alignement.Gauche
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Near
				F.Alignment = StringAlignment.Near
			Case Printer_Alignement.Droite
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Far
				F.Alignment = StringAlignment.Far
			Case Printer_Alignement.Center
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Center
				F.Alignment = StringAlignment.Center
		End Select

		Dim Etat As Drawing2D.GraphicsState = e.Graphics.Save()
		Dim k As Single = Echelle_Texte(e.Graphics)

		' Ajustement du retour a la ligne, si ce dernier est trop haut
		Localisation = New PointF(X * k, Y * k)
		Dimension = New SizeF(Largeur * k, Hauteur * k)

		' Only lines that fit inside Hauteur are counted. Text past that height is not drawn.
		e.Graphics.MeasureString(Texte, Police, Dimension, F, LigneCharWidth, LigneCharHeight)

		' Example: 3 lines with font height 4.5 need 13.5. At Y 280 that reaches 293.5, so nothing
		' is drawn, Y is unchanged and False is returned.
		If (LigneCharHeight * FontHeight) + Y < Print_Page_Hauteur Then

			Dimension = New SizeF(Largeur * k, LigneCharHeight * FontHeight * k)
			r = New RectangleF(Localisation, Dimension)

			' Only the exact string "0;0;0" takes the black brush path.
			If CouleurBD = "0;0;0" Then
				e.Graphics.DrawString(Texte, Police, Brushes.Black, r, F)
			Else
				Using Pinceau As New SolidBrush(GetColorFromBD(CouleurBD))
					e.Graphics.DrawString(Texte, Police, Pinceau, r, F)
				End Using
			End If

			' Y is an Integer, so the sum is rounded half to even. Example: 100+13.5 gives 114.
			Y += LigneCharHeight * FontHeight
			ImprimerLigne = True
		Else
			ImprimerLigne = False
		End If
		e.Graphics.Restore(Etat)
		Localisation = Nothing
		F.Dispose()
		r = Nothing
		Dimension = Nothing
	End Function


	''' <summary>
	''' Retourne la hauteur nécessaire a l'écriture d'une ligne de texte, plus vite
	''' </summary>
	Public Function GetImprimerLigne_Hauteur(ByVal Texte As String, ByVal Police As Font, ByVal Alignement As Printer_Alignement, ByVal e As Printing.PrintPageEventArgs, ByVal Largeur As Integer) As Single
		Dim Bo As Boolean
		Dim Localisation As New PointF()
		Dim Dimension As New SizeF()
		Dim LigneCharWidth, LigneCharHeight As Integer
		Dim F As New StringFormat()
		Dim r As New RectangleF()
		Dim X As Single = 0
		Dim Y As Single = 0
		' This local limit shadows the module field, so the text is measured in a Largeur×290
		' area.
		Dim Print_Page_Hauteur As Single = 290 ' Hauteur maximum d'une page

		Dim FontHeight As Single = Police.GetHeight(e.Graphics)

		' Alignement
		Select Case Alignement
			Case Printer_Alignement.Gauche
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Near
				F.Alignment = StringAlignment.Near
			Case Printer_Alignement.Droite
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Far
				F.Alignment = StringAlignment.Far
			Case Printer_Alignement.Center
				F.Trimming = StringTrimming.Word
				F.LineAlignment = StringAlignment.Center
				F.Alignment = StringAlignment.Center
		End Select

		Dim Etat As Drawing2D.GraphicsState = e.Graphics.Save()
		Dim k As Single = Echelle_Texte(e.Graphics)

		' Ajustement du retour a la ligne, si ce dernier est trop haut
		Localisation = New PointF(X, Y)
		Dimension = New SizeF(Largeur * k, Print_Page_Hauteur * k)

		e.Graphics.MeasureString(Texte, Police, Dimension, F, LigneCharWidth, LigneCharHeight)
		e.Graphics.Restore(Etat)

		Dimension = New SizeF(Largeur, LigneCharHeight * FontHeight)
		r = New RectangleF(Localisation, Dimension)

		' Nothing is drawn here. The result is the number of lines times the font height.
		Y += LigneCharHeight * FontHeight
		Bo = True

		Localisation = Nothing
		F.Dispose()
		r = Nothing
		Dimension = Nothing
		Return Y
	End Function

	''' <summary>
	''' libgdiplus (Mono) ne tient pas compte de PageUnit pour le texte : il le mesure et le place
	''' dans les unités de la surface, pixels d'une image (aperçu, 96 ppp) ou points d'une
	''' imprimante (qui annonce pourtant sa résolution), avec des polices dont la taille est comptée
	''' en pixels de 96 ppp. Sous Mono une page en millimètres passe donc le temps d'écrire en
	''' pixels, sur une imprimante en points réduits de 72/96 (la police y garde sa taille), et la
	''' valeur rendue y convertit les millimètres ; l'appelant remet ensuite l'état du Graphics
	''' (Save, Restore). Ailleurs rien ne change (1).
	''' </summary>
	Friend Function Echelle_Texte(ByVal g As Graphics) As Single
		If Type.GetType("Mono.Runtime") Is Nothing OrElse g.PageUnit <> GraphicsUnit.Millimeter Then Return 1
		If g.DpiY > 96 Then
			g.PageUnit = GraphicsUnit.Point
			g.ScaleTransform(72 / 96, 72 / 96)
			Return 96 / 25.4F
		End If
		g.PageUnit = GraphicsUnit.Pixel
		Return g.DpiY / 25.4F
	End Function

	''' <summary>
	''' Texte du pied de page des devis et factures : le texte personnalisé des réglages s'il est
	''' choisi, sinon les coordonnées et mentions légales de la société.
	''' </summary>
	Friend Function GetPiedFact() As String
		Dim Pied As String
		Dim Ligne As String

		If GetConfigValeur("CONF_PIED_PERSO") = "1" Then Return GetConfigValeur("CONF_PIED_PERSO_TEXTE")

		Pied = GetConfigValeur("SOC_RAISONSOCIALE")
		If GetConfigValeur("SOC_FORME") <> "" Then Pied &= " - " & GetConfigValeur("SOC_FORME")
		If GetConfigValeur("SOC_CAPITAL") <> "" Then Pied &= " au capital de " & GetConfigValeur("SOC_CAPITAL") & " " & GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE")
		Pied &= vbCrLf & Replace(Replace(GetConfigValeur("SOC_ADRESSE"), vbCr, " "), vbLf, "") & " " & GetConfigValeur("SOC_CP") & " " & GetConfigValeur("SOC_VILLE")

		Ligne = ""
		If GetConfigValeur("SOC_TEL") <> "" Then Ligne &= " - Tél : " & GetConfigValeur("SOC_TEL")
		If GetConfigValeur("SOC_FAX") <> "" Then Ligne &= " - Fax : " & GetConfigValeur("SOC_FAX")
		If GetConfigValeur("SOC_MAIL") <> "" Then Ligne &= " - " & GetConfigValeur("SOC_MAIL")
		If GetConfigValeur("SOC_WEB") <> "" Then Ligne &= " - " & GetConfigValeur("SOC_WEB")
		If GetConfigValeur("SOC_SIRET") <> "" Then Ligne &= " - SIRET : " & GetConfigValeur("SOC_SIRET")
		If GetConfigValeur("SOC_APE") <> "" Then Ligne &= " - APE : " & GetConfigValeur("SOC_APE")
		If GetConfigValeur("SOC_RCS") <> "" Then Ligne &= " - RCS " & GetConfigValeur("SOC_RCSVille") & " " & GetConfigValeur("SOC_RCS")
		If GetConfigValeur("SOC_TVAIntra") <> "" Then Ligne &= " - N° " & GetConfigValeur("CONF_TAXE_TVA") & " intracommunautaire : " & GetConfigValeur("SOC_TVAIntra")
		If Ligne <> "" Then Pied &= vbCrLf & Mid(Ligne, 4)

		Return Pied
	End Function

	Public Enum Printer_Alignement
		Gauche = 1
		Droite = 2
		Center = 3
		' Les mêmes alignements sous les noms qu'emploient clsArt et clsFrs.
		Left = 1
		Right = 2
		Centre = 3
	End Enum

	''' <summary>
	''' Converti une valeur donnée en pouces en Mm
	''' </summary>
	''' <param name="Value">Valeur en pouces</param>
	''' <returns>Valeur en Mm</returns>
	Public Function InchToMm(ByVal Value As Single) As Single
		' The /10 makes the result millimetres for an input in hundredths of an inch. Example: 100
		' gives 254 and then 25.4.
		Return PrinterUnitConvert.Convert(Value, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter) / 10
	End Function

	''' <summary>
	''' Convertit un valeur en Mm en Inch pour les moteurs d'impression
	''' </summary>
	''' <param name="Value">Valeur en Mm</param>
	''' <returns>Valeur en Inch</returns>
	Public Function MmToInch(ByVal Value As Single) As Integer
		' 3.937 is hundredths of an inch per millimetre. Fix truncates, so 10 mm gives 39.
		MmToInch = CInt(Fix(Value * 3.937))
	End Function

End Module
