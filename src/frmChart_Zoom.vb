''' <summary>
''' Displays a chart whose mouse interaction and output buttons are handled by shared ModChart
''' routines. Loading attaches the mouse handlers, and the print, image and PDF buttons each pass
''' this form's Chart control to the matching ModChart routine.
''' </summary>
Public Class frmChart_Zoom

    Private Sub frmChart_Zoom_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The four mouse handlers are attached at load time, so the ModChart routines receive
        ' events from this form's own Chart.
        AddHandler Chart.MouseDown, AddressOf ModChart.Chart_MouseDown
        AddHandler Chart.MouseMove, AddressOf ModChart.Chart_MouseMove
        AddHandler Chart.MouseUp, AddressOf ModChart.Chart_MouseUp
        AddHandler Chart.MouseDoubleClick, AddressOf ModChart.Chart_MouseDoubleClick
    End Sub

    Private Sub cmdFermer_Click(sender As System.Object, e As System.EventArgs) Handles cmdFermer.Click
        Me.Close()
    End Sub

    Private Sub cmdImprimer_Click(sender As System.Object) Handles cmdImprimer.Click
        ModChart.Chart_Imprimer(Chart)
    End Sub

    Private Sub cmdImage_Click(sender As System.Object) Handles cmdImage.Click
        ModChart.Chart_Image(Chart)
    End Sub

    Private Sub cmdPdf_Click(sender As System.Object) Handles cmdPdf.Click
        ModChart.Chart_PDF(Chart)
    End Sub
End Class
