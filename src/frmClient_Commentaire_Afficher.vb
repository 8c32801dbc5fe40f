''' <summary>
''' Dialog that shows one client's comment text and its display flag, and on Modifier writes both
''' back to that client's CLIENT row. Init must run before the form is shown because it stores the
''' client ID that the update's WHERE clause uses; without it the ID stays 0. Annuler closes with
''' Cancel and writes nothing, while Modifier closes with OK after the update, so the caller can
''' tell from the dialog result whether the row was written.
''' </summary>
Public Class frmClient_Commentaire_Afficher
    ''' <summary>
    ''' Set only by Init and read only by the Modifier update to pick the row.
    ''' </summary>
    Private CLIENT_ID As Integer = 0

    Public Sub Init(ByVal Donnees As ClsClient.sClient)
        ' ---------------------------------------------------------------------------------
        ' Affichage des données de l'objet
        ' ---------------------------------------------------------------------------------
        ' Rappel de l'ID
        CLIENT_ID = CInt(Donnees.Client_ID)
        ' Affichage des données
        grpCLIENT_Commentaire.Nom = Donnees.Client_Nom
        txtCLIENT_Commentaire.Text = Donnees.Client_Commentaire
        chkCLIENT_Commentaire_Afficher.Checked = Donnees.Client_Commentaire_Afficher
    End Sub

#Region "Gestion des commandes"
    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        ' ---------------------------------------------------------------------------------
        ' Commande "Annuler"
        ' ---------------------------------------------------------------------------------
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub CmdModifier_Click(sender As Object, e As EventArgs) Handles CmdModifier.Click
        ' ---------------------------------------------------------------------------------
        ' Commande "Modifier"
        ' ---------------------------------------------------------------------------------
        ' Curseur
        Me.Cursor = Cursors.WaitCursor
        Dim BDDCommun As New ClsDatabase("")
        ' MAJ
        BDDCommun.SQL = "UPDATE CLIENT SET "
        BDDCommun.SQL &= "CLIENT_Commentaire='" & txtCLIENT_Commentaire.TextSQL() & "', "
        BDDCommun.SQL &= "CLIENT_Commentaire_Afficher=" & BoolToInt(chkCLIENT_Commentaire_Afficher.Checked) & " "
        ' The update touches only the row whose ID Init stored, using the current text box and
        ' checkbox values.
        BDDCommun.SQL &= "WHERE CLIENT_ID=" & CLIENT_ID
        BDDCommun.Execute()
        BDDCommun.Dispose()
        BDDCommun = Nothing
        Me.Cursor = Cursors.Default
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region

End Class
