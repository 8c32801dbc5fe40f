Option Strict On
Option Explicit On
Public Class frmPartie01

#Region "Gestion des Clicks"

    'Click sur le lien EMAIL
    Private Sub cmdMail_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("mailto:info@editeur-logiciel.example")
    End Sub

    'Click sur le lien WEB
    Private Sub cmdWeb_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.editeur-logiciel.example")
    End Sub

    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        If optEssayer.Checked = True Then
            Me.Close()
        ElseIf optAcheter.Checked = True Then
            Try
                ' The shop receives this computer's identifier in the IDPC parameter; if reading
                ' it or opening the browser throws, the user gets the shop address without it.
                System.Diagnostics.Process.Start("http://www.editeur-logiciel.example/boutique/facturation.aspx?IDPC=" & GetPcId(False))
            Catch ex As Exception
                MsgBox("Veuillez vous rendre à cettre adresse : http://www.editeur-logiciel.example/boutique/facturation.aspx")
            End Try
        ElseIf optACTIVATION_Internet.Checked = True Then
            Dim frm3 As frmPartie03 = New frmPartie03
            Me.Visible = False 'On cache la partie 01 sinon on ne peu pas voir le formulaire complet
            frm3.ShowDialog()
            Me.Visible = True 'On rend visible de nouveau la partie 01 si annulation de la validation de la partie 03
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            frm3.Dispose()
            frm3 = Nothing
        ElseIf optACTIVATION_Offline.Checked() = True Then
            Dim frm4 As frmPartie04 = New frmPartie04
            Me.Visible = False 'On cache la partie 01 sinon on ne peu pas voir le formulaire complet
            frm4.ShowDialog()
            Me.Visible = True 'On rend visible de nouveau la partie 01 si annulation de la validation de la partie 04
            frm4.Dispose()
            frm4 = Nothing
        End If
    End Sub

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' ExitThread ends this thread's message loop, so Quit stops the application instead of
        ' returning to the caller as the trial option does.
        Windows.Forms.Application.ExitThread()
    End Sub

#End Region

End Class
