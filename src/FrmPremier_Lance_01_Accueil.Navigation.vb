' Runs a step-by-step first-launch wizard. The step counter NiveauEnCours selects which panel
' AfficheNiveau shows, and NiveauSens is added to that counter when a step is skipped, so skipping
' follows the current direction (forward or back). At step 4, CreerConfiguration runs five setup
' modules in order and stops at the first failure. At step 9, SauveConfiguration writes the
' collected settings and marks the first launch as done, then the form is hidden. Client
' installations (option 3) use an existing database, so they skip populating it, choosing users
' and entering company details.
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.OleDb

Partial Public Class FrmPremier_Lance_01_Accueil
    Inherits System.Windows.Forms.Form

#Region "Load"
    Private Sub FrmPremier_Lance_01_Accueil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is widened to the large picture's width so the step 1 image fits, and its
        ' current height is kept.
        Me.Size = New Size(Me.Pic_Grand.Size.Width, Me.Size.Height)
        Call AfficheNiveau()
    End Sub
#End Region

#Region "Navigation"
    Private Sub AfficheNiveau()

        Dim intLoop As Integer

        ' Entering step 7 first checks the company details from step 6. If Info_Societe returns
        ' False, the counter drops back to 6 and the jump skips the hiding loop, so Panel_06 is
        ' shown again instead of moving on.
        If NiveauEnCours = 7 Then
            If Info_Societe() = False Then
                NiveauEnCours -= 1
                GoTo RecommencerControle
            End If
        End If



        ' Every control of the same type as Panel_01_0_Fixe is hidden. Panels without "_Fixe" in
        ' their name are also moved to the title's left edge at top 48, so all step panels stack
        ' in one place, while the fixed panels keep their designer position.
        For intLoop = 0 To Me.Controls.Count - 1
            If Me.Controls(intLoop).GetType Is Panel_01_0_Fixe.GetType Then
                Me.Controls(intLoop).Visible = False

                If InStr(Me.Controls(intLoop).Name, "_Fixe") = 0 Then
                    Me.Controls(intLoop).Left = Me.lblMainTitre.Left
                    Me.Controls(intLoop).Top = 48
                End If
            End If
        Next

