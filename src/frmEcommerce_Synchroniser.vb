''' <summary>
''' Fenêtre de suivi que clsFact.Ecommerce_Synchroniser affiche sans la rendre modale pendant
''' l'importation : chaque message va dans le rapport, et dans lblActionEnCours quand c'est une
''' étape. cmdAnnuler reste désactivé jusqu'à ce que l'importation le réactive pour fermer.
''' </summary>
Public Class frmEcommerce_Synchroniser

    Public Sub Rapporter(ByVal Message As String, ByVal IsAction As Boolean)
        If IsAction Then lblActionEnCours.Text = Message
        txtRapport.AppendText(Message & vbCrLf)
        ' The import runs on the window's own thread, so the window is repainted at each message.
        Me.Refresh()
        Application.DoEvents()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

End Class
