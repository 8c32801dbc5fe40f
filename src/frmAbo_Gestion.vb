' Lists the client or supplier subscriptions, picked by two option buttons, in the TabAbo grid
' with an expiry state taken from each subscription's latest detail date. ChargeTab rebuilds the
' grid from a grouped SQL query. It runs on form load, when the option changes, and after a
' successful add, change or delete through clsAbo. The print, PDF and Excel buttons pass the grid
' and a title based on the chosen option to clsFlexExport. The column index fields are shared by
' the loader and by the actions that read the selected ABO_ID.
Imports C1.C1Excel
Imports C1.Win.C1SuperTooltip
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic

Public Class frmAbo_Gestion
    Private Sub Opt_Tiers_Client_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_Tiers_Frs.CheckedChanged, Opt_Tiers_Client.CheckedChanged
        ' Changes raised while the form is hidden do not query, and Load fills the grid itself.
        ' Switching options raises this handler for both buttons, so the grid is rebuilt twice,
        ' each time from scratch.
        If Me.Visible = False Then Exit Sub
        ChargeTab()
    End Sub

    ' ===================================================================
    ' Procedure d'initialisation de la grille
    ' ===================================================================
    Private Sub ChargeTab()

        ' Déclarations des variables
        Dim Db As ClsDatabase
        Dim Ligne As Integer
        Dim strError As String = ""

        ' Instanciation des objets
        Db = New ClsDatabase(strError)

        ' Initialisation du tableau
        TabAbo.Rows = 1

        ' Requete SQL de lecture
        Db.SQL = "SELECT ABO.ABO_ID, ABO.ABO_Libelle, MAX(ABODet.ABODEt_Date) AS LASTDATE FROM ABO, ABODet "
        ' The inner join drops any subscription without at least one ABODet row, so it never
        ' appears in the grid.
        Db.SQL &= "WHERE ABO.ABO_ID=ABODet.ABO_ID "
        ' Tiers_Type 0 matches the client option and 1 the supplier option, the same split used by
        ' Ajouter and Modifier.
        If Opt_Tiers_Client.Checked = True Then
            Db.SQL &= "AND ABO.Tiers_Type=0 "
        Else
            Db.SQL &= "AND ABO.Tiers_Type=1 "

        End If
        ' One row per subscription, most recent last detail date first.
        Db.SQL &= "GROUP BY ABO.ABO_ID, ABO.ABO_Libelle ORDER BY MAX(ABODet.ABODEt_Date) Desc"

        ' Execution de la requete SQL
        Db.Reader()

        ' Chargement du tableau
        TabAbo.BeginInit()
        Do While Db.Reader_Next

            ' Row 0 is the header, so the first record lands at row 1; after two records Rows is
            ' 3.
            Ligne = TabAbo.Rows
            TabAbo.Rows += 1

            TabAbo(Ligne, Col_ABO_ID) = Db.Read("ABO_ID")
            TabAbo(Ligne, Col_Libelle) = Db.Read("ABO_Libelle")
            ' Both values go through ModDate.FaireDate before comparing. Only a strictly later
            ' last date shows "Expire le"; an equal or earlier one shows "Expiré" in red.
            If ModDate.FaireDate(Db.Read("LASTDATE")) > ModDate.FaireDate(Now) Then
                TabAbo(Ligne, Col_Etat) = "Expire le " & ModDate.FormatDate(Db.Read("LASTDATE"))
            Else
                TabAbo(Ligne, Col_Etat) = "Expiré"
                TabAbo.Cell(CellPropertySettings.flexcpForeColor, Ligne, Col_Etat) = System.Drawing.Color.Red
            End If

        Loop
        ' EndInit closes the BeginInit batch so the grid redraws once after all rows are added.
        TabAbo.EndInit()
        Db.Reader_Close()
        Db.Dispose()
        Db = Nothing
    End Sub

    ' ===================================================================
    ' Procedures principales
    ' ===================================================================
    Dim Col_ABO_ID As Integer = 0
    ''' <summary>
    ''' Col_ABO_ID is column 0; CmdReferenceSupprimer_Click and ABO_Modifier read the id from it, so
    ''' these positions must match the loader.
    ''' </summary>
    Dim Col_Libelle As Integer = 1
    Dim Col_Etat As Integer = 2
    Private Sub frmAbo_Gestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ChargeTab()
    End Sub

    Private Sub cmdFermer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Load

    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub

    ''' <summary>
    ''' The print, PDF and Excel handlers differ only in the clsFlexExport method called. Each
    ''' exports the grid as last loaded, with the title naming the option checked at click time.
    ''' </summary>
    Private Sub cmdImprimer_Click(ByVal sender As System.Object) Handles cmdImprimer.Click

        Dim objPrt As clsFlexExport

        ' Instanciation des objets
        objPrt = New clsFlexExport

        ' Initialisation de l'export
        objPrt.Tableau = TabAbo
        objPrt.Titre = "Liste des Abonnements " & IIf(Opt_Tiers_Client.Checked, "clients", "fournisseurs")

        ' Impression du tableau
        objPrt.Imprimer()

        ' Liberation des objets
        objPrt = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click

        Dim objPrt As clsFlexExport

        ' Instanciation des objets
        objPrt = New clsFlexExport

        ' Initialisation de l'export
        objPrt.Tableau = TabAbo
        objPrt.Titre = "Liste des Abonnements " & IIf(Opt_Tiers_Client.Checked, "clients", "fournisseurs")

        ' Export du tableau
        objPrt.Pdf()

        ' Liberation des objets
        objPrt = Nothing
    End Sub


    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim objPrt As clsFlexExport

        ' Instanciation des objets
        objPrt = New clsFlexExport

        ' Initialisation de l'export
        objPrt.Tableau = TabAbo
        objPrt.Titre = "Liste des Abonnements " & IIf(Opt_Tiers_Client.Checked, "clients", "fournisseurs")

        ' Export du tableau
        objPrt.Excel()

        ' Liberation des objets
        objPrt = Nothing
    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load

    End Sub

    ''' <summary>
    ''' A current row below 1 means the header or no selection, so nothing is deleted. The grid
    ''' reloads only when Supprimer reports success.
    ''' </summary>
    Private Sub CmdReferenceSupprimer_Click(ByVal sender As System.Object) Handles CmdReferenceSupprimer.Click

        ' Declaration des variables
        Dim Abo As clsAbo

        ' Test ligne courante
        If TabAbo.Row() < 1 Then Exit Sub

        ' Instanciation des objets
        Abo = New clsAbo

        ' Si reussite
        If Abo.Supprimer(TabAbo.Item(TabAbo.Row(), Col_ABO_ID)) = True Then

            ' On recharge la liste
            ChargeTab()
        End If

        ' Liberation des objets
        Abo = Nothing
    End Sub

    Private Sub CmdReferenceAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceAjouter.Load

    End Sub

    ''' <summary>
    ''' The new subscription gets the tiers type of the checked option, so it shows in the reloaded
    ''' list.
    ''' </summary>
    Private Sub CmdReferenceAjouter_Click(ByVal sender As System.Object) Handles CmdReferenceAjouter.Click
        Dim obj As clsAbo

        ' Instanciation
        obj = New clsAbo

        ' Ajout de la reference

        If obj.Ajouter(IIf(Opt_Tiers_Client.Checked, clsAbo.eABO_Tiers_Type.Client, clsAbo.eABO_Tiers_Type.Fournisseur)) = True Then
            ' On recharge la liste
            ChargeTab()
        End If

        ' Liberation des objets
        obj = Nothing
    End Sub

    Private Sub cmdFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFermer.Click
        Me.Close()
    End Sub

    Private Sub cmdModifier_Load(sender As Object, e As EventArgs) Handles cmdModifier.Load

    End Sub
    Private Sub cmdModifier_Click(sender As Object) Handles cmdModifier.Click
        ABO_Modifier()
    End Sub

    ''' <summary>
    ''' Shared by the Modifier button and grid double-click. It passes the selected ABO_ID and the
    ''' current tiers type, skips header or empty selections, and reloads only on success.
    ''' </summary>
    Private Sub ABO_Modifier()

        Dim obj As clsAbo

        ' Test ligne courante
        If TabAbo.Row() < 1 Then Exit Sub

        ' Instanciation
        obj = New clsAbo

        ' Modification de l'abonnement
        If obj.Modifier(TabAbo.Item(TabAbo.Row, Col_ABO_ID), IIf(Opt_Tiers_Client.Checked, clsAbo.eABO_Tiers_Type.Client, clsAbo.eABO_Tiers_Type.Fournisseur)) = True Then

            ' On recharge la liste
            ChargeTab()
        End If

        ' Liberation des objets
        obj = Nothing
    End Sub

    Private Sub TabAbo_Click(sender As Object, e As EventArgs) Handles TabAbo.Click

    End Sub

    ''' <summary>
    ''' Double-clicking the header leaves the current row below 1, so ABO_Modifier returns without
    ''' opening anything.
    ''' </summary>
    Private Sub TabAbo_DoubleClick(sender As Object, e As EventArgs) Handles TabAbo.DoubleClick
        ABO_Modifier()
    End Sub
End Class
