''' <summary>
''' La fenêtre principale : un menu dont chaque entrée ouvre un travail par les classes et les
''' formulaires du programme.
''' </summary>
Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private MenuPrincipal As New MenuStrip

    Public Sub New()
        Me.Text = "PrileTor"
        Me.Size = New Size(1200, 700)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Maximized
        Me.Controls.Add(MenuPrincipal)
        Me.MainMenuStrip = MenuPrincipal

        Dim Fichier As ToolStripMenuItem = Rubrique("Fichier")
        Entree(Fichier, "Sauvegarde et restauration", Sub() Afficher(New frmbackup))
        Entree(Fichier, "Historique", Sub()
                                          Dim Fenetre As New frmHISTORIQUE_Gestion
                                          Fenetre.Init()
                                          Afficher(Fenetre)
                                      End Sub)
        Entree(Fichier, "Quitter", Sub() Me.Close())

        Dim Parametres As ToolStripMenuItem = Rubrique("Paramètres", ClsUtilisateur.eDroits.Configuration)
        Entree(Parametres, "Utilisateurs", Sub() UtilisateurEncours.Afficher(), ClsUtilisateur.eDroits.Utilisateurs)
        Entree(Parametres, "Société", Sub() Afficher(New frmConf_SocInfo))
        Entree(Parametres, "Mise en page", Sub() Afficher(New frmConf_MiseEnPage))
        Entree(Parametres, "Taux de TVA", Sub() Call New clsTVA().Afficher())
        Entree(Parametres, "Alertes de règlement", Sub() Call New clsRegl().CONF_REGL_Alerte())
        Entree(Parametres, "Commerce électronique", Sub() Afficher(New frmConf_Ecommerce))
        Entree(Parametres, "Mises à jour", Sub() Afficher(New frmConf_Update))

        Dim Listes As ToolStripMenuItem = Rubrique("Listes", ClsUtilisateur.eDroits.Configuration)
        Entree(Listes, "Unités", Sub() Call New clsUnite().Afficher())
        Entree(Listes, "Banques", Sub() Call New clsBanque().Afficher())
        Entree(Listes, "Modes de règlement", Sub() Afficher(New frmModeReglement_Gestion))
        Entree(Listes, "Types de clients", Sub() Call New clsClient_Type().Afficher())
        Entree(Listes, "Types de projets", Sub() PROJET_TYPE_Selectionner(-1))
        Entree(Listes, "Familles d'articles", Sub() Call New clsArt_Fam().Selectionner(""))

        Dim Clients As ToolStripMenuItem = Rubrique("Clients", ClsUtilisateur.eDroits.Clients)
        Entree(Clients, "Rechercher", Sub()
                                          Dim Client As New ClsClient
                                          If Not Client.SelectionnerClient() Then Exit Sub
                                          If Client.ClientEnCours.Client_Commentaire_Afficher Then
                                              Dim Fenetre As New frmClient_Commentaire_Afficher
                                              Fenetre.Init(Client.ClientEnCours)
                                              Afficher(Fenetre)
                                          End If
                                          Client.Modifier(Client.ClientEnCours.Client_ID)
                                      End Sub)
        Entree(Clients, "Ajouter", Sub() Call New ClsClient().Ajouter())
        Entree(Clients, "Supprimer", Sub()
                                         Dim Client As New ClsClient
                                         If Client.SelectionnerClient() Then Client.Supprimer(Client.ClientEnCours.Client_ID)
                                     End Sub)
        Entree(Clients, "Imprimer une fiche", Sub()
                                                  Dim Client As New ClsClient
                                                  If Client.SelectionnerClient() Then Client.Imprimer(Client.ClientEnCours.Client_ID)
                                              End Sub)
        Entree(Clients, "Importer", Sub() Call New ClsClient().Importer())
        Entree(Clients, "Exporter (.xls)", Sub() Call New ClsClient().CLT_Exporter_XLS())

        Dim Fournisseurs As ToolStripMenuItem = Rubrique("Fournisseurs", ClsUtilisateur.eDroits.Fournisseurs)
        Entree(Fournisseurs, "Rechercher", Sub()
                                               Dim Fournisseur As New clsFrs
                                               If Fournisseur.SelectionnerFRS() Then Fournisseur.Modifier(Fournisseur.FrsEnCours.Frs_ID)
                                           End Sub)
        Entree(Fournisseurs, "Ajouter", Sub() Call New clsFrs().Ajouter())
        Entree(Fournisseurs, "Supprimer", Sub()
                                              Dim Fournisseur As New clsFrs
                                              If Fournisseur.SelectionnerFRS() Then Fournisseur.Supprimer(Fournisseur.FrsEnCours.Frs_ID)
                                          End Sub)
        Entree(Fournisseurs, "Imprimer une fiche", Sub()
                                                       Dim Fournisseur As New clsFrs
                                                       If Fournisseur.SelectionnerFRS() Then Fournisseur.Imprimer(Fournisseur.FrsEnCours.Frs_ID)
                                                   End Sub)
        Entree(Fournisseurs, "Factures fournisseurs", Sub() Call New clsFRS_Fact().AfficherFacture())

        Dim Articles As ToolStripMenuItem = Rubrique("Articles", ClsUtilisateur.eDroits.Articles)
        Entree(Articles, "Rechercher", Sub() Call New clsArt().Selectionner())
        Entree(Articles, "Ajouter", Sub() Call New clsArt().Ajouter())
        Entree(Articles, "Imprimer une fiche", Sub()
                                                   Dim Article As New clsArt
                                                   If Article.Selectionner() Then Article.Imprimer(Article.Art.Art_ID)
                                               End Sub)
        Entree(Articles, "Importer", Sub() Call New clsArt().Importer())
        Entree(Articles, "Stock", Sub() Call New clsArt().Stock_Afficher())
        Entree(Articles, "Entrées de stock", Sub() Call New clsArt().ART_Stock_Entree_Gestion())

        Dim Devis As ToolStripMenuItem = Rubrique("Devis", ClsUtilisateur.eDroits.Devis)
        Entree(Devis, "Nouveau devis", Sub() Call New clsDevis().Ajouter())
        Entree(Devis, "Ouvrir un devis", Sub()
                                             Dim DEVIS_ID As String = Devis_Choisir("Ouvrir un devis")
                                             If DEVIS_ID <> "" Then Call New clsDevis().Modifier(DEVIS_ID)
                                         End Sub)
        Entree(Devis, "Transférer un devis en facture", Sub()
                                                            Dim DEVIS_ID As String = Devis_Choisir("Transférer un devis en facture")
                                                            If DEVIS_ID = "" Then Exit Sub
                                                            Dim Facture As New clsFact
                                                            Dim FACT_ID As String = Facture.TransfertDevis(DEVIS_ID)
                                                            If FACT_ID <> "0" Then Facture.AfficheAction(FACT_ID)
                                                        End Sub)
        Entree(Devis, "Supprimer un devis", Sub()
                                                Dim DEVIS_ID As String = Devis_Choisir("Supprimer un devis")
                                                If DEVIS_ID <> "" Then Call New clsDevis().Supprimer(DEVIS_ID)
                                            End Sub)

        Dim Factures As ToolStripMenuItem = Rubrique("Factures", ClsUtilisateur.eDroits.Facturation)
        Entree(Factures, "Nouvelle facture ou avoir", Sub() Call New clsFact().Ajouter())
        Entree(Factures, "Ouvrir une facture", Sub()
                                                   Dim Facture As New clsFact
                                                   If Facture.SelectionnerFacture() Then Facture.Modifier(Facture.FactureEnCours.Fact_ID)
                                               End Sub)
        Entree(Factures, "Supprimer une facture", Sub()
                                                      Dim Facture As New clsFact
                                                      If Facture.SelectionnerFacture() Then Facture.Supprimer(Facture.FactureEnCours.Fact_ID)
                                                  End Sub)

        Dim Reglements As ToolStripMenuItem = Rubrique("Règlements", ClsUtilisateur.eDroits.Règlements)
        Entree(Reglements, "Règlement client", Sub() Call New clsRegl().AjouterReglementClient())
        Entree(Reglements, "Règlement fournisseur", Sub() Call New clsRegl().AjouterReglementFrs())
        Entree(Reglements, "Autre règlement", Sub() Call New clsRegl().AjouterReglementDivers())
        Entree(Reglements, "Modifier un autre règlement", Sub()
                                                              Dim REGL_ID As String = ReglDivers_Choisir("Modifier un autre règlement")
                                                              If REGL_ID <> "" Then Call New clsRegl().Modifier(REGL_ID)
                                                          End Sub)
        Entree(Reglements, "Historique client", Sub() Call New clsRegl().HistoriqueClient())
        Entree(Reglements, "Historique fournisseur", Sub() Call New clsRegl().HistoriqueFrs())
        Entree(Reglements, "Relevé client", Sub()
                                                Dim Fenetre As New FrmRegl_Clt_Releve
                                                Fenetre.Init()
                                                Afficher(Fenetre)
                                            End Sub)
        Entree(Reglements, "Prévisionnel", Sub()
                                               Dim Fenetre As New frmREGL_Previsionnel
                                               Fenetre.Init()
                                               Afficher(Fenetre)
                                           End Sub)
        Entree(Reglements, "Alertes", Sub() Call New clsRegl().REGL_Alerte(True))

        Dim Abonnements As ToolStripMenuItem = Rubrique("Abonnements", ClsUtilisateur.eDroits.Facturation)
        Entree(Abonnements, "Abonnements clients", Sub() Call New clsAbo().Afficher(clsAbo.eABO_Tiers_Type.Client))
        Entree(Abonnements, "Abonnements fournisseurs", Sub() Call New clsAbo().Afficher(clsAbo.eABO_Tiers_Type.Fournisseur))
        Entree(Abonnements, "Echéances", Sub() Call New clsAbo().AfficheEcheance(True))

        Dim Statistiques As ToolStripMenuItem = Rubrique("Statistiques", ClsUtilisateur.eDroits.Statistiques)
        Entree(Statistiques, "Par article", Sub() Afficher(New frmStats_Art))
        Entree(Statistiques, "Par article et client", Sub() Afficher(New frmStats_Art_Clt))
        Entree(Statistiques, "Par famille", Sub() Afficher(New frmStats_Art_Fam))
        Entree(Statistiques, "Par client", Sub() Afficher(New frmStats_Client))
        Entree(Statistiques, "Par fournisseur", Sub() Afficher(New frmStats_Frs))
        Entree(Statistiques, "TVA", Sub() Afficher(New frmStats_Tva))
        Entree(Statistiques, "Evolution du chiffre d'affaires", Sub() Afficher(New frmStats_Evolution_CA))
        Entree(Statistiques, "Comparatif du chiffre d'affaires", Sub() Afficher(New frmSTATS_CA_Comparatif))
        Entree(Statistiques, "Par type de projet", Sub() Afficher(New frmPROJET_TYPE_Stats))
        Entree(Statistiques, "Détail des factures du mois", Sub()
                                                                Dim Debut As New Date(Now.Year, Now.Month, 1)
                                                                Dim Fin As Date = Debut.AddMonths(1).AddDays(-1)
                                                                Dim Detail As New clsStats_Detail("SELECT FACT_Num, FACT_Date, CLIENT_Nom, FACT_PIED_Montant FROM FACT, FACT_PIED WHERE FACT.FACT_ID=FACT_PIED.FACT_ID AND FACT_PIED_Type='TOTALHTNET' AND YEAR(FACT_Date)=YEAR(NOW()) AND MONTH(FACT_Date)=MONTH(NOW()) ORDER BY FACT_Date, FACT_Num", "Détail des factures", Debut, Fin)
                                                                Detail.Add("FACT_Num", "Numéro", clsStats_Detail.eFormat.Chaines)
                                                                Detail.Add("FACT_Date", "Date", clsStats_Detail.eFormat.Dates)
                                                                Detail.Add("CLIENT_Nom", "Client", clsStats_Detail.eFormat.Chaines)
                                                                Detail.Add("FACT_PIED_Montant", "Montant HT", clsStats_Detail.eFormat.Nombres)
                                                                Detail.Afficher()
                                                            End Sub)

        Dim Outils As ToolStripMenuItem = Rubrique("Outils", ClsUtilisateur.eDroits.Facturation)
        Entree(Outils, "Importer les commandes du site", Sub() Call New clsFact().Ecommerce_Synchroniser())

        Dim Aide As ToolStripMenuItem = Rubrique("?")
        Entree(Aide, "A propos", Sub() Afficher(New frmAbout))
    End Sub

    ''' <summary>
    ''' Une rubrique du menu : ses entrées demandent ce droit à l'utilisateur connecté (-1 : aucun).
    ''' </summary>
    Private Function Rubrique(ByVal Texte As String, Optional ByVal Droit As Integer = -1) As ToolStripMenuItem
        Dim Item As New ToolStripMenuItem(Texte)
        Item.Tag = Droit
        MenuPrincipal.Items.Add(Item)
        Return Item
    End Function

    Private Sub Entree(ByVal Parent As ToolStripMenuItem, ByVal Texte As String, ByVal Action As Action, Optional ByVal Droit As Integer = -1)
        Dim Item As New ToolStripMenuItem(Texte)
        If Droit = -1 Then Droit = Parent.Tag
        AddHandler Item.Click, Sub()
                                   If Droit = -1 OrElse UtilisateurEncours.CheckDroit(Droit) Then
                                       Action()
                                   Else
                                       MsgBox("Vous n'avez pas le droit d'accéder à cette rubrique !", MsgBoxStyle.Critical)
                                   End If
                               End Sub
        Parent.DropDownItems.Add(Item)
    End Sub

    Private Sub Afficher(ByVal Fenetre As Form)
        Fenetre.ShowDialog()
        Fenetre.Dispose()
    End Sub

    ''' <summary>
    ''' Demande le numéro d'un devis (le dernier devis est proposé) et rend son identifiant, ou ""
    ''' si l'on annule ou si le numéro ne correspond à aucun devis.
    ''' </summary>
    Private Function Devis_Choisir(ByVal Titre As String) As String
        Return Choisir("Numéro du devis :", Titre, "SELECT TOP 1 DEVIS_Num FROM DEVIS ORDER BY DEVIS_ID DESC", "SELECT DEVIS_ID FROM DEVIS WHERE DEVIS_Num=?", "Le devis ")
    End Function

    ''' <summary>
    ''' Demande le libellé d'un autre règlement (tiers Divers ; celui du dernier est proposé) et rend
    ''' l'identifiant du dernier qui le porte, ou "" si l'on annule ou si aucun ne le porte.
    ''' </summary>
    Private Function ReglDivers_Choisir(ByVal Titre As String) As String
        Return Choisir("Libellé du règlement :", Titre, "SELECT TOP 1 REGL_Libelle FROM REGL, REGLDet WHERE REGL.REGL_ID=REGLDet.REGL_ID AND TIERS_Type=? ORDER BY REGL.REGL_ID DESC", "SELECT TOP 1 REGL.REGL_ID FROM REGL, REGLDet WHERE REGL.REGL_ID=REGLDet.REGL_ID AND TIERS_Type=? AND REGL_Libelle=? ORDER BY REGL.REGL_ID DESC", "Le règlement ", CInt(clsRegl.eReglDet_Tiers_Type.Divers))
    End Function

    ''' <summary>
    ''' Demande Question (la valeur que SQL_Dernier lit est proposée) et rend ce que SQL_Choisi lit
    ''' pour la réponse, ou "" si l'on annule ou si rien n'y correspond. Les marqueurs ? des deux SQL
    ''' reçoivent Valeurs, puis, dans SQL_Choisi, la réponse.
    ''' </summary>
    Private Function Choisir(ByVal Question As String, ByVal Titre As String, ByVal SQL_Dernier As String, ByVal SQL_Choisi As String, ByVal Absent As String, ByVal ParamArray Valeurs() As Object) As String
        Dim DB As New ClsDatabase
        Dim Num As String = ""
        Dim ID As String = ""

        DB.SQL = SQL_Dernier
        For Each Valeur As Object In Valeurs : DB.Parametre(Valeur) : Next
        DB.Reader()
        If DB.Reader_Next Then Num = DB.Read(0)
        DB.Reader_Close()

        Num = InputBox(Question, Titre, Num)
        If Num <> "" Then
            DB.SQL = SQL_Choisi
            For Each Valeur As Object In Valeurs : DB.Parametre(Valeur) : Next
            DB.Parametre(Num)
            DB.Reader()
            If DB.Reader_Next Then ID = DB.Read(0)
            DB.Reader_Close()
            If ID = "" Then MsgBox(Absent & Num & " n'existe pas !")
        End If
        DB.Dispose()
        Return ID
    End Function

End Class
