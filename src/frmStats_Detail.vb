''' <summary>
''' Closes the form, or passes its detail grid to a fresh clsFlexExport and calls that object's
''' Imprimer, Excel or Pdf method. Each of these three handlers sets the same properties first:
''' TabDetail as Tableau, the window caption as Titre and lblTitre's text as SousTitre. No exporter
''' is kept between clicks.
''' </summary>
Public Class frmStats_Detail

    Private Sub cmdFermer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Load

    End Sub

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.Close()
    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As System.Object) Handles cmdImprimer.Click
        Dim App As New clsFlexExport
        With App
            .Tableau = TabDetail
            .Titre = Me.Text
            .SousTitre = lblTitre.Text
            .Imprimer()
        End With
        ' Setting App to Nothing only drops this local reference; it does not dispose the
        ' exporter.
        App = Nothing
    End Sub
    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim App As New clsFlexExport
        With App
            .Tableau = TabDetail
            .Titre = Me.Text
            .SousTitre = lblTitre.Text
            .Excel()
        End With
        App = Nothing
    End Sub
    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click
        Dim App As New clsFlexExport
        With App
            .Tableau = TabDetail
            .Titre = Me.Text
            .SousTitre = lblTitre.Text
            .Pdf()
        End With
        App = Nothing
    End Sub

End Class
