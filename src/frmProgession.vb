''' <summary>
''' Defines a form whose Load event handler is empty, so loading the form runs no setup code.
''' </summary>
Public Class frmProgession
    Private Sub frmProgession_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
