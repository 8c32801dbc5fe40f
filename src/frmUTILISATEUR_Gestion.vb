''' <summary>
''' Manages the application's user list and the switch that turns user management on or off. On
''' load, the stored "UTILISATEUR_USE" setting sets the checkbox, which enables or disables the user
''' controls and saves the setting again. The list is then filled from the UTILISATEUR table, and
''' each item's Tag holds the user ID. Add, modify and delete each use a new ClsUtilisateur and
''' change the list only when its call returns True. The form cannot be closed while user management
''' is on and the list is empty.
''' </summary>
Public Class frmUTILISATEUR_Gestion

    Private Sub chkUtilisateur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUtilisateur.CheckedChanged
        ChoixUtilisateur()
    End Sub

    Private Sub ChoixUtilisateur()
        '   Si on utilise la fonction de gestion des utilisateurs 
        If Me.chkUtilisateur.Checked = False Then
            Me.AllarexGroupBox1.Enabled = False
            Me.cmdUTILISATEUR_Ajouter.Enabled = False
            Me.CmdUTILISATEUR_Modifier.Enabled = False
            Me.cmdUTILISATEUR_Supprimer.Enabled = False
            Call ModDatabase.SetConfigValeur("UTILISATEUR_USE", "0")
        Else
            Me.AllarexGroupBox1.Enabled = True
            Me.cmdUTILISATEUR_Ajouter.Enabled = True
            Me.CmdUTILISATEUR_Modifier.Enabled = True
            Me.cmdUTILISATEUR_Supprimer.Enabled = True
            Call ModDatabase.SetConfigValeur("UTILISATEUR_USE", "1")
        End If
    End Sub

    Private Sub cmdUTILISATEUR_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Supprimer.Click

        ' Only the first selected item is ever acted on.
        If lstUtilisateur.SelectedItems.Count = 0 Then Exit Sub

        ' Refusing to delete the last remaining item means deletion alone can never empty the
        ' list.
        If lstUtilisateur.Items.Count = 1 Then
            '   On ne peut pas supprimer l'utilisateur lorsqu'il est seul
            MsgBox("Vous ne pouvez pas supprimer tous les utilisateurs !")
            Exit Sub
        End If

        ' The Tag holds the user ID, so this stops the logged-in user from deleting their own
        ' account.
        If UtilisateurEncours.Utilisateur.ID = lstUtilisateur.SelectedItems(0).Tag Then
            '   On ne peut pas supprimer l'utilisateur lorsqu'il est encours
            MsgBox("Vous ne pouvez pas supprimer votre utilisateur en cours !")
            Exit Sub
        End If

        With New ClsUtilisateur
            ' The item leaves the list only if Supprimer reports success.
            If .Supprimer(lstUtilisateur.SelectedItems(0).Tag) Then
                lstUtilisateur.Items.Remove(lstUtilisateur.SelectedItems(0))
            End If
        End With

    End Sub

    Private Sub cmdUTILISATEUR_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Ajouter.Click

        With New ClsUtilisateur()
            ' Item text is "Name [Login]", e.g. "Dupont [jdupont]", the same format Init and
            ' Modifier use.
            If .Ajouter Then
                Dim strS1 As New ListViewItem
                strS1.Text = .Utilisateur.Nom & " [" & .Utilisateur.Login & "]"
                strS1.Tag = .Utilisateur.ID
                strS1.ImageIndex = 0
                lstUtilisateur.Items.Add(strS1)
                strS1 = Nothing
            End If
        End With

    End Sub

    Private Sub CmdUTILISATEUR_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUTILISATEUR_Modifier.Click

        If lstUtilisateur.SelectedItems.Count = 0 Then Exit Sub

        Dim strS1 As New ListViewItem
        strS1 = lstUtilisateur.SelectedItems(0)
        With New ClsUtilisateur()
            ' The selected item's Tag supplies the ID to edit; on success its text is rebuilt from
            ' the edited user.
            If .Modifier(strS1.Tag) Then
                lstUtilisateur.SelectedItems(0).Text = .Utilisateur.Nom & " [" & .Utilisateur.Login & "]"
                ' The current user is reloaded after every successful edit, even one made to
                ' another user, so changes to the logged-in user take effect.
                Call UtilisateurEncours.ChargeUtilisateur(UtilisateurEncours.Utilisateur.ID)
            End If
        End With
        strS1 = Nothing

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub frmUTILISATEUR_Gestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.AllarexGroupBox1.SendToBack()
        Call Init()

    End Sub

    ''' <summary>
    ''' Any stored value other than "0" checks the box. CheckedChanged fires only if the value
    ''' changes, so the explicit ChoixUtilisateur call keeps the controls right when it does not.
    ''' </summary>
    Private Sub Init()

        '   On init si nous souhaitons utiliser la gestion des utilisateurs
        Me.chkUtilisateur.Checked = IIf(GetConfigValeur("UTILISATEUR_USE") = "0", False, True)
        '   On choisie l'utilisation ou non de l'utilisation des utilisateurs
        Call ChoixUtilisateur()

        '   On alimente la liste des Utilisateurs
        With New ClsDatabase("")

            ' Sorting by name fixes the initial list order; later additions are appended at the
            ' end.
            .SQL = "SELECT UTILISATEUR_Nom, UTILISATEUR_Login, UTILISATEUR_ID FROM UTILISATEUR ORDER BY UTILISATEUR_Nom"
            .Reader()

            While .Reader_Next
                Dim strS1 As New ListViewItem
                strS1.Text = .Read("UTILISATEUR_Nom") & " [" & .Read("UTILISATEUR_Login") & "]"
                strS1.Tag = .Read("UTILISATEUR_ID")
                strS1.ImageIndex = 0
                lstUtilisateur.Items.Add(strS1)
                strS1 = Nothing
            End While

            .Reader_Close()
            .Dispose()

        End With

    End Sub

    Private Sub cmdUTILISATEUR_Ajouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Ajouter.Load
    End Sub

    Private Sub CmdUTILISATEUR_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUTILISATEUR_Modifier.Load
    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load
    End Sub

    Private Sub frmUTILISATEUR_Gestion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Cancelling keeps the form open until a user is added or management is switched off.
        If lstUtilisateur.Items.Count = 0 And chkUtilisateur.Checked = True Then
            MsgBox("Vous devez ajouter au moins utilisateur pour utiliser la gestion des utilisateurs !")
            e.Cancel = True
        End If

    End Sub

End Class
