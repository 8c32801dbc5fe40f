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

        ' Sauvegarde automatique (frmbackup) quand sa périodicité est écoulée.
        Sauvegarde_Echue()

        ' Alertes de règlement en retard au lancement (frmConf_Regl_Alerte).
        If GetConfigValeur("REGLEMENT_ALERTE") = "1" Then Call New clsRegl().REGL_Alerte(False)
        ' Echéances d'abonnements à facturer : la fenêtre ne s'ouvre que s'il y en a.
        Call New clsAbo().AfficheEcheance(False)
        ' Mises à jour (frmConf_Update) et liaison e-commerce (frmConf_Ecommerce) au lancement.
        If GetConfigValeur("MAJ_IS") = "1" Then Web_Update(False)
        If GetConfigValeur("CONF_ECOMMERCE") = "1" Then Call New clsFact().Ecommerce_Synchroniser()

        Application.Run(New frmPrincipal)
    End Sub

    ''' <summary>
    ''' Sauvegarde automatique : quand les sauvegardes sont activées sur ce poste (frmbackup) et que
    ''' la périodicité est écoulée depuis la dernière (lastbackup, jj/mm/aaaa), la sauvegarde est
    ''' faite comme par le bouton Sauvegarder de frmbackup, avec ses réglages.
    ''' </summary>
    Public Sub Sauvegarde_Echue()
        Dim Config As New ClsConfigXML
        Dim Derniere As String = Config.GetValue("backup", "lastbackup")
        Dim Echeance As Date = Date.MinValue
        If ModDate.iSDate(Derniere) Then Echeance = Date.ParseExact(Derniere, "d/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        Select Case Config.GetValue("backup", "periode")
            Case "Journalière" : Echeance = Echeance.AddDays(1)
            Case "Hebdomadaire" : Echeance = Echeance.AddDays(7)
            Case "Mensuelle" : Echeance = Echeance.AddMonths(1)
            Case Else : Exit Sub
        End Select
        If Config.GetValue("backup", "isbackup") <> "1" OrElse Echeance > Date.Today Then Exit Sub

        Dim Sauvegarde As New frmbackup
        Sauvegarde.Show()
        Sauvegarde.cmdSauvegarder.PerformClick()
        Sauvegarde.Dispose()
    End Sub

End Module
