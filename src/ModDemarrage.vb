Imports System.IO

''' <summary>
''' Démarrage du programme : licence, configuration (assistant de premier lancement), paramètres,
''' identification, puis la fenêtre principale.
''' </summary>
Module ModDemarrage

    ' Les écrans de licence et l'identification quittent par Application.ExitThread.
    Private Quitte As Boolean = False

    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadExit, Sub() Quitte = True

        If Not CheckRegistration01() OrElse Quitte Then Exit Sub

        Dim Config As New ClsConfigXML
        If Not File.Exists(GetApplication_Configuration_File()) OrElse Config.GetValue("firstlaunch", "IsFirstLaunch") <> "non" Then
            Dim Assistant As New FrmPremier_Lance_01_Accueil
            If Assistant.ShowDialog() <> DialogResult.OK OrElse Quitte Then Exit Sub
            Assistant.Dispose()
        End If
        BDPath = Config.GetValue("database", "DBPath")
        SharedPath = Config.GetValue("shared", "SharedPath")

        Dim DB As New ClsDatabase
        ChargeConfigValeur(DB)
        DB.Dispose()

        UtilisateurEncours.Identification()
        If Quitte Then Exit Sub

        ' Alertes de règlement en retard au lancement (frmConf_Regl_Alerte).
        If GetConfigValeur("REGLEMENT_ALERTE") = "1" Then Call New clsRegl().REGL_Alerte(False)
        ' Echéances d'abonnements à facturer : la fenêtre ne s'ouvre que s'il y en a.
        Call New clsAbo().AfficheEcheance(False)
        ' Mises à jour (frmConf_Update) et liaison e-commerce (frmConf_Ecommerce) au lancement.
        If GetConfigValeur("MAJ_IS") = "1" Then Web_Update(False)
        If GetConfigValeur("CONF_ECOMMERCE") = "1" Then Call New clsFact().Ecommerce_Synchroniser()

        Application.Run(New frmPrincipal)
    End Sub

End Module
