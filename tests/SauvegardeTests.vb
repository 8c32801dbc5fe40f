Imports System.Reflection

' La sauvegarde et la restauration, l'historique, les mises à jour et l'importation e-commerce.
Public Class SauvegardeTests

    Private Const Prive As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Le remplaçant du serveur de mises à jour sur un port libre, réglé comme proxy des requêtes web
    ' du programme (ce que fait App.config).
    Private Function Serveur(ByVal Dossier As String, ByVal Version As String) As UpdateServer
        File.WriteAllText(Path.Combine(Dossier, "version.txt"), Version & vbLf & "PrileTor_Setup.exe" & vbLf & "<p>Notes</p>")
        File.WriteAllBytes(Path.Combine(Dossier, "PrileTor_Setup.exe"), New Byte() {77, 90})
        Dim Libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Libre.Start()
        Dim Port As Integer = CType(Libre.LocalEndpoint, Net.IPEndPoint).Port
        Libre.Stop()
        Dim Remplacant As New UpdateServer(Dossier, Port)
        Remplacant.Start(120)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
        Return Remplacant
    End Function

    ' Une sauvegarde (frmbackup, clsZip) de la base et du dossier partagé, nommés comme l'assistant
    ' les crée, puis un client et un fichier partagé changés, et la restauration les ramène.
    <Fact>
    Public Sub Sauvegarde_RestaureeSurDesDonneesChangees_LesRamene()
        Using Temporaire As New ConfigTemporaire("sauve")
            Dim Dossier As String = Temporaire.Dossier
            Assert.Equal("", New ClsConfigXML().CreerConfigXML())
            Dim Modele As String = BaseDeTest.Nouvelle()
            Directory.CreateDirectory(GetApplication_Data_Folder() & "Database")
            Directory.CreateDirectory(GetApplication_Data_Folder() & "Shared\Logo")
            ModDatabase.BDPath = GetApplication_Data_Folder() & "Database\basedonnee.mdb"
            ModDatabase.SharedPath = GetApplication_Data_Folder() & "Shared\"
            File.Copy(Modele, ModDatabase.BDPath)
            File.WriteAllText(ModDatabase.SharedPath & "Logo\logo.txt", "avant")
            Dim Client As New ClsClient
            Assert.True(Client.Ajouter("Dupont", "10 rue Avant", "1"))
            Dim Client_ID As String = Client.ClientEnCours.Client_ID

            Dim Fenetre As New frmbackup
            Fenetre.chkBackup.Checked = True
            Fenetre.chkBackupFichier.Checked = True
            Fenetre.txtDestination.Text = Dossier
            GetType(frmbackup).GetMethod("cmdSauvegarder_Click", Prive).Invoke(Fenetre, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal("Sauvegarde terminée !", Fenetre.lblAvancement.Text)
            Dim Zip As String = Assert.Single(Directory.GetFiles(Dossier, "*.zip"))

            Dim DB As New ClsDatabase
            DB.SQL = "UPDATE CLIENT SET CLIENT_Nom='Durand', CLIENT_Adresse='99 rue Après' WHERE CLIENT_ID=" & Client_ID
            DB.Execute()
            DB.Dispose()
            File.WriteAllText(ModDatabase.SharedPath & "Logo\logo.txt", "après")
            Assert.Equal("Durand", New ClsClient(Client_ID).ClientEnCours.Client_Nom)

            GetType(frmbackup).GetMethod("Restaurer", Prive).Invoke(Fenetre, New Object() {Zip})
            Fenetre.Dispose()
            Dim Relu As New ClsClient(Client_ID)
            Assert.Equal("Dupont", Relu.ClientEnCours.Client_Nom)
            Assert.Equal("10 rue Avant", Relu.ClientEnCours.Client_Adresse)
            Assert.Equal("avant", File.ReadAllText(ModDatabase.SharedPath & "Logo\logo.txt"))

            ' L'historique de la base restaurée : la sauvegarde, puis la restauration.
            Dim Historique As New frmHISTORIQUE_Gestion
            Historique.Init()
            Assert.Equal(3, Historique.TabHISTORIQUE.Rows)
            Assert.Equal("Création d'une sauvegarde", Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Nom"))
            Assert.Equal("Restauration d'une sauvegarde", Historique.TabHISTORIQUE.Item(2, "HISTORIQUE_Nom"))
            Historique.Dispose()
        End Using
    End Sub

    ' clsZip n'extrait rien hors du dossier de destination : ni "..\", ni un dossier voisin dont le
    ' nom commence comme le sien.
    <Fact>
    Public Sub Zip_NExtraitRienHorsDuDossier()
        Dim Dossier As String = Path.Combine(Path.GetTempPath(), "PrileTor-zip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dossier, "Sortie"))
        Try
            Dim Source As String = Path.Combine(Dossier, "source.txt")
            File.WriteAllText(Source, "contenu")
            Dim Archive As New clsZip(Path.Combine(Dossier, "archive.zip"), "secret")
            Archive.AddFile(Source, "Logo\dedans.txt")
            Archive.AddFile(Source, "..\dehors.txt")
            Archive.AddFile(Source, "..\Sortie2\voisin.txt")
            Archive.CreateZip()

            Call New clsZip(Path.Combine(Dossier, "archive.zip"), "secret").ExtractAll(Path.Combine(Dossier, "Sortie"))
            Assert.Equal("contenu", File.ReadAllText(Path.Combine(Dossier, "Sortie", "Logo", "dedans.txt")))
            Assert.False(File.Exists(Path.Combine(Dossier, "dehors.txt")))
            Assert.False(Directory.Exists(Path.Combine(Dossier, "Sortie2")))
        Finally
            Directory.Delete(Dossier, True)
        End Try
    End Sub

    ' Une facture créée par clsFact.Ajouter (la fenêtre de saisie validée, la fenêtre de sortie
    ' fermée) laisse dans l'historique son numéro, son tiers et ses montants, que frmHISTORIQUE_Gestion
    ' affiche et dont l'empreinte se vérifie ; une ligne changée après coup ne se vérifie plus.
    <Fact>
    Public Sub Historique_EnregistreLaCreationDUneFacture()
        BaseDeTest.Nouvelle()
        Dim Facture As New clsFact
        Assert.Empty(Piloter(Function(Fenetre)
                                 If TypeOf Fenetre Is frmFACT_Modifier Then
                                     Dim Saisie As frmFACT_Modifier = Fenetre
                                     Saisie.txtFact_Client_Nom.Text = "Boulangerie Martin"
                                     Saisie.chkCLIENT_Save.Checked = True
                                     Saisie.lblTot_HTBrut.Text = "100,00"
                                     Saisie.lblTot_HTnet.Text = "100,00"
                                     Saisie.lblTot_TVA.Text = "20,00"
                                     Saisie.lblTot_TTCBrut.Text = "120,00"
                                     Saisie.lblTot_TTCNet.Text = "120,00"
                                     Saisie.DialogResult = Windows.Forms.DialogResult.OK
                                 ElseIf TypeOf Fenetre Is frmFACT_Sortie Then
                                     Fenetre.DialogResult = Windows.Forms.DialogResult.Cancel
                                 Else
                                     Return False
                                 End If
                                 Return True
                             End Function, Sub() Assert.True(Facture.Ajouter())))

        Dim Historique As New frmHISTORIQUE_Gestion
        Historique.Init()
        Assert.Equal(2, Historique.TabHISTORIQUE.Rows)
        Assert.Equal(Facture.FactureEnCours.Fact_Num, Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Code"))
        Assert.StartsWith("Création d'une facture (Tiers : CLT", CStr(Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Nom")))
        Assert.EndsWith(" : Boulangerie Martin)", CStr(Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Nom")))
        Assert.Equal(100D, CDec(Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Montant_HT")))
        Assert.Equal(120D, CDec(Historique.TabHISTORIQUE.Item(1, "HISTORIQUE_Montant_TTC")))
        Historique.Dispose()

        Dim DB As New ClsDatabase
        DB.SQL = "SELECT HISTORIQUE_Date, HISTORIQUE_Code, HISTORIQUE_Nom, HISTORIQUE_Montant_HT, HISTORIQUE_Montant_TTC, HISTORIQUE_Hash FROM HISTORIQUE"
        DB.Reader()
        Assert.True(DB.Reader_Next())
        Dim Quand As Date = DB.Read("HISTORIQUE_Date")
        Dim Code As String = DB.Read("HISTORIQUE_Code")
        Dim Nom As String = DB.Read("HISTORIQUE_Nom")
        Dim Empreinte As String = DB.Read("HISTORIQUE_Hash")
        Assert.True(HistoriqueCheckHash(Quand, Code, Nom, DB.Read("HISTORIQUE_Montant_HT"), DB.Read("HISTORIQUE_Montant_TTC"), Empreinte))
        Assert.False(HistoriqueCheckHash(Quand, Code, Nom, 100D, 1200D, Empreinte))
        Assert.False(HistoriqueCheckHash(Quand.AddSeconds(1), Code, Nom, 100D, 120D, Empreinte))
        DB.Reader_Close()
        DB.Dispose()
    End Sub

    ' La vérification des mises à jour (ModUpdater.Web_Update au lancement, frmConf_Update) contre le
    ' remplaçant du serveur : même version, rien n'est proposé ; version plus récente, la mise à
    ' jour est proposée (le test répond non).
    <Fact>
    Public Sub MiseAJour_DistingueVersionAJourEtVersionPlusRecente()
        BaseDeTest.Nouvelle()
        Dim Dossier As String = Path.Combine(Path.GetTempPath(), "PrileTor-maj-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dossier)
        Dim Proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Dim Remplacant As UpdateServer = Serveur(Dossier, Application_Version)
        ' Les messages reçoivent Non ; aucune autre fenêtre n'est menée.
        Dim Aucune As Func(Of Windows.Forms.Form, Boolean) = Function(Fenetre) False
        Try
            Dim Messages As List(Of String) = Piloter(Aucune, Sub()
                                                                  Assert.True(Ping("exemple-editions.example", 80))
                                                                  Assert.False(Web_Update(False))
                                                              End Sub, Windows.Forms.DialogResult.No)
            Assert.Empty(Messages)

            File.WriteAllText(Path.Combine(Dossier, "version.txt"), "99.0.0.0" & vbLf & "PrileTor_Setup.exe" & vbLf & "<p>Notes</p>")
            Messages = Piloter(Aucune, Sub() Assert.False(Web_Update(False)), Windows.Forms.DialogResult.No)
            Assert.Equal("Une mise à jour est disponible du logiciel, souhaitez-vous le mettre à jour ?", Assert.Single(Messages))

            Piloter(Aucune, Sub()
                                Dim Reglage As New frmConf_Update
                                Reglage.Show()
                                Assert.Equal("Version installée : " & Application_Version, Reglage.lblVersion_PC.Text)
                                Assert.Equal("Version disponible : 99.0.0.0", Reglage.lblVersion_Web.Text)
                                Reglage.Dispose()
                            End Sub, Windows.Forms.DialogResult.No)
        Finally
            Remplacant.Stop()
            Net.WebRequest.DefaultWebProxy = Proxy
            Directory.Delete(Dossier, True)
        End Try
    End Sub

    ' L'importation des commandes du site (clsFact.Ecommerce_Synchroniser, comme le menu) lit le
    ' fichier des commandes, puis ModLicence.IsSerial_Ecommerce refuse sans le serveur de l'éditeur :
    ' le rapport le dit, la fenêtre attend qu'on la ferme, et aucune facture n'est créée.
    <Fact>
    Public Sub Ecommerce_ImportationRefuseeSansLicence()
        BaseDeTest.Nouvelle()
        Dim Dossier As String = Path.Combine(Path.GetTempPath(), "PrileTor-ecommerce-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dossier)
        Dim Commandes As String = Path.Combine(Dossier, "commandes.xml")
        File.WriteAllText(Commandes, "<root email=""boutique@exemple.fr""><factures><facture commande=""C1""><entete /></facture></factures></root>")
        SetConfigValeur("CONF_ECOMMERCE_URL_XML", New Uri(Commandes).AbsoluteUri)
        Dim Proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Dim Remplacant As UpdateServer = Serveur(Dossier, Application_Version)
        Dim Rapport As String = Nothing
        Try
            ' La fenêtre de suivi est reprise à chaque tic, jusqu'à ce que l'importation la laisse fermer.
            Assert.Empty(Piloter(Function(Fenetre)
                                     Dim Suivi = TryCast(Fenetre, frmEcommerce_Synchroniser)
                                     If Suivi Is Nothing OrElse Not Suivi.cmdAnnuler.Enabled Then Return False
                                     Rapport = Suivi.txtRapport.Text
                                     Suivi.Close()
                                     Return True
                                 End Function, Sub() Call New clsFact().Ecommerce_Synchroniser()))
        Finally
            Remplacant.Stop()
            Net.WebRequest.DefaultWebProxy = Proxy
            Directory.Delete(Dossier, True)
        End Try
        Assert.Contains("Lecture du fichier XML...", Rapport)
        Assert.Contains("Email de licence invalide ou expiré ou problème technique", Rapport)
        Dim DB As New ClsDatabase
        DB.SQL = "SELECT COUNT(*) FROM FACT"
        DB.Reader()
        Assert.True(DB.Reader_Next())
        Assert.Equal(0, CInt(DB.Read(0)))
        DB.Reader_Close()
        DB.Dispose()
    End Sub

    ' Le démarrage (ModDemarrage.Sauvegarde_Echue) sauvegarde dans la destination de frmbackup une
    ' fois la périodicité (hebdomadaire, celle de la configuration neuve) écoulée depuis la
    ' dernière sauvegarde, et pas avant ; la sauvegarde faite devient la dernière.
    <Fact>
    Public Sub SauvegardeAuDemarrage_SeulementALEcheance()
        Using Temporaire As New ConfigTemporaire("auto")
            Dim Dossier As String = Temporaire.Dossier
            Dim Config As New ClsConfigXML
            Assert.Equal("", Config.CreerConfigXML())
            BaseDeTest.Nouvelle()
            ModDatabase.SharedPath = Directory.CreateDirectory(Path.Combine(Dossier, "Shared")).FullName & "\"
            Config.SetValue("backup", "destination", Dossier)
            Dim Demarrer = Sub(Derniere As Date)
                               Config.SetValue("backup", "lastbackup", FormatDate(Derniere))
                               Assert.Empty(Piloter(Function(F) False, Sub() Sauvegarde_Echue()))
                           End Sub

            Demarrer(Today.AddDays(-6))
            Assert.Empty(Directory.GetFiles(Dossier, "*.zip"))
            Demarrer(Today.AddDays(-7))
            Assert.Single(Directory.GetFiles(Dossier, "*.zip"))
            Assert.Equal(FormatDate(Today), Config.GetValue("backup", "lastbackup"))
        End Using
    End Sub

End Class
