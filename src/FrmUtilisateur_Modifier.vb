''' <summary>
''' Validates the user entry dialog and reports the outcome through Result, which is Friend so code
''' in the same assembly can read it after the form closes. The add and modify buttons share one
''' handler. It checks the name, the login, the password and its confirmation, that at least one
''' right is ticked, and that the login is not already taken. It stops at the first failure with a
''' message. Only when every check passes does it set Result to True before closing. Cancel closes
''' with Result False.
''' </summary>
Public Class FrmUtilisateur_Modifier
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False unless every check in the save handler passes, so closing the form any other way
    ''' counts as a cancel.
    ''' </summary>
    Friend Result As Boolean = False

    Private Sub cmdAjouter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAjouter.Click, CmdModifier.Click
        'Vérification des champs obligatoir
        If txtNom.Text = "" Then
            MsgBox("Vous devez saisir le nom de la personne qui va être assignée à ce nom d'utilisateur !", MsgBoxStyle.Critical)
            txtNom.Focus()
            Exit Sub
        End If

        If txtLogin.Text = "" Then
            MsgBox("Vous devez saisir le nom d'utilisateur : il vous servira pour vous connecter au logiciel !", MsgBoxStyle.Critical)
            txtLogin.Focus()
            Exit Sub
        End If

        If txtPwd01.Text = "" Then
            MsgBox("Vous devez saisir un mot de passe : il vous servira pour vous connecter au logiciel !", MsgBoxStyle.Critical)
            txtPwd01.Focus()
            Exit Sub
        End If

        ' An empty confirmation is already rejected here, because txtPwd01 was checked to be
        ' non-empty just before.
        If txtPwd01.Text <> txtPwd02.Text Then
            MsgBox("Vous devez saisir deux fois le même mot de passe !", MsgBoxStyle.Critical)
            txtPwd01.Focus()
            Exit Sub
        End If

        Dim i As Integer = 0

        Dim pbSaisi As Boolean = False

        ' Stops at the first checked item. An empty list leaves pbSaisi False and blocks saving.
        For i = 0 To chkDroit.Items.Count - 1
            If chkDroit.GetItemChecked(i) = True Then
                pbSaisi = True
                Exit For
            End If
        Next

        If pbSaisi = False Then
            MsgBox("Vous devez sélectionner au moins un droit à l'utilisateur !", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim strCondition As String = ""

        ' "0" marks a new user. Otherwise the user's own row is excluded from the duplicate
        ' search, so id 12 gives "AND UTILISATEUR_ID<>12".
        If lblUTILISATEUR_ID.Text <> "0" Then
            strCondition = "AND UTILISATEUR_ID<>" & CLng(Val(lblUTILISATEUR_ID.Text)).ToString()
        End If

        If IsDoublon("UTILISATEUR_Login", "UTILISATEUR", txtLogin.Text, strCondition) = True Then
            MsgBox("Ce nom d'utilisateur existe déja ! Veuillez en choisir un autre.", MsgBoxStyle.Critical)
            txtLogin.Focus()
            Exit Sub
        End If

        Result = True
        Me.Close()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Result = False
        Me.Close()
    End Sub

    Private Sub FrmUtilisateur_Modifier_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Moves the group box to the back of the z-order, behind its sibling controls.
        Me.AllarexGroupBox1.SendToBack()
    End Sub

    Private Sub CmdModifier_Load(sender As Object, e As EventArgs) Handles CmdModifier.Load

    End Sub

End Class
