Public Class frmFact_Forcer

#Region "Evènements associés aux contrôles"
    Private Sub cmdAnnuler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub cmdValider_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValider.Load

    End Sub

    Private Sub cmdValider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        ' The designer gives cmdValider no DialogResult, so OK is set only here.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmFact_Forcer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both group boxes go behind every other control, so the header and footer bars stay drawn
        ' over them; the second call leaves AllarexGroupBox2 furthest back.
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()
    End Sub
#End Region

End Class
