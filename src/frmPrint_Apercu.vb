''' <summary>
''' Print-preview window whose preview control (Apercu) is driven by a zoom slider, zoom-in and
''' zoom-out buttons, previous and next page buttons and a column combo box. Page changes all go
''' through RechargePage, which refreshes the page label and redraws the preview. The settings
''' button edits the previewed document's printer settings, and the print button closes the window
''' and sends that document to the printer.
''' </summary>
Public Class frmPrint_Apercu
    Public Page_Count As Integer = 0
  
    Private Sub cmdQuitter_Load(sender As Object, e As EventArgs) Handles cmdQuitter.Load

    End Sub

    Private Sub cmdQuitter_Click(sender As Object, e As EventArgs) Handles cmdQuitter.Click
        Me.Close()
    End Sub

    Private Sub Apercu_Click(sender As Object, e As EventArgs) Handles Apercu.Click

    End Sub

    Private Sub Zoom_Scroll(sender As Object, e As EventArgs) Handles Zoom.Scroll
        On Error Resume Next
        ' The slider holds a percentage, so a value of 150 gives a zoom factor of 1.5.
        Apercu.Zoom = Zoom.Value / 100
    End Sub

    Private Sub frmPrint_Apercu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Apercu.Zoom = Zoom.Value / 100
        cmbShowPage.Text = "1"
        Apercu.StartPage = 0
        Call RechargePage()
    End Sub
    Private Sub RechargePage()
        ' StartPage counts from zero while the label counts from one, so StartPage 0 shows "1".
        lblPage.Text = Apercu.StartPage + 1
        Apercu.Invalidate()

    End Sub

    Private Sub cmbShowPage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShowPage.SelectedIndexChanged
        ' The combo text is converted implicitly to a number of columns, for example "2" gives 2;
        ' empty text is skipped because that conversion would fail.
        If cmbShowPage.Text <> "" Then Apercu.Columns = cmbShowPage.Text

    End Sub

    Private Sub cmdSuivant_Load(sender As Object, e As EventArgs) Handles cmdSuivant.Load

    End Sub

    Private Sub cmdSuivant_Click(sender As Object, e As EventArgs) Handles cmdSuivant.Click
        ' Moves one page back and stops at the first page, so StartPage never goes below zero.
        If Apercu.StartPage = 0 Then Exit Sub
        Apercu.StartPage -= 1
        Call RechargePage()

    End Sub

    Private Sub AllarexBoutonXP1_Click(sender As Object, e As EventArgs) Handles AllarexBoutonXP1.Click
        Apercu.StartPage += 1
        Call RechargePage()
    End Sub

    Private Sub AllarexBoutonXP1_Load(sender As Object, e As EventArgs) Handles AllarexBoutonXP1.Load

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        On Error Resume Next
        ' Steps of 10 percent; a value outside the slider's range raises an error that is skipped,
        ' and the zoom is then recomputed from the unchanged value.
        Zoom.Value += 10
        Apercu.Zoom = Zoom.Value / 100

    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        On Error Resume Next
        Zoom.Value -= 10
        Apercu.Zoom = Zoom.Value / 100
    End Sub

    Private Sub cmdConfiguration_Load(sender As Object, e As EventArgs) Handles cmdConfiguration.Load

    End Sub

    Private Sub cmdConfiguration_Click(sender As Object, e As EventArgs) Handles cmdConfiguration.Click
        ' The dialog receives the document's own settings object, so choices made there apply to
        ' the later print.
        PrintDialog.PrinterSettings = Apercu.Document.PrinterSettings
        PrintDialog.ShowDialog()
    End Sub

    Private Sub AllarexBoutonXP2_Load(sender As Object, e As EventArgs) Handles AllarexBoutonXP2.Load

    End Sub

    Private Sub AllarexBoutonXP2_Click(sender As Object, e As EventArgs) Handles AllarexBoutonXP2.Click
        ' Sous Mono l'aperçu laisse au document son contrôleur d'aperçu, qui ne ferait que redessiner
        ' l'aperçu : l'aperçu fermé, le document repart vers l'imprimante.
        Me.Close()
        Apercu.Document.PrintController = New Printing.StandardPrintController
        Apercu.Document.Print()
    End Sub

    Private Sub Apercu_MouseMove(sender As Object, e As MouseEventArgs) Handles Apercu.MouseMove

    End Sub
End Class
