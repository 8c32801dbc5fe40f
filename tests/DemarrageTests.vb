' Le démarrage : l'assistant de premier lancement, l'identification, les droits et les paramètres.
Public Class DemarrageTests

    ' L'assistant de premier lancement sur un dossier de données temporaire (XDG_CONFIG_HOME) : la
    ' configuration, la base vide copiée puis peuplée par PeuplerBD, ensuite les pages utilisateurs,
    ' société et fin menées comme par l'utilisateur jusqu'à Terminer.
    <Fact>
    Public Sub Assistant_CreeLaBaseEtEnregistreLaSociete()
        Using Temporaire As New ConfigTemporaire("assistant")
            Dim Dossier As String = Temporaire.Dossier
            ' Rien ne doit toucher la configuration de l'utilisateur qui lance les tests.
            Assert.StartsWith(Dossier, GetApplication_Configuration_File())
            Assert.Equal("", New ClsConfigXML().CreerConfigXML())

            ' Ce que fait CreerBD, dont la source (Application.StartupPath) est ici l'hôte des tests.
            Directory.CreateDirectory(GetApplication_Data_Folder() & "Database")
            ModDatabase.BDPath = GetApplication_Data_Folder() & "Database/basedonnee.mdb"
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ressources", "bd.mdb"), ModDatabase.BDPath)
            Call New ClsConfigXML().SetValue("DATABASE", "DBPath", ModDatabase.BDPath)

            Dim Assistant As New FrmPremier_Lance_01_Accueil
            Dim TypeAssistant As Type = GetType(FrmPremier_Lance_01_Accueil)
            Dim Prive As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Assert.Equal("", TypeAssistant.GetMethod("PeuplerBD", Prive).Invoke(Assistant, Nothing))
            TypeAssistant.GetField("NiveauEnCours", Prive).SetValue(Assistant, 5)
            Assistant.Show()                         ' page des utilisateurs (sans gestion)
            Assert.True(Assistant.cmdSuivant.Enabled)
            Assistant.cmdSuivant.PerformClick()      ' société
            Assistant.txtSoc_RaisonSociale.Text = "L'Atelier du Pain"
            Assistant.txtSoc_Adresse.Text = "1 rue Haute"
            Assistant.txtSoc_CP.Text = "69001"
            Assistant.txtSoc_Ville.Text = "Lyon"
            Assistant.txtSoc_APE.Text = "1071C"
            Assistant.txtSoc_TVAIntra.Text = "FR00123456789"
            Assistant.txtSoc_Siret.Text = "12345678900011"
            Assistant.cmdSuivant.PerformClick()      ' fin
            Assert.Equal("Terminer", Assistant.cmdSuivant.Text)
            Assistant.cmdSuivant.PerformClick()
            Assert.Equal(Windows.Forms.DialogResult.OK, Assistant.DialogResult)
            Assistant.Dispose()

            ' Ce que le démarrage relit ensuite (ModDemarrage.Main).
            Dim Config As New ClsConfigXML
            Assert.Equal("non", Config.GetValue("firstlaunch", "IsFirstLaunch"))
            ModDatabase.BDPath = Config.GetValue("database", "DBPath")
            Assert.StartsWith(Dossier, ModDatabase.BDPath)
            Assert.True(File.Exists(ModDatabase.BDPath))

            Dim DB As New ClsDatabase
            ModDatabase.ChargeConfigValeur(DB)
            DB.SQL = "SELECT COUNT(*) FROM UTILISATEUR"
            DB.Reader()
            Assert.True(DB.Reader_Next)
            Assert.Equal(0, CInt(DB.Read(0)))
            DB.Reader_Close()
            DB.Dispose()
            Assert.Equal("L'Atelier du Pain", GetConfigValeur("SOC_RAISONSOCIALE"))
            Assert.Equal("FR00123456789", GetConfigValeur("SOC_TVAIntra"))
            Assert.Equal("0", GetConfigValeur("UTILISATEUR_USE"))
        End Using
    End Sub

    Private Sub AjouteUtilisateur(ByVal Login As String, ByVal Pwd As String, ByVal Droit As String)
        Dim DB As New ClsDatabase
        DB.SQL = "INSERT INTO UTILISATEUR (UTILISATEUR_Nom, UTILISATEUR_Login, UTILISATEUR_Pwd, UTILISATEUR_Droit) VALUES ('Nom " & Login & "','" & Login & "','" & Pwd & "','" & Droit.PadRight(255, "0"c) & "')"
        DB.Execute()
        DB.Dispose()
    End Sub

    ' La fenêtre d'identification : le bon mot de passe la ferme sur OK et charge UtilisateurEncours.
    <Fact>
    Public Sub Identification_AccepteLeBonMotDePasse()
        BaseDeTest.Nouvelle()
        AjouteUtilisateur("jean", "s3cret", "111111111")
        UtilisateurEncours = New ClsUtilisateur

        Dim Fenetre As New frmUtilisateur_Ident
        Fenetre.Show()
        Fenetre.txtLogin.Text = "jean"
        Fenetre.txtPwd.Text = "s3cret"
        Fenetre.cmdValider.PerformClick()
        Assert.Equal(Windows.Forms.DialogResult.OK, Fenetre.DialogResult)
        Fenetre.Dispose()
        Assert.Equal("jean", UtilisateurEncours.Utilisateur.Login)
        Assert.Equal("Nom jean", UtilisateurEncours.Utilisateur.Nom)
        UtilisateurEncours = New ClsUtilisateur
    End Sub

    ' Le contrôle qu'applique la fenêtre : un mot de passe faux, d'une autre casse, ou une
    ' apostrophe qui tenterait de sortir de la chaîne SQL, est refusé et ne change pas l'utilisateur.
    <Fact>
    Public Sub Identification_RefuseUnMauvaisMotDePasse()
        BaseDeTest.Nouvelle()
        AjouteUtilisateur("marie", "Abc", "1")
        Dim Utilisateur As New ClsUtilisateur
        Assert.False(Utilisateur.ChargeUtilisateur("marie", "faux"))
        Assert.False(Utilisateur.ChargeUtilisateur("marie", "' OR ''='"))
        Assert.Equal("", Utilisateur.Utilisateur.Login)
        Assert.True(Utilisateur.ChargeUtilisateur("marie", "Abc"))
    End Sub

    ' Les droits cochés dans FrmUtilisateur_Modifier, relus par CheckDroit pour ouvrir les rubriques.
    <Fact>
    Public Sub Droits_RelusDepuisLaBase()
        BaseDeTest.Nouvelle()
        AjouteUtilisateur("paul", "x", "111111100")
        Dim Utilisateur As New ClsUtilisateur
        Assert.True(Utilisateur.CheckDroit(ClsUtilisateur.eDroits.Configuration))   ' sans identification : tout est permis
        Assert.True(Utilisateur.ChargeUtilisateur("paul", "x"))
        Assert.True(Utilisateur.CheckDroit(ClsUtilisateur.eDroits.Facturation))
        Assert.True(Utilisateur.CheckDroit(ClsUtilisateur.eDroits.Statistiques))
        Assert.False(Utilisateur.CheckDroit(ClsUtilisateur.eDroits.Configuration))
        Assert.False(Utilisateur.CheckDroit(ClsUtilisateur.eDroits.Utilisateurs))
    End Sub

    ' Un utilisateur ajouté puis modifié par FrmUtilisateur_Modifier : la base ne tient pas son mot de
    ' passe en clair, ce qu'elle tient ne sert pas de mot de passe, et il se connecte avec le sien,
    ' aussi après une modification qui ne le change pas.
    <Fact>
    Public Sub Utilisateur_AjoutePuisModifie_MotDePasseHorsDeLaBase()
        BaseDeTest.Nouvelle()
        Dim Utilisateur As New ClsUtilisateur
        Dim Valider = Function(F As Windows.Forms.Form)
                          Dim M = DirectCast(F, FrmUtilisateur_Modifier)
                          M.txtNom.Text = "Jean " & M.Text
                          M.txtLogin.Text = "jean"
                          If M.txtPwd01.Text = "" Then M.txtPwd01.Text = "s3cret" : M.txtPwd02.Text = "s3cret"
                          Cliquer(If(M.cmdAjouter.Visible, M.cmdAjouter, M.CmdModifier))
                          Return True
                      End Function
        Assert.Empty(Piloter(Valider, Sub() Assert.True(Utilisateur.Ajouter())))
        Dim Enregistre As String = Lire("SELECT UTILISATEUR_Pwd FROM UTILISATEUR")(0)
        Assert.DoesNotContain("s3cret", Enregistre)
        Assert.False(New ClsUtilisateur().ChargeUtilisateur("jean", Enregistre))
        Assert.Empty(Piloter(Valider, Sub() Assert.True(New ClsUtilisateur().Modifier(Utilisateur.Utilisateur.ID))))
        Assert.Equal("Jean Modifier un utilisateur", Lire("SELECT UTILISATEUR_Nom FROM UTILISATEUR")(0))
        Assert.True(New ClsUtilisateur().ChargeUtilisateur("jean", "s3cret"))
    End Sub

    ' La mise en page relit le logo d'en-tête qu'elle a copié dans le dossier Logo du répertoire commun.
    <Fact>
    Public Sub MiseEnPage_RelitLeLogoEnregistre()
        BaseDeTest.Nouvelle()
        Dim Ancien As String = SharedPath
        Dim Dossier As String = Path.Combine(Path.GetTempPath(), "PrileTor-commun-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dossier, "Logo"))
        Using Bmp As New Drawing.Bitmap(40, 20), Flux As New MemoryStream
            Bmp.Save(Flux, Drawing.Imaging.ImageFormat.Png)
            File.WriteAllBytes(Path.Combine(Dossier, "Logo", "CONFIG_MP_ENTETE_IMAGE.png"), Flux.ToArray())
        End Using
        SharedPath = Dossier & "\"
        Try
            SetConfigValeur("CONFIG_MP_MARGE_HAUT_TYPE", "3")
            SetConfigValeur("CONFIG_MP_ENTETE_IMAGE", "CONFIG_MP_ENTETE_IMAGE.png")
            Dim Fenetre As New frmConf_MiseEnPage
            Fenetre.Show()
            Assert.True(Fenetre.optENTETE_3.Checked)
            Assert.NotNull(Fenetre.ImgLogo.Image)
            Fenetre.Dispose()
        Finally
            SharedPath = Ancien
            Directory.Delete(Dossier, True)
        End Try
    End Sub

End Class
