''' <summary>
''' La fenêtre principale : un menu dont chaque entrée ouvre un travail par les classes et les
''' formulaires du programme.
''' </summary>
Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private MenuPrincipal As New MenuStrip

    Public Sub New()
        Me.Text = "PrileTor"
        Me.Size = New Size(900, 600)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(MenuPrincipal)
        Me.MainMenuStrip = MenuPrincipal

        Dim Fichier As ToolStripMenuItem = Rubrique("Fichier")
        Entree(Fichier, "Quitter", Sub() Me.Close())

        Dim Aide As ToolStripMenuItem = Rubrique("?")
        Entree(Aide, "A propos", Sub() Afficher(New frmAbout))
    End Sub

    Private Function Rubrique(ByVal Texte As String) As ToolStripMenuItem
        Dim Item As New ToolStripMenuItem(Texte)
        MenuPrincipal.Items.Add(Item)
        Return Item
    End Function

    Private Sub Entree(ByVal Parent As ToolStripMenuItem, ByVal Texte As String, ByVal Action As Action)
        Dim Item As New ToolStripMenuItem(Texte)
        AddHandler Item.Click, Sub() Action()
        Parent.DropDownItems.Add(Item)
    End Sub

    Private Sub Afficher(ByVal Fenetre As Form)
        Fenetre.ShowDialog()
        Fenetre.Dispose()
    End Sub

End Class