' A step that is skipped or sent back lands here and is dispatched again with the new counter,
' without hiding the panels a second time.
RecommencerControle:

        Select Case NiveauEnCours
            Case 1
                'Présentation
                Panel_01_0_Fixe.BringToFront()
                ' The order matters because each call lifts its panel above the earlier one, so
                ' Panel_01_2_Fixe ends up on top.
                Panel_01_1_Fixe.BringToFront()
                Panel_01_2_Fixe.BringToFront()

                Panel_01_0_Fixe.Visible = True
                Panel_01_1_Fixe.Visible = True
                Panel_01_2_Fixe.Visible = True


                ' Step 1 is the first step, so Previous is disabled and the large picture is shown
                ' in place of the normal one.
                Me.cmdPrecedent.Enabled = False
                Pic_Grand.Visible = True
                Pic_Normal.Visible = False

            Case 2
                'Type installation

                Me.cmdPrecedent.Enabled = True
                ' From step 2 onwards, the normal picture replaces the large one.
                Pic_Normal.Visible = True
                Pic_Grand.Visible = False

                Panel_02.BringToFront()
                Panel_02.Visible = True

            Case 3
                'Réseau ?

                Me.cmdSuivant.Enabled = True

                If OptTypeInstallation01.Checked Then
                    'Local-----------------------------------------------
                    txtReseau_BD_EmplacementServeur.Text = GetApplication_Data_Folder & "Database\"
                    txtReseau_Shared_EmplacementServeur.Text = GetApplication_Data_Folder & "Shared\"

                    NiveauEnCours = NiveauEnCours + NiveauSens
                    GoTo RecommencerControle

                ElseIf OptTypeInstallation02.Checked Then
                    'Réseau (serveur)-----------------------------------------------
                    If txtReseau_BD_EmplacementServeur.Text = "<>" Then
                        ' The text "<>" acts as the unset marker, so the default folder is filled
                        ' in only once and any path the user typed is kept when they return.
                        txtReseau_BD_EmplacementServeur.Text = GetApplication_Data_Folder() & "Database\"
                    End If

                    If txtReseau_Shared_EmplacementServeur.Text = "<>" Then
                        txtReseau_Shared_EmplacementServeur.Text = GetApplication_Data_Folder() & "Shared\"
                    End If

                    Panel_03_1.BringToFront()
                    Panel_03_1.Visible = True

                ElseIf OptTypeInstallation03.Checked Then
                    'Réseau (client)-----------------------------------------------
                    If txtReseau_BD_EmplacementClient.Text = "<>" Then
                        txtReseau_BD_EmplacementClient.Text = GetApplication_Data_Folder() & "Database\"
                    End If

                    If txtReseau_Shared_EmplacementClient.Text = "<>" Then
                        txtReseau_Shared_EmplacementClient.Text = GetApplication_Data_Folder() & "Shared\"
                    End If

                    Panel_03_2.BringToFront()
                    Panel_03_2.Visible = True

                End If

            Case 4
                'Config automatique

                cmdSuivant.Enabled = True

                Panel_04.BringToFront()
                Panel_04.Visible = True

                ' Configuration reruns every time step 4 is shown, in either direction. On
                ' failure, advice is appended to the error text that CreerConfiguration left in
                ' the label, and Next stays disabled.
                If CreerConfiguration() = False Then
                    cmdSuivant.Enabled = False
                    lblAutoConfiguration.Text &= vbCrLf & vbCrLf & "Veuillez vérifier vos paramètres. Si des problèmes persistent veuillez contacter Allarex-Software"
                Else
                    lblAutoConfiguration.Text = "Toutes les opérations ont été réussies avec succès !"
                End If

                ' Only when step 4 is reached while moving back is lstUtilisateur emptied.
                If NiveauSens = -1 Then lstUtilisateur.Clear()

            Case 5
                'Choix utilsateur
                If OptTypeInstallation03.Checked Then
                    ' A client install goes straight through steps 5 and 6 in the current
                    ' direction.
                    NiveauEnCours = NiveauEnCours + NiveauSens
                    GoTo RecommencerControle
                End If
                Panel_05.BringToFront()
                Panel_05.Visible = True
                ChoixUtilisateur()

            Case 6
                'Infos Société 
                If OptTypeInstallation03.Checked = True Then
                    NiveauEnCours = NiveauEnCours + NiveauSens
                    GoTo RecommencerControle
                End If
                ' The short fields get a fixed width of 100 each time step 6 is shown.
                txtSoc_CP.Width = 100
                txtSoc_Tel.Width = 100
                txtSoc_APE.Width = 100
                txtSoc_RCS.Width = 100


                Panel_06.Visible = True
                Panel_06.BringToFront()

            Case 7
                'Licence 
                cmdSuivant.Text = "Suivant"

                NiveauEnCours = NiveauEnCours + NiveauSens
                GoTo RecommencerControle

            Case 8 'Paramètres Societe----- -----------------------------------------------
                Panel_08.BringToFront()
                Panel_08.Visible = True
                ' The caption changes because the next click, step 9, saves and closes.
                cmdSuivant.Text = "Terminer"


            Case 9 'Paramètres TVA-----------------------------------------------
                ' DialogResult is set inside SauveConfiguration before the form is hidden.
                Call SauveConfiguration()

                Me.Hide()
        End Select
    End Sub
#End Region

