''' <summary>
''' Validates the chosen option: purchase opens the online shop page in the browser, while internet
''' or offline activation hands off to a modal follow-up form. This form hides while the child
''' dialog runs, then reappears and disposes it.
''' </summary>
Public Class frmPartie02

    Private Sub cmdMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("mailto:info@vendor.example")
    End Sub

    Private Sub cmdWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Cancel is set before ExitThread ends this thread's message loop.
        Application.ExitThread()
    End Sub

    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click

        ' Purchase is checked first and exits, so the activation branches run only when it is
        ' unselected.
        If optAcheter.Checked = True Then
            Try
                Process.Start("http://www.vendor.example/boutique/produit.aspx?IDPC=" + GetPcId(False))
            Catch ex As Exception
                ' Reached when building the id or launching the browser throws.
                MsgBox("Veuillez vous rendre à cettre adresse : http://www.vendor.example/boutique/produit.aspx")
            End Try
            Exit Sub
        End If

        If optACTIVATION_Internet.Checked Then
            Dim frmPart03 As New frmPartie03
            Me.Visible = False
            frmPart03.ShowDialog()
            Me.Visible = True
            ' Disposing after ShowDialog is needed because a form shown modally is not disposed
            ' when it closes.
            frmPart03.Dispose()
            frmPart03 = Nothing
            Exit Sub
        ElseIf optACTIVATION_Offline.Checked Then
            Dim frmPart04 As New frmPartie04
            Me.Visible = False
            frmPart04.ShowDialog()
            Me.Visible = True
            frmPart04.Dispose()
            frmPart04 = Nothing
            Exit Sub
        End If
    End Sub

End Class
