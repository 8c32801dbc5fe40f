Imports System.Drawing.Drawing2D

Namespace Imagerie
Module ModImagerie

	''' <summary>
	''' Transforme un image en chemin donnée en Image objet pour traitement
	''' </summary>
	Public Function FichierToImage(ByVal Fichier As String) As Image
		' FileMode.Open throws when the file does not exist.
		Dim Flux As New IO.FileStream(Fichier, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
		Dim Memoire As New IO.MemoryStream()
		Try
			Flux.CopyTo(Memoire)
		Finally
			Flux.Close()
			Flux.Dispose()
			Flux = Nothing
		End Try
		' The memory stream stays open for the lifetime of the returned image.
		Memoire.Position = 0
		FichierToImage = Image.FromStream(Memoire)
	End Function

	''' <summary>
	''' Transforme une couleur donnée en Image, avec un dégradé
	''' </summary>
	Public Function DegradeToImage(ByVal Couleur As Color) As Image
		Dim Couleur2 As Color
		' The gradient starts at the same color with alpha 100 of 255 and ends fully opaque, at 20
		' degrees across 100×100.
		Couleur2 = Color.FromArgb(100, Couleur.R, Couleur.G, Couleur.B)

		Dim Rect As New Rectangle(0, 0, 100, 100)
		Dim G As Graphics
		Dim img As Bitmap = New Bitmap(100, 100)
		Dim bg As LinearGradientBrush = New LinearGradientBrush(Rect, Couleur2, Couleur, 20, True)

		G = Graphics.FromImage(img)

		G.SmoothingMode = SmoothingMode.AntiAlias

		G.FillRectangle(bg, 0, 0, 100, 100)
		G.Dispose()
		bg.Dispose()

		Return img
	End Function

	''' <summary>
	''' Transforme une image normal en GrayScale
	''' </summary>
	Public Function ImageToGrayScale(ByVal Img As Image) As Image
		' Create a Blank Bitmap & Graphics Output
		Dim bmp As New Bitmap(Img.Width, Img.Height)
		' Each output channel is 0.5×(R+G+B), clipped to 255. Alpha is kept. Example:
		' (100,100,100) becomes 150, and white stays 255.
		Dim g As Graphics = Graphics.FromImage(bmp)

		' Create the GrayScale Matrix
		Dim Mat As Imaging.ColorMatrix = New Imaging.ColorMatrix(New Single()() _
			{New Single() {0.5, 0.5, 0.5, 0.0, 0.0},
			 New Single() {0.5, 0.5, 0.5, 0.0, 0.0},
			 New Single() {0.5, 0.5, 0.5, 0.0, 0.0},
			 New Single() {0.0, 0.0, 0.0, 1.0, 0.0},
			 New Single() {0.0, 0.0, 0.0, 0.0, 1.0}})

		' Create the Image attributes Object and set its Color matrix
		Dim ia As New Imaging.ImageAttributes()
		ia.SetColorMatrix(Mat)

		' With Graphics - Draw the GrayScale Output
		g.DrawImage(Img, New Rectangle(0, 0, Img.Width, Img.Height), 0, 0, Img.Width, Img.Height, GraphicsUnit.Pixel, ia)
		g.Dispose()
		ia.Dispose()
		' The caller owns the returned bitmap and must dispose it.
		Return bmp
	End Function

End Module
End Namespace
