Imports System.Web.UI

Public Class ClsUtilisateur

    ''' <summary>
    ''' Holds the current user record. Both ChargeUtilisateur overloads, Ajouter and Modifier fill
    ''' it, and CheckDroit reads its Droit field.
    ''' </summary>
    Public Utilisateur As sUtilisateur
    ''' <summary>
    ''' Each value is a zero-based character index into Droit. For example, Statistiques = 6 is
    ''' decided by the seventh character.
    ''' </summary>
    Public Enum eDroits
        Facturation = 0
        Devis = 1
        Clients = 2
        Fournisseurs = 3
        Règlements = 4
        Articles = 5
        Statistiques = 6
        Configuration = 7
        Utilisateurs = 8
    End Enum
    ''' <summary>
    ''' Droit is a string of "1" and "0" characters, one per right in eDroits order, padded to 255
    ''' characters. Password holds either the "$salt$hash" string built by Empreinte or, for older
    ''' accounts, the plain password.
    ''' </summary>
    Public Structure sUtilisateur
        Dim ID As String
        Dim Nom As String
        Dim Login As String
        Dim Password As String
        Dim Droit As String
    End Structure

    Public Sub Afficher()
        Dim Fenetre As frmUTILISATEUR_Gestion
        Fenetre = New frmUTILISATEUR_Gestion
        Fenetre.ShowDialog()
        Fenetre.Dispose()
        Fenetre = Nothing
    End Sub
    Public Sub New()
        ' Until a user is loaded, Droit is 255 "1" characters and ID is "0", so CheckDroit grants
        ' every right.
        Utilisateur.Droit = "1".PadRight(255, CChar("1"))
        Utilisateur.ID = CStr(0)
        Utilisateur.Login = ""
        Utilisateur.Password = ""
        Utilisateur.Nom = ""
    End Sub

    ''' <summary>
    ''' Returns True only when the ID is neither empty nor zero and the user answers Yes before the
    ''' DELETE runs. In every other case the function ends without an assignment and returns False.
    ''' </summary>
    Public Function Supprimer(ByVal ID As String) As Boolean

        If ID = "" OrElse ID = 0 Then

        Else
            If MsgBox("Etes-vous sûr de vouloir supprimer cet utilisateur ?", vbYesNo) = vbYes Then
                Dim DB As ClsDatabase
                DB = New ClsDatabase
                DB.SQL = "DELETE * FROM UTILISATEUR WHERE UTILISATEUR_ID=" & ID
                DB.Execute()
                DB.Dispose()
                DB = Nothing
                Supprimer = True
            Else

            End If
        End If
    End Function

    Public Function Ajouter() As Boolean

        Dim Frm As FrmUtilisateur_Modifier
        Dim i As Integer
        Dim DB As ClsDatabase

        Frm = New FrmUtilisateur_Modifier
        With Frm
            .Text = "Ajouter un utilisateur"
            .lblTitre.Text = .Text
            .cmdAjouter.Text = "Ajouter"
            .cmdAjouter.Visible = True
            .CmdModifier.Visible = False

            ' A new user starts with every right checked.
            For i = 0 To .chkDroit.Items.Count - 1
                .chkDroit.SetItemChecked(i, True)
            Next
        End With
        Frm.ShowDialog()
        If Frm.Result Then
            Utilisateur.ID = "0"
            Utilisateur.Login = Frm.txtLogin.Text
            Utilisateur.Nom = Frm.txtNom.Text
            ' A new random salt is generated here because no salt is passed to Empreinte.
            Utilisateur.Password = Empreinte(Frm.txtPwd01.Text)
            Utilisateur.Droit = ""

            ' Checkbox i becomes character i of Droit, so the list order must match eDroits. For
            ' example, with nine items where only the first three are checked, the result is
            ' "111000000" before padding.
            With Frm.chkDroit
                For i = 0 To .Items.Count - 1
                    If .GetItemChecked(i) Then
                        Utilisateur.Droit &= "1"
                    Else
                        Utilisateur.Droit &= "0"
                    End If
                Next
            End With

            ' Padding with "0" denies every right beyond the list. It also keeps Droit 255
            ' characters long, so CheckDroit and Modifier can take Substring at any index below
            ' 255.
            Utilisateur.Droit = Utilisateur.Droit.PadRight(255, CChar("0"))
            DB = New ClsDatabase

            DB.SQL = "INSERT INTO UTILISATEUR (UTILISATEUR_Nom,UTILISATEUR_Login, UTILISATEUR_Pwd, UTILISATEUR_Droit) VALUES ('"
            DB.SQL &= Frm.txtNom.TextSQL & "','"
            DB.SQL &= Frm.txtLogin.TextSQL & "','"
            DB.SQL &= Utilisateur.Password & "','"
            DB.SQL &= Utilisateur.Droit
            DB.SQL &= "')"
            ' The value that DB.Insert returns for UTILISATEUR_ID becomes the in-memory ID of the
            ' new user.
            Utilisateur.ID = DB.Insert("UTILISATEUR_ID", "UTILISATEUR")

            DB.Dispose()
            DB = Nothing
            Frm.Dispose()
            Return (True)
        Else
            Frm.Dispose()
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Loads the row into Utilisateur, fills the form in edit mode, and on confirmation writes the
    ''' row back. It returns False for an ID of "0" or "", for a missing row, or when the dialog is
    ''' cancelled.
    ''' </summary>
    Public Function Modifier(ByVal Utilisateur_ID As String) As Boolean
        Dim DB As ClsDatabase
        Dim i As Integer
        Dim Frm As FrmUtilisateur_Modifier

        If Utilisateur_ID = "0" Or Utilisateur_ID = "" Then
            Return (False)
        Else
            DB = New ClsDatabase

            DB.SQL = "SELECT * FROM UTILISATEUR WHERE UTILISATEUR_ID=" & Utilisateur_ID
            DB.Reader()
            If DB.Reader_Next Then
                Utilisateur.ID = DB.Read("UTILISATEUR_ID")
                Utilisateur.Nom = DB.Read("UTILISATEUR_NOM")
                Utilisateur.Login = DB.Read("UTILISATEUR_LOGIN")
                Utilisateur.Password = DB.Read("UTILISATEUR_PWD")
                Utilisateur.Droit = DB.Read("UTILISATEUR_DROIT")
            Else
                DB.Reader_Close()
                DB.Dispose()
                DB = Nothing
                Return False
            End If
            DB.Reader_Close()
            Frm = New FrmUtilisateur_Modifier
            With Frm
                .Text = "Modifier un utilisateur"
                .lblTitre.Text = .Text
                .cmdAjouter.Text = "Modifier"
                .cmdAjouter.Visible = False
                .CmdModifier.Visible = True

                .lblUTILISATEUR_ID.Text = Utilisateur.ID
                .txtLogin.Text = Utilisateur.Login
                .txtNom.Text = Utilisateur.Nom
                .txtPwd01.Text = Utilisateur.Password
                .txtPwd02.Text = Utilisateur.Password
                With .chkDroit
                    For i = 0 To .Items.Count - 1
                        ' Character i of the stored Droit sets checkbox i. Droit must therefore be
                        ' at least as long as the item count.
                        If Utilisateur.Droit.Substring(i, 1) = "1" Then
                            .SetItemChecked(i, True)
                        Else
                            .SetItemChecked(i, False)
                        End If
                    Next
                End With
            End With
            Frm.ShowDialog()

            If Frm.Result Then
                Utilisateur.Login = Frm.txtLogin.Text
                Utilisateur.Nom = Frm.txtNom.Text
                ' Le champ tient l'empreinte enregistrée tant que le mot de passe n'est pas changé.
                If Frm.txtPwd01.Text <> Utilisateur.Password Then Utilisateur.Password = Empreinte(Frm.txtPwd01.Text)
                ' Droit is rebuilt from the checkboxes in the same way as in Ajouter, so unchecked
                ' items become "0".
                Utilisateur.Droit = ""
                With Frm.chkDroit
                    For i = 0 To .Items.Count - 1
                        If .GetItemChecked(i) Then
                            Utilisateur.Droit &= "1"
                        Else
                            Utilisateur.Droit &= "0"
                        End If
                    Next
                End With
                Utilisateur.Droit = Utilisateur.Droit.PadRight(255, CChar("0"))
                DB.SQL = "UPDATE UTILISATEUR SET "
                DB.SQL &= "UTILISATEUR_Nom='" & Frm.txtNom.TextSQL() & "', "
                DB.SQL &= "UTILISATEUR_Login='" & Frm.txtLogin.TextSQL() & "', "
                ' Only the password is supplied through DB.Parametre for this ? placeholder. Name,
                ' login and rights are concatenated into the SQL text.
                DB.SQL &= "UTILISATEUR_Pwd=?, "
                DB.Parametre(Utilisateur.Password)
                DB.SQL &= "UTILISATEUR_Droit='" & Utilisateur.Droit & "' "
                ' The row is selected by the ID read back from the database at load time.
                DB.SQL &= "WHERE UTILISATEUR_ID=" & Utilisateur.ID
                DB.Execute()

                DB.Dispose()
                DB = Nothing
                Frm.Dispose()
                Return (True)
            Else
                DB.Dispose()
                DB = Nothing
                Frm.Dispose()
                Return (False)
            End If
        End If
    End Function

    ''' <summary>
    ''' The UTILISATEUR_USE setting controls login. "0" skips it. An empty value stores "0" and
    ''' skips it. Any other value shows the login dialog, and the application stops unless that
    ''' dialog returns OK.
    ''' </summary>
    Public Sub Identification()
        Dim Fenetre As frmUtilisateur_Ident
        Dim DB As ClsDatabase

        If GetConfigValeur("UTILISATEUR_USE") = "0" Then
            Exit Sub
        End If
        ' When the setting is empty, "0" is inserted and any insert error is swallowed. Login
        ' therefore stays off until the setting is changed.
        If GetConfigValeur("UTILISATEUR_USE") = "" Then
            DB = New ClsDatabase
            DB.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('UTILISATEUR_USE','0')"
            Try
                DB.Execute()
            Catch ex As Exception
            End Try
            DB.Dispose()
            DB = Nothing
            Exit Sub
        End If
        Fenetre = New frmUtilisateur_Ident
        If Fenetre.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            Fenetre.Dispose()
            Fenetre = Nothing

            ' ExitThread followed by End terminates the whole program when identification is
            ' abandoned.
            Application.ExitThread()
            End
        End If

        Fenetre.Dispose()
        Fenetre = Nothing

    End Sub
    ''' <summary>
    ''' Single quotes in the login are doubled before the lookup, so O'Neil is searched as O''Neil.
    ''' Only the first matching row is checked. On success Utilisateur is filled and True returned.
    ''' On failure Utilisateur is left unchanged.
    ''' </summary>
    Public Function ChargeUtilisateur(ByVal UTILISATEUR_Login As String, ByVal UTILISATEUR_Pass As String) As Boolean

        Dim DB As ClsDatabase
        Dim ULogin As String

        DB = New ClsDatabase

        ChargeUtilisateur = False
        ULogin = Replace(UTILISATEUR_Login, "'", "''")

        DB.SQL = "SELECT * FROM UTILISATEUR WHERE UTILISATEUR_Login='" & ULogin & "'"

        DB.Reader()
        ' AndAlso ensures the password is only compared when a row exists.
        If DB.Reader_Next AndAlso MotDePasseOK(UTILISATEUR_Pass, DB.Read("UTILISATEUR_Pwd")) Then
            Utilisateur.ID = DB.Read("UTILISATEUR_ID")
            Utilisateur.Nom = DB.Read("UTILISATEUR_Nom")
            Utilisateur.Login = DB.Read("UTILISATEUR_Login")
            Utilisateur.Password = DB.Read("UTILISATEUR_Pwd")
            Utilisateur.Droit = DB.Read("UTILISATEUR_Droit")
            ChargeUtilisateur = True
        End If
        DB.Reader_Close()

        DB.Dispose()
        DB = Nothing

    End Function

    ''' <summary>
    ''' Le mot de passe est enregistré sous forme d'empreinte PBKDF2 salée : "$" sel "$" empreinte,
    ''' en base 64 (42 caractères). Un sel donné redonne l'empreinte enregistrée avec lui.
    ''' </summary>
    Private Function Empreinte(ByVal Pass As String, Optional ByVal Sel() As Byte = Nothing) As String
        ' When MotDePasseOK supplies the stored salt, the same 10000-iteration derivation
        ' reproduces the stored string. Without a salt, 8 random bytes are drawn.
        If Sel Is Nothing Then
            Sel = New Byte(7) {}
            Using Hasard As New Security.Cryptography.RNGCryptoServiceProvider
                Hasard.GetBytes(Sel)
            End Using
        End If
        Using Derive As New Security.Cryptography.Rfc2898DeriveBytes(Pass, Sel, 10000)
            ' Eight salt bytes encode to 12 Base64 characters and 20 derived bytes to 28, which
            ' are the part lengths MotDePasseOK checks.
            Return "$" & Convert.ToBase64String(Sel) & "$" & Convert.ToBase64String(Derive.GetBytes(20))
        End Using
    End Function

    ''' <summary>Un compte enregistré avant les empreintes garde son mot de passe en clair.</summary>
    Private Function MotDePasseOK(ByVal Pass As String, ByVal Enregistre As String) As Boolean
        ' A stored "$salt$hash" splits into an empty first part, the salt and the hash.
        Dim Parties() As String = Enregistre.Split("$"c)
        ' Any stored value not shaped exactly like Empreinte's output is compared as plain text.
        ' For example, a stored "abc" splits into a single part, so Pass must equal "abc".
        If Parties.Length <> 3 OrElse Parties(0) <> "" OrElse Parties(1).Length <> 12 OrElse Parties(2).Length <> 28 Then Return Pass = Enregistre
        ' The password is hashed again with the stored salt, and the whole strings are compared.
        Return Empreinte(Pass, Convert.FromBase64String(Parties(1))) = Enregistre
    End Function

    ''' <summary>
    ''' Loads a user by ID without any password check. It returns True only when a row is found.
    ''' </summary>
    Public Function ChargeUtilisateur(ByVal UTILISATEUR_ID As String) As Boolean

        Dim DB As ClsDatabase

        DB = New ClsDatabase

        ChargeUtilisateur = False

        DB.SQL = "SELECT * FROM UTILISATEUR WHERE UTILISATEUR_ID=" & UTILISATEUR_ID

        DB.Reader()
        If DB.Reader_Next Then
            Utilisateur.ID = DB.Read("UTILISATEUR_ID")
            Utilisateur.Nom = DB.Read("UTILISATEUR_Nom")
            Utilisateur.Login = DB.Read("UTILISATEUR_Login")
            Utilisateur.Password = DB.Read("UTILISATEUR_Pwd")
            Utilisateur.Droit = DB.Read("UTILISATEUR_Droit")
            ChargeUtilisateur = True
        End If
        DB.Reader_Close()

        DB.Dispose()
        DB = Nothing

    End Function
    ''' <summary>
    ''' The enum value is used as the character position. For example, Clients = 2 tests the third
    ''' character. Droit must be longer than that index.
    ''' </summary>
    Public Function CheckDroit(ByVal Droit As eDroits) As Boolean
        CheckDroit = False
        If Utilisateur.Droit.Substring(Droit, 1) = "1" Then
            CheckDroit = True
        End If
    End Function

End Class
