Namespace Imagerie.Dimension
Module ModImagerie_Dimension

	''' <summary>
	''' Obtient les dimension d'un image
	''' </summary>
	Public Function Dimension_Get(ByVal Fichier As String) As Size
		Dim tmp As Image = ModImagerie.FichierToImage(Fichier)

		Dimension_Get = tmp.Size

		tmp.Dispose()
		tmp = Nothing
	End Function

	''' <summary>
	''' Redimensionne un fichier, sans perte de qualité, avec padding
	''' </summary>
	''' <param name="Source">Fichier Source</param>
	''' <param name="Destination">Fichier Destination</param>
	''' <param name="Largeur">Largeur de destination</param>
	''' <param name="Hauteur">Hauteur de destination</param>
	''' <param name="Couleur">Couleur des bordures, éventuelement : Brushes.Transparent</param>
	''' <param name="Format">Format de sortie de l'image</param>
	Public Sub Redimensionner(ByVal Source As String, ByVal Destination As String, ByVal Largeur As Integer, ByVal Hauteur As Integer, ByVal Couleur As Brush, ByVal Format As System.Drawing.Imaging.ImageFormat)
		' The source file stays open until Img_Source.Dispose at the end, so Destination must not
		' be the same path as Source.
		Dim Img_Source As New Bitmap(Source)
		Dim Img_Destination As Bitmap
		Dim G As Graphics
		Dim Decal_X As Integer = 0
		Dim Decal_Y As Integer = 0
		Dim W_Img As Integer = 0
		Dim H_Img As Integer = 0
		Dim W_Support As Integer = 0
		Dim H_Support As Integer = 0

		' Si la largeur de destination est -1, tout mettre a la hauteur demandé (sans rien rogner)
		If Largeur = -1 Then
			If Img_Source.Size.Height <= Hauteur Then
				W_Img = Img_Source.Size.Width
				H_Img = Img_Source.Size.Height
				W_Support = Img_Source.Size.Width
				H_Support = Hauteur
				' This is a reference test, so only the shared Brushes.Transparent skips padding.
				' A new transparent SolidBrush still pads.
				If Couleur Is Brushes.Transparent Then
					H_Support = H_Img
				End If
			Else
				' Example: 800×600 with Hauteur 300 gives W_Img 400. The Double result is rounded
				' to the nearest Integer.
				W_Img = ((Img_Source.Size.Width * Hauteur)) / Img_Source.Size.Height
				H_Img = Hauteur
				W_Support = W_Img
				H_Support = H_Img
			End If

			' Si la hauteur de destination est -1, tout mettre a la largeur demandé (sans rien rogner)
		ElseIf Hauteur = -1 Then
			If Img_Source.Size.Width <= Largeur Then
				W_Img = Img_Source.Size.Width
				H_Img = Img_Source.Size.Height
				W_Support = Largeur
				H_Support = Img_Source.Size.Height
				If Couleur Is Brushes.Transparent Then
					W_Support = W_Img
				End If
			Else
				W_Img = Largeur
				H_Img = ((Img_Source.Size.Height * Largeur)) / Img_Source.Size.Width
				W_Support = W_Img
				H_Support = H_Img
			End If

		Else

			' Si L'image est différente du container en W mais Hauteur <= hauteur du container, mettre W à W container (no crop)
			' Pareil pour Hauteur
			If Img_Source.Size.Width > Img_Source.Size.Height Then
				W_Img = Largeur
				H_Img = (Img_Source.Size.Height * Largeur) / Img_Source.Size.Width
				If H_Img > Hauteur Then
					W_Img = (Img_Source.Size.Width * Hauteur) / Img_Source.Size.Height
					H_Img = Hauteur
				End If
			Else
				W_Img = (Img_Source.Size.Width * Hauteur) / Img_Source.Size.Height
				H_Img = Hauteur
				If W_Img > Largeur Then
					W_Img = Largeur
					H_Img = (Img_Source.Size.Height * Largeur) / Img_Source.Size.Width
				End If
			End If

			W_Support = Largeur
			H_Support = Hauteur

		End If


		' Dimension du container, c'est cette parti qui est garder a la fin
		Img_Destination = New Bitmap(W_Support, H_Support, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

		' Création du Graphic object
		G = Graphics.FromImage(Img_Destination)

		' Paramètres pour obtenir une meilleure qualité d'images
		G.CompositingMode = Drawing2D.CompositingMode.SourceOver
		G.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		G.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		G.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

		' Création du rectanle et couleur de fond du container
		G.FillRectangle(Couleur, New Rectangle(0, 0, W_Support, H_Support))

		' Calcule de position de l'image dans le container
		Decal_X = (W_Support - W_Img) \ 2
		Decal_Y = (H_Support - H_Img) \ 2

		' Création de l'image
		G.DrawImage(Img_Source, Decal_X, Decal_Y, W_Img, H_Img)
		G.Dispose()

		' Is compares against the shared ImageFormat.Jpeg instance. Only that instance gets
		' quality 80; any other format object is saved with the encoder defaults.
		If Format Is Imaging.ImageFormat.Jpeg Then
			Dim CI As Imaging.ImageCodecInfo = GetEncoder(Imaging.ImageFormat.Jpeg)
			Dim E As Imaging.Encoder = Imaging.Encoder.Quality
			Dim EP As New Imaging.EncoderParameters(1)
			Dim EP1 As New Imaging.EncoderParameter(E, 80L)
			EP.Param(0) = EP1
			Img_Destination.Save(Destination, CI, EP)
		Else
			' Sauvegarde du fichier sur le disque
			Img_Destination.Save(Destination, Format)
		End If

		Img_Destination.Dispose()
		Img_Source.Dispose()
	End Sub

	''' <summary>
	''' Redimensionne une image dans un Container, sans perte de qualité, avec padding
	''' </summary>
	''' <param name="img">Image Source (0,0 ... )</param>
	''' <param name="Container">Container (10,10, 200, 200)</param>
	Public Function Redimensionner(ByVal img As Image, ByVal Container As Rectangle) As Image
		' The work is done on a copy, so the caller's image is not drawn on.
		Dim Img_Source As New Bitmap(img)
		Dim Img_Destination As Bitmap
		Dim G As Graphics
		Dim Decal_X As Integer = 0
		Dim Decal_Y As Integer = 0
		Dim W_Img As Integer = 0
		Dim H_Img As Integer = 0

		' The image is fitted to one side and then to the other if it overflows, so it always fits
		' inside Container. Example: 400×300 into 200×100 gives 200×150, then 133×100 with Decal_X
		' 33.
		If Img_Source.Size.Width > Img_Source.Size.Height Then
			W_Img = Container.Width
			H_Img = (Img_Source.Size.Height * Container.Width) / Img_Source.Size.Width
			If H_Img > Container.Height Then
				W_Img = (Img_Source.Size.Width * Container.Height) / Img_Source.Size.Height
				H_Img = Container.Height
			End If
		Else
			W_Img = (Img_Source.Size.Width * Container.Height) / Img_Source.Size.Height
			H_Img = Container.Height
			If W_Img > Container.Width Then
				W_Img = Container.Width
				H_Img = (Img_Source.Size.Height * Container.Width) / Img_Source.Size.Width
			End If
		End If


		' Only Width and Height of Container are used. The padding is never filled, so it stays
		' transparent.
		Img_Destination = New Bitmap(Container.Width, Container.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

		' Création du Graphic object
		G = Graphics.FromImage(Img_Destination)

		' Paramètres pour obtenir une meilleure qualité d'images
		G.CompositingMode = Drawing2D.CompositingMode.SourceOver
		G.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		G.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		G.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

		' Calcule de position de l'image dans le container
		Decal_X = (Container.Width - W_Img) \ 2
		Decal_Y = (Container.Height - H_Img) \ 2

		' Création de l'image
		G.DrawImage(Img_Source, Decal_X, Decal_Y, W_Img, H_Img)
		G.Dispose()

		img = Img_Destination.Clone
		Img_Destination.Dispose()

		Img_Source.Dispose()

		Return img
	End Function

	''' <summary>
	''' Redimensionne un fichier, sans perte de qualité, avec cadrage
	''' </summary>
	''' <param name="Source">Fichier Source</param>
	''' <param name="Destination">Fichier Destination</param>
	''' <param name="Largeur">Largeur de destination</param>
	''' <param name="Hauteur">Hauteur de destination</param>
	''' <param name="Couleur">Couleur des bordures, éventuelement : Brushes.Transparent</param>
	''' <param name="Format">Format de sortie de l'image</param>
	Public Sub Recadrer(ByVal Source As String, ByVal Destination As String, ByVal Largeur As Integer, ByVal Hauteur As Integer, ByVal Couleur As Brush, ByVal Format As System.Drawing.Imaging.ImageFormat)
		Dim Img_Source As New Bitmap(Source)
		Dim Img_Destination As Bitmap
		Dim G As Graphics
		Dim Decal_X As Integer = 0
		Dim Decal_Y As Integer = 0
		' The output is exactly Largeur×Hauteur. The image is scaled to cover the whole box and
		' the overflow is cropped.
		Dim W_Img As Integer = Largeur
		Dim H_Img As Integer = Hauteur
		Dim W_Support As Integer = 0
		Dim H_Support As Integer = 0

		' Le calcule ce fait par rapport a L'espace le plus petit
		' Si la hauteur est inferieur a H_Container : On multiplie par la différence
		W_Support = Largeur
		' Example: 800×600 into 200×200 gives H_Support 150, which is under 200, so the size
		' becomes 267×200.
		H_Support = (Img_Source.Size.Height * Largeur) / Img_Source.Size.Width
		If H_Support < Hauteur Then
			W_Support = (Img_Source.Size.Width * Hauteur) / Img_Source.Size.Height
			H_Support = Hauteur
		End If


		' Dimension du container, c'est cette parti qui est garder a la fin
		Img_Destination = New Bitmap(W_Img, H_Img, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

		' Création du Graphic object
		G = Graphics.FromImage(Img_Destination)

		' Paramètres pour obtenir une meilleure qualité d'images
		G.CompositingMode = Drawing2D.CompositingMode.SourceOver
		G.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		G.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		G.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

		' Création du rectanle et couleur de fond du container
		G.FillRectangle(Couleur, New Rectangle(0, 0, W_Img, H_Img))

		' Calcule de position de l'image dans le container
		Decal_X = (W_Img - W_Support) \ 2
		' With 267 in a width of 200, Decal_X is -67\2 = -33, because \ truncates toward zero.
		' That crops 33 pixels on the left and 34 on the right.
		Decal_Y = (H_Img - H_Support) \ 2

		' Création de l'image
		G.DrawImage(Img_Source, Decal_X, Decal_Y, W_Support, H_Support)
		G.Dispose()

		If Format Is Imaging.ImageFormat.Jpeg Then
			Dim CI As Imaging.ImageCodecInfo = GetEncoder(Imaging.ImageFormat.Jpeg)
			Dim E As Imaging.Encoder = Imaging.Encoder.Quality
			Dim EP As New Imaging.EncoderParameters(1)
			Dim EP1 As New Imaging.EncoderParameter(E, 80L)
			EP.Param(0) = EP1
			Img_Destination.Save(Destination, CI, EP)
		Else
			' Sauvegarde du fichier sur le disque
			Img_Destination.Save(Destination, Format)
		End If

		Img_Destination.Dispose()
		Img_Source.Dispose()
	End Sub

	''' <summary>
	''' The codec is matched by the format Guid. Nothing is returned when no codec matches.
	''' </summary>
	Private Function GetEncoder(ByVal format As Imaging.ImageFormat) As Imaging.ImageCodecInfo

		Dim codecs As Imaging.ImageCodecInfo() = Imaging.ImageCodecInfo.GetImageDecoders()

		Dim codec As Imaging.ImageCodecInfo
		For Each codec In codecs
			If codec.FormatID = format.Guid Then
				Return codec
			End If
		Next codec
		Return Nothing

	End Function

	''' <summary>
	''' Redimensionne un fichier, sans perte de qualité, efface padding
	''' </summary>
	''' <param name="Source">Fichier Source</param>
	''' <param name="Destination">Fichier Destination</param>
	''' <param name="Format">Format de sortie de l'image</param>
	Public Sub Redimensionner_Zoom(ByVal Source As String, ByVal Destination As String, ByVal Format As System.Drawing.Imaging.ImageFormat)
		Dim Img_Source As New Bitmap(Source)
		Dim Img_Destination As Bitmap
		Dim G As Graphics
		Dim W_Img As Integer = 0
		Dim H_Img As Integer = 0

		' Portrait images are capped at 550 high and landscape or square ones at 800 wide. Smaller
		' images keep their size. Example: 600×1200 gives 275×550, while a 1000×1000 image gives
		' 800×800.
		If Img_Source.Size.Height > Img_Source.Size.Width Then
			If Img_Source.Size.Height > 550 Then
				W_Img = (Img_Source.Size.Width * 550) / Img_Source.Size.Height
				H_Img = 550
			Else
				W_Img = Img_Source.Size.Width
				H_Img = Img_Source.Size.Height
			End If
		Else
			If Img_Source.Size.Width > 800 Then
				W_Img = 800
				H_Img = (Img_Source.Size.Height * 800) / Img_Source.Size.Width
			Else
				W_Img = Img_Source.Size.Width
				H_Img = Img_Source.Size.Height
			End If
		End If

		' Dimension du container, c'est cette parti qui est garder a la fin
		Img_Destination = New Bitmap(W_Img, H_Img, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

		' Création du Graphic object
		G = Graphics.FromImage(Img_Destination)

		' Paramètres pour obtenir une meilleure qualité d'images
		G.CompositingMode = Drawing2D.CompositingMode.SourceOver
		G.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		G.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
		G.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

		' Création de l'image
		G.FillRectangle(Brushes.White, New Rectangle(0, 0, W_Img, H_Img))
		G.DrawImage(Img_Source, 0, 0, W_Img, H_Img)
		G.Dispose()

		If Format Is Imaging.ImageFormat.Jpeg Then
			Dim CI As Imaging.ImageCodecInfo = GetEncoder(Imaging.ImageFormat.Jpeg)
			Dim E As Imaging.Encoder = Imaging.Encoder.Quality
			Dim EP As New Imaging.EncoderParameters(1)
			Dim EP1 As New Imaging.EncoderParameter(E, 80L)
			EP.Param(0) = EP1
			Img_Destination.Save(Destination, CI, EP)
		Else
			' Sauvegarde du fichier sur le disque
			Img_Destination.Save(Destination, Format)
		End If

		Img_Destination.Dispose()
		Img_Source.Dispose()
	End Sub

End Module
End Namespace
