' Drives the steps of a first-launch setup form. CreerShared and CreerBD build the shared folder
' tree and copy the template database, then record each path through ClsConfigXML; both return an
' empty string on success and an error message otherwise. The Suivant and Precedent buttons move a
' step counter between NiveauMin and NiveauMax and redraw through AfficheNiveau. Browse buttons
' and LostFocus handlers fill the path boxes and end them with a backslash, which the path
' concatenations rely on. The user list handlers keep Suivant enabled only when user management is
' off or at least one user exists, and Info_Societe checks the company fields.
Imports System.IO

Partial Public Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the shared SharedPath field, creates the folder and its Logo, Images and Pdfs
    ''' subfolders only when they are missing, then stores the path under SHARED/SHAREDPATH. Any
    ''' exception skips the config write and is returned as its message.
    ''' </summary>
    Private Function CreerShared() As String

        Try

            ' With option 03 checked the client-side box is used; any other choice takes the
            ' server-side box.
            If OptTypeInstallation03.Checked = False Then SharedPath = txtReseau_Shared_EmplacementServeur.Text Else SharedPath = txtReseau_Shared_EmplacementClient.Text

            If Not System.IO.Directory.Exists(SharedPath) Then
                System.IO.Directory.CreateDirectory(SharedPath)
            End If

            If Not System.IO.Directory.Exists(SharedPath & "\Logo") Then
                System.IO.Directory.CreateDirectory(SharedPath & "\Logo")
            End If

            If Not System.IO.Directory.Exists(SharedPath & "\Images") Then
                System.IO.Directory.CreateDirectory(SharedPath & "\Images")
            End If

            If Not System.IO.Directory.Exists(SharedPath & "\Pdfs") Then
                System.IO.Directory.CreateDirectory(SharedPath & "\Pdfs")
            End If

            Dim FichierStructure As New ClsConfigXML

            ' The config value is written only after all four folders exist, so a failed creation
            ' never records the path.
            FichierStructure.SetValue("SHARED", "SHAREDPATH", SharedPath)

            FichierStructure = Nothing

        Catch ex As Exception
            Return ex.Message
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Takes the folder from the server box only, creates it if needed, and places a copy of
    ''' Ressources\bd.mdb there. It returns an empty string on success, or a message if the user
    ''' keeps an existing file or an exception occurs.
    ''' </summary>
    Private Function CreerBD() As String

        Try

            BDPath = txtReseau_BD_EmplacementServeur.Text

            If Not System.IO.Directory.Exists(BDPath) Then
                System.IO.Directory.CreateDirectory(BDPath)
            End If

            ' There is no separator here, so the folder text must end with a backslash, as the
            ' LostFocus handler ensures: "D:\Donnees\" gives "D:\Donnees\basedonnee.mdb", but
            ' "D:\Donnees" would give "D:\Donneesbasedonnee.mdb". From here on, BDPath holds the
            ' file path, not the folder.
            BDPath = BDPath & "basedonnee.mdb"

            ' An existing database is replaced only after the user confirms. Answering No returns
            ' a message and leaves the config untouched.
            If System.IO.File.Exists(BDPath) Then

                Dim result = MsgBox("Une base de données existe déja, souhaitez vous l'écraser ?", MsgBoxStyle.YesNo)

                If result = MsgBoxResult.Yes Then
                    ' File.Copy without the overwrite flag throws if the target exists, so the old
                    ' file is deleted first.
                    System.IO.File.Delete(BDPath)
                    System.IO.File.Copy(Application.StartupPath & "\Ressources\bd.mdb", BDPath)
                Else
                    Return "La base de données existe déja !"
                End If

            Else
                System.IO.File.Copy(Application.StartupPath & "\Ressources\bd.mdb", BDPath)
            End If

            Dim FichierStructure As New ClsConfigXML

            FichierStructure.SetValue("DATABASE", "DBPath", BDPath)

            FichierStructure = Nothing

        Catch ex As Exception
            Return ex.Message
        End Try

        Return ""

    End Function


    Private Sub CmdQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuitter.Click
        Call Quitter()
    End Sub

    ''' <summary>
    ''' NiveauSens records the direction before AfficheNiveau runs, so the display code can tell
    ''' which way the user moved. At NiveauMax the click does nothing.
    ''' </summary>
    Private Sub cmdSuivant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuivant.Click
        If NiveauEnCours < NiveauMax Then

            NiveauSens = 1
            NiveauEnCours = NiveauEnCours + NiveauSens

            Call AfficheNiveau()

        End If
    End Sub

    Private Sub cmdPrecedent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrecedent.Click
        ' Mirrors Suivant: the step only goes down while it is above NiveauMin.
        If NiveauEnCours > NiveauMin Then

            NiveauSens = -1
            NiveauEnCours = NiveauEnCours + NiveauSens

            Call AfficheNiveau()

        End If
    End Sub

    ''' <summary>
    ''' Server browse buttons pass True as the third argument to SelectFolder and client buttons
    ''' pass False. strPath is an empty local handed along, and the result replaces the box text.
    ''' </summary>
    Private Sub cmdReseaux_BD_EmplacementServeur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReseaux_BD_EmplacementServeur.Click
        Dim strPath As String = ""
        txtReseau_BD_EmplacementServeur.Text = SelectFolder(txtReseau_BD_EmplacementServeur.Text, strPath, True)
    End Sub

    Private Sub cmdReseaux_Shared_EmplacementServeur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReseaux_Shared_EmplacementServeur.Click
        Dim strPath As String = ""
        txtReseau_Shared_EmplacementServeur.Text = SelectFolder(txtReseau_Shared_EmplacementServeur.Text, strPath, True)
    End Sub

    Private Sub cmdReseaux_BD_EmplacementClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReseaux_BD_EmplacementClient.Click
        Dim strPath As String = ""
        txtReseau_BD_EmplacementClient.Text = SelectFolder(txtReseau_BD_EmplacementClient.Text, strPath, False)
    End Sub

    Private Sub cmdReseaux_Shared_EmplacementClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReseaux_Shared_EmplacementClient.Click
        Dim strPath As String = ""
        txtReseau_Shared_EmplacementClient.Text = SelectFolder(txtReseau_Shared_EmplacementClient.Text, strPath, False)
    End Sub


    Private Sub Pic_Normal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Normal.Click
    End Sub


    ''' <summary>
    ''' Adds a trailing backslash so later concatenations such as CreerBD's file name form valid
    ''' paths. An empty box becomes "\".
    ''' </summary>
    Private Sub txtReseau_BD_EmplacementClient_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReseau_BD_EmplacementClient.LostFocus
        If txtReseau_BD_EmplacementClient.Text.EndsWith("\") = False Then txtReseau_BD_EmplacementClient.Text += "\"
    End Sub

    Private Sub txtReseau_Shared_EmplacementClient_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReseau_Shared_EmplacementClient.LostFocus
        If txtReseau_Shared_EmplacementClient.Text.EndsWith("\") = False Then txtReseau_Shared_EmplacementClient.Text += "\"
    End Sub

    Private Sub txtReseau_BD_EmplacementServeur_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReseau_BD_EmplacementServeur.LostFocus
        If txtReseau_BD_EmplacementServeur.Text.EndsWith("\") = False Then txtReseau_BD_EmplacementServeur.Text += "\"
    End Sub

    Private Sub txtReseau_Shared_EmplacementServeur_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReseau_Shared_EmplacementServeur.LostFocus
        If txtReseau_Shared_EmplacementServeur.Text.EndsWith("\") = False Then txtReseau_Shared_EmplacementServeur.Text += "\"
    End Sub


    Private Sub chkUtilisateur_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUtilisateur.CheckedChanged
        ChoixUtilisateur()
    End Sub

    ''' <summary>
    ''' Unchecked disables the user controls and always re-enables Suivant. Checked enables them and
    ''' disables Suivant when the list is empty; with entries present, Suivant is left in whatever
    ''' state it already had.
    ''' </summary>
    Private Sub ChoixUtilisateur()

        If chkUtilisateur.Checked = False Then
            AllarexGroupBox1.Enabled = False
            cmdUTILISATEUR_Ajouter.Enabled = False
            CmdUTILISATEUR_Modifier.Enabled = False
            cmdUTILISATEUR_Supprimer.Enabled = False
            cmdSuivant.Enabled = True

        Else

            AllarexGroupBox1.Enabled = True
            cmdUTILISATEUR_Ajouter.Enabled = True
            CmdUTILISATEUR_Modifier.Enabled = True
            cmdUTILISATEUR_Supprimer.Enabled = True

            If lstUtilisateur.Items.Count = 0 Then cmdSuivant.Enabled = False

        End If

    End Sub


    ''' <summary>
    ''' The Tag of the first selected item holds the user ID. The row is removed only when Supprimer
    ''' reports success, and removing the last row blocks Suivant.
    ''' </summary>
    Private Sub cmdUTILISATEUR_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Supprimer.Click

        If lstUtilisateur.SelectedItems.Count = 0 Then Exit Sub
        Dim objUtilisateur As New ClsUtilisateur

        If objUtilisateur.Supprimer(CStr(lstUtilisateur.SelectedItems.Item(0).Tag)) Then
            lstUtilisateur.Items.Remove(lstUtilisateur.SelectedItems.Item(0))
            If lstUtilisateur.Items.Count = 0 Then cmdSuivant.Enabled = False
        End If

        objUtilisateur = Nothing

    End Sub

    ''' <summary>
    ''' When Ajouter succeeds, the new row shows "Nom [Login]", keeps the ID in Tag for later edit
    ''' and delete calls, and uses image 0. Having at least one user unblocks Suivant.
    ''' </summary>
    Private Sub cmdUTILISATEUR_Ajouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Ajouter.Click

        Dim objUtilisateur As New ClsUtilisateur

        If objUtilisateur.Ajouter Then
            Dim NouveauItem As New ListViewItem()

            NouveauItem.Text = objUtilisateur.Utilisateur.Nom & " [" & objUtilisateur.Utilisateur.Login & "]"
            NouveauItem.Tag = objUtilisateur.Utilisateur.ID
            NouveauItem.ImageIndex = 0

            lstUtilisateur.Items.Add(NouveauItem)
            NouveauItem = Nothing

            cmdSuivant.Enabled = True

        End If

        objUtilisateur = Nothing

    End Sub

    ''' <summary>
    ''' Only the selected row's text is refreshed after a successful Modifier. Its Tag, and so the
    ''' ID, stays the same.
    ''' </summary>
    Private Sub CmdUTILISATEUR_Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUTILISATEUR_Modifier.Click

        If lstUtilisateur.SelectedItems.Count = 0 Then Exit Sub

        Dim LignesList As New ListViewItem()
        LignesList = lstUtilisateur.SelectedItems.Item(0)

        Dim objUtilisateur As New ClsUtilisateur

        If objUtilisateur.Modifier(CStr(LignesList.Tag)) Then
            lstUtilisateur.SelectedItems.Item(0).Text = objUtilisateur.Utilisateur.Nom & " [" & objUtilisateur.Utilisateur.Login & "]"
        End If

        LignesList = Nothing

    End Sub


    ''' <summary>
    ''' Checks seven company fields in a fixed order and stops at the first empty one: it shows that
    ''' field's message, focuses it and returns False. It returns True only when none is empty, and
    ''' text made only of spaces counts as filled.
    ''' </summary>
    Private Function Info_Societe() As Boolean

        If txtSoc_RaisonSociale.Text = "" Then
            MsgBox("Vous devez saisir la raison sociale de votre société !", MsgBoxStyle.Information)
            txtSoc_RaisonSociale.Focus()
            Return False
        ElseIf txtSoc_Adresse.Text = "" Then
            MsgBox("Vous devez saisir l'adresse de votre société !", MsgBoxStyle.Information)
            txtSoc_Adresse.Focus()
            Return False
        ElseIf txtSoc_CP.Text = "" Then
            MsgBox("Vous devez saisir le code postal de votre société !", MsgBoxStyle.Information)
            txtSoc_CP.Focus()
            Return False
        ElseIf txtSoc_Ville.Text = "" Then
            MsgBox("Vous devez saisir la ville de votre société !", MsgBoxStyle.Information)
            txtSoc_Ville.Focus()
            Return False
        ElseIf txtSoc_APE.Text = "" Then
            MsgBox("Vous devez saisir le Code APE de votre société !", MsgBoxStyle.Information)
            txtSoc_APE.Focus()
            Return False
        ElseIf txtSoc_TVAIntra.Text = "" Then
            MsgBox("Vous devez saisir le numéro de TVA intracommunautaire de votre société !", MsgBoxStyle.Information)
            txtSoc_TVAIntra.Focus()
            Return False
        ElseIf txtSoc_Siret.Text = "" Then
            MsgBox("Vous devez saisir le numéro de SIRET de votre société !", MsgBoxStyle.Information)
            txtSoc_Siret.Focus()
            Return False
        End If

        Return True

    End Function


    Private Sub cmdUTILISATEUR_Ajouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUTILISATEUR_Ajouter.Load

    End Sub
End Class