#Region "Sauvegarde Config"
    ''' <summary>
    ''' Writes the wizard's choices to the CONFIG table and to the XML settings. The empty strTemp
    ''' is passed to ClsDatabase, which in CreerConfiguration serves to return error text, but that
    ''' text is not checked here.
    ''' </summary>
    Private Sub SauveConfiguration()
        Dim clsTmpDB As ClsDatabase
        Dim clsConfigXML As ClsConfigXML
        Dim strTemp As String = ""
        clsTmpDB = New ClsDatabase(strTemp)
        clsConfigXML = New ClsConfigXML

        Me.Cursor = Cursors.WaitCursor

        ' Company details and the user option are written only when this machine owns the
        ' database. The automatic-update flag is written for every install type.
        If OptTypeInstallation03.Checked = False Then
            ' The checkbox becomes "1" or "0" in a direct INSERT, not through SetConfigValeur.
            clsTmpDB.SQL = "INSERT INTO CONFIG (NOM, VALEUR) VALUES ('UTILISATEUR_USE','" & IIf(chkUtilisateur.Checked, "1", "0") & "')"
            clsTmpDB.Execute()

            Call SetConfigValeur("SOC_RAISONSOCIALE", txtSoc_RaisonSociale.Text)
            Call SetConfigValeur("SOC_ADRESSE", txtSoc_Adresse.Text)
            Call SetConfigValeur("SOC_VILLE", txtSoc_Ville.Text)
            Call SetConfigValeur("SOC_CP", txtSoc_CP.Text)
            Call SetConfigValeur("SOC_TEL", txtSoc_Tel.Text)
            Call SetConfigValeur("SOC_FAX", txtSoc_Fax.Text)
            Call SetConfigValeur("SOC_MAIL", txtSoc_Mail.Text)
            Call SetConfigValeur("SOC_WEB", txtSoc_Web.Text)
            Call SetConfigValeur("SOC_APE", txtSoc_APE.Text)
            Call SetConfigValeur("SOC_TVAIntra", txtSoc_TVAIntra.Text)
            Call SetConfigValeur("SOC_SIRET", txtSoc_Siret.Text)
            Call SetConfigValeur("SOC_RCS", txtSoc_RCS.Text)
            Call SetConfigValeur("SOC_RCSVille", txtSoc_RCSVille.Text)
            Call SetConfigValeur("SOC_FORME", txtSoc_Forme.Text)
            Call SetConfigValeur("SOC_CAPITAL", txtSoc_Capital.Text)
        End If

        'MAJ automatique 
        Call SetConfigValeur("MAJ_IS", IIf(chkMAJ_Is.Checked = True, "1", "0"))

        ' Votre configuration est terminé
        clsConfigXML.SetValue("firstlaunch", "isfirstLaunch", "non")

        ' Setting DialogResult tells the code that opened the wizard that setup finished.
        Me.DialogResult = DialogResult.OK

        clsConfigXML = Nothing

        clsTmpDB.Dispose()
        clsTmpDB = Nothing

        Me.Cursor = Cursors.Default


    End Sub
#End Region

#Region "Config Automatique"
    ''' <summary>
    ''' Runs five modules in order, each only while blnEtat is still True. The ImageListe icons mean
    ''' 0 running, 1 success and 2 failure. Each helper reports success as an empty string and
    ''' failure as its error text. Returns True only if no module failed.
    ''' </summary>
    Private Function CreerConfiguration() As Boolean

        Dim blnEtat As Boolean = True
        Dim strTemp As String = ""
        Dim clsConfigXML As New ClsConfigXML

        'Init Images
        Me.imgProcess01.Image = Nothing
        Me.imgProcess02.Image = Nothing
        Me.imgProcess03.Image = Nothing
        Me.imgProcess04.Image = Nothing
        Me.imgProcess05.Image = Nothing

        lblAutoConfiguration.Text = ""

        Me.Cursor = Cursors.WaitCursor
        Me.cmdSuivant.Enabled = False
        ' Refresh is called after each module so the icons repaint while this long call blocks the
        ' UI thread.
        Me.Refresh()


        'MODULE 01 - Init Programme
        If blnEtat Then
            'Inscrit ok
            Me.imgProcess01.Image = Me.ImageListe.Images(0)

            'Crée les paramètres de config
            strTemp = clsConfigXML.CreerConfigXML

            ' An empty string means the XML config was created. Any other text is the reason for
            ' failure.
            If strTemp <> "" Then
                lblAutoConfiguration.Text = "La création de la configuration a échouée car : " & vbCrLf & strTemp
                Me.imgProcess01.Image = Me.ImageListe.Images(2)
                blnEtat = False
            Else
                Me.imgProcess01.Image = Me.ImageListe.Images(1)
            End If
            ' The instance is released here, so module 2 creates a fresh one when it needs to save
            ' the path.
            clsConfigXML = Nothing
        End If
        Me.Refresh()

        'MODULE 02 - Creer la Base de données
        If blnEtat Then
            Me.imgProcess02.Image = Me.ImageListe.Images(0)
            ' Non-client installs build a new database with CreerBD. Client installs must point to
            ' a folder that already holds basedonnee.mdb. The file name is appended directly, so
            ' the folder text needs its trailing separator.
            If OptTypeInstallation03.Checked = False Then
                'Local
                strTemp = CreerBD
                If strTemp <> "" Then
                    lblAutoConfiguration.Text = "La création de la base de données a échouée car : " & vbCrLf & strTemp
                    Me.imgProcess02.Image = Me.ImageListe.Images(2)
                    blnEtat = False
                Else
                    Me.imgProcess02.Image = Me.ImageListe.Images(1)
                End If
            Else
                'Réseau

                'Test si la BD existe
                ModDatabase.BDPath = txtReseau_BD_EmplacementClient.Text & "basedonnee.mdb"

                ' A missing file fails the module. Otherwise the full path is stored under
                ' DATABASE/DBPath.
                If System.IO.File.Exists(ModDatabase.BDPath) = False Then
                    lblAutoConfiguration.Text = "La création de la base de données a échouée car : " & vbCrLf & _
                                                "Le chemin spécifié ne contient pas la base de données !"
                    Me.imgProcess02.Image = Me.ImageListe.Images(2)
                    blnEtat = False
                Else
                    'On enregistre le chemin de la BD dans config.xml
                    clsConfigXML = New ClsConfigXML()
                    'Sauve l'emplacement BD
                    clsConfigXML.SetValue("DATABASE", "DBPath", BDPath)
                    clsConfigXML = Nothing
                    Me.imgProcess02.Image = Me.ImageListe.Images(1)
                End If
            End If
        End If
        Me.Refresh()


        'MODULE 03 - Teste la connexion à la BD
        If blnEtat Then
            Me.imgProcess03.Image = Me.ImageListe.Images(0)
            ' strTemp is empty after a successful module 2 and is read back after the constructor
            ' as the connection error. The object is disposed only when the connection succeeded.
            Dim clsTmpDB As New ClsDatabase(strTemp)
            If strTemp <> "" Then
                Me.imgProcess03.Image = Me.ImageListe.Images(2)
                lblAutoConfiguration.Text = "La connection à la base de données a échouée car : " & vbCrLf & strTemp
                blnEtat = False
            Else
                Me.imgProcess03.Image = Me.ImageListe.Images(1)
                clsTmpDB.Dispose()
            End If
            clsTmpDB = Nothing
        End If
        Me.Refresh()

        'MODULE 04 - Peuple la BD
        If blnEtat Then
            ' Client installs skip filling the database, so icon 4 stays blank while later modules
            ' still run.
            If OptTypeInstallation03.Checked = False Then
                Me.imgProcess04.Image = Me.ImageListe.Images(0)
                strTemp = PeuplerBD()
                If strTemp <> "" Then
                    Me.imgProcess04.Image = Me.ImageListe.Images(2)
                    lblAutoConfiguration.Text = "Le peuplage de la base de données a échouée car : " & vbCrLf & strTemp
                    blnEtat = False
                Else
                    Me.imgProcess04.Image = Me.ImageListe.Images(1)
                End If
            End If
        End If
        Me.Refresh()

        'MODULE 05 - Crée le répertoire Shared
        If blnEtat Then
            Me.imgProcess05.Image = Me.ImageListe.Images(0)
            ' The shared folder is checked for every install type.
            strTemp = CreerShared()
            If strTemp <> "" Then
                Me.imgProcess05.Image = Me.ImageListe.Images(2)
                lblAutoConfiguration.Text = "La vérification du répertoire commun a échouée car : " & vbCrLf & strTemp
                blnEtat = False
            Else
                Me.imgProcess05.Image = Me.ImageListe.Images(1)
            End If
        End If

        Me.Cursor = Cursors.Default

        ' Next is re-enabled here whatever the result, and step 4 disables it again if this
        ' returns False.
        Me.cmdSuivant.Enabled = True

        Return blnEtat

    End Function
#End Region

End Class
