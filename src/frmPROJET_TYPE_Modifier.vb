''' <summary>
''' Saisie du nom d'un type de projet. ModProjet_Type calls Init, then reads DialogResult and
''' txtPROJET_TYPE_Nom; OK is returned only with a name.
''' </summary>
Public Class frmPROJET_TYPE_Modifier

    ''' <summary>
    ''' Remplit la fiche avec le type de projet ; un ID à 0 est un ajout.
    ''' </summary>
    Public Sub Init(ByVal PROJET_TYPE As sProjet_Type)
        If PROJET_TYPE.PROJET_TYPE_ID = 0 Then
            Me.Text = "Ajouter un type de projet"
        Else
            Me.Text = "Modifier un type de projet"
        End If
        lblTitre.Text = Me.Text
        txtPROJET_TYPE_Nom.Text = PROJET_TYPE.PROJET_TYPE_Nom
    End Sub

    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        If txtPROJET_TYPE_Nom.Text = "" Then
            MsgBox("Vous devez saisir le nom du type de projet !", MsgBoxStyle.Critical)
            txtPROJET_TYPE_Nom.Focus()
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
