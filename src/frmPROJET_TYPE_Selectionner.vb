Imports C1.Win.C1FlexGrid

''' <summary>
''' The caller reads DialogResult: OK means a row is chosen, Retry means all types (cmdTous), Abort
''' means none (cmdSelectionner_Aucun), Cancel means the dialog was dismissed.
''' </summary>
Public Class frmPROJET_TYPE_Selectionner

#Region "Déclaration variable global et constante."
    'Tableau la liste des projet recherchés
    Public ColPROJET_TYPE_ID As Integer = 0
    ''' <summary>
    ''' These indexes must stay within the grid's two columns; AllarexLoupe1 is set to column 1 in
    ''' the designer.
    ''' </summary>
    Public ColPROJET_TYPE_Nom As Integer = 1

#End Region

    ''' <summary>
    ''' Initialise l'interface de sélection des types de projets dans la base de données.
    ''' </summary>
    ''' <param name="PROJET_TYPE_ID">ID du type de projet à sélectionner par défaut.</param>
    ''' <param name="AddTous">Afficher le bouton Tous.</param>
    ''' <param name="AddAucun">Afficher le bouton Aucun.</param>
    Public Sub Init(ByVal PROJET_TYPE_ID As Integer, Optional ByVal AddTous As Boolean = False, Optional ByVal AddAucun As Boolean = False)

        ' Both buttons are hidden unless the caller asks for them, so Retry and Abort come back
        ' only when allowed.
        cmdTous.Visible = AddTous
        cmdSelectionner_Aucun.Visible = AddAucun

        'Remplir la liste des types de projets.
        Actualiser()

        'Seléctionner le projet_TYPE sur base de son ID
        FlexGrid_Selectionner(TabPROJET_TYPE, ColPROJET_TYPE_ID, PROJET_TYPE_ID)

    End Sub

#Region "Opérations de base de données. (Ajouter, modifier, supprimer)"

    ''' <summary>
    ''' Actualise la liste des types de projets disponibles dans la base de données.
    ''' </summary>
    Public Sub Actualiser()
        Me.Cursor = Cursors.WaitCursor

        Dim ErreurMessage As String = ""
        Dim Database As ClsDatabase = New ClsDatabase(ErreurMessage)
        Dim i As Integer = 0

        'Nettoye le tableau des types de projets.
        TabPROJET_TYPE.Rows = 1
        TabPROJET_TYPE.BeginInit()


        'SQL de recherche des types de projets.
        Database.SQL = "SELECT PROJET_TYPE_ID, PROJET_TYPE_Nom " &
                       "FROM PROJET_TYPE "
        ' Only types with PROJET_TYPE_ACTIF equal to 0 are listed; the search filter below is
        ' added with AND and relies on this WHERE coming first.
        Database.SQL &= "WHERE PROJET_TYPE_ACTIF=0 "

        'Limite la recherche aux critères saisies par l'utilisateur.
        If txtPROJET_TYPE_Rechercher.Text <> "" Then
            ' Substring match on the name; an empty box skips this clause and lists every type.
            Database.SQL &= "AND PROJET_TYPE_Nom LIKE '%" & txtPROJET_TYPE_Rechercher.TextSQL & "%' "
        End If

        'Tri des types de projets.
        Database.SQL &= "ORDER BY PROJET_TYPE_Nom"

        'Active la recherche.
        Database.Reader()

        'Éxecute le SQL sur tous les types de projets trouvés
        Do While Database.Reader_Next
            'Rempli le tableau avec la liste des types de projets trouvés.
            i += 1
            ' Row 0 is the fixed header kept by Rows = 1, so data starts at row 1 and i equals the
            ' new row index; with 3 types found, Rows ends at 4 and they fill rows 1 to 3.
            TabPROJET_TYPE.Rows += 1
            TabPROJET_TYPE(i, ColPROJET_TYPE_ID) = Database.Read("PROJET_TYPE_ID")
            TabPROJET_TYPE(i, ColPROJET_TYPE_Nom) = Database.Read("PROJET_TYPE_Nom")
        Loop

        'Fermeture de la recherche.
        Database.Reader_Close()

        'Libèrer la mémoire.
        TabPROJET_TYPE.EndInit()
        ' The reader is closed before Database is disposed.
        Database.Dispose()
        Database = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ajoute un nouveau type de projet dans la liste et la base de données.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks>Bouton ajouter type de projet.</remarks>
    Private Sub cmdPROJET_TYPE_Ajouter_Click(sender As Object) Handles cmdPROJET_TYPE_Ajouter.Click
        Dim MyReturn As sProjet_Type

        'Ouvre la fiche d'ajout d'un nouveau type de projet.
        MyReturn = PROJET_TYPE_Ajouter()

        ' Any other result leaves the list and its selection as they were.
        If MyReturn.Result = DialogResult.OK Then
            'Rafraichir la liste des types de projets.
            Actualiser()

            'Sélectionner le type de projet nouvellement ajouté.
            FlexGrid_Selectionner(TabPROJET_TYPE, ColPROJET_TYPE_ID, MyReturn.PROJET_TYPE_ID)
        End If

    End Sub

    ''' <summary>
    ''' Modifie le type de projet actuellement sélectionné dans la liste.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks>Bouton modifier le type de projet.</remarks>
    Private Sub cmdPROJET_TYPE_Modifier_Click(sender As Object) Handles cmdPROJET_TYPE_Modifier.Click
        Dim MyPROJET_TYPE_ID As Integer
        Dim MyReturn As sProjet_Type

        'Controle si une sélection existe.
        If TabPROJET_TYPE.Row < 1 Then Exit Sub

        'Retrouver l'ID du type de projet à modifier.
        MyPROJET_TYPE_ID = CInt(TabPROJET_TYPE(TabPROJET_TYPE.Row, ColPROJET_TYPE_ID))

        'Ouvre la fiche de modification.
        MyReturn = PROJET_TYPE_Modifier(MyPROJET_TYPE_ID)

        ' Actualiser rebuilds every row in name order, so the edited type is found again by its ID
        ' rather than by its old row index, which a rename can shift.
        If MyReturn.Result = DialogResult.OK Then

            'Rafraichit la liste des types de projets.
            Actualiser()

            'sélectionne le type de projet nouvellement modifié
            FlexGrid_Selectionner(TabPROJET_TYPE, ColPROJET_TYPE_ID, MyPROJET_TYPE_ID)
        End If
    End Sub

    ''' <summary>
    ''' Supprimer le type de projet actuellement sélectionné dans la liste.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks>Bouton supprimer un type de projet.</remarks>
    Private Sub cmdPROJET_TYPE_Supprimer_Click(sender As Object) Handles cmdPROJET_TYPE_Supprimer.Click

        Dim MyPROJET_TYPE_ID As Integer

        'Controle si une sélection existe.
        If TabPROJET_TYPE.Row < 1 Then Exit Sub

        'Retrouver l'ID du type de projet à supprimer.
        MyPROJET_TYPE_ID = CInt(TabPROJET_TYPE(TabPROJET_TYPE.Row, ColPROJET_TYPE_ID))

        'Supprime le type de projet
        If (PROJET_TYPE_Supprimer(MyPROJET_TYPE_ID) = True) Then
            ' Rafraichit la liste des types de projets
            Actualiser()
        End If

    End Sub

#End Region

#Region "Sélection d'un type de projet dans la liste."

    ''' <summary>
    ''' Sortie de la fenêtre avec Anuuler 
    ''' </summary>
    ''' <param name="sender">Le bouton annuler.</param>
    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click

        'Donner le résultat de la sélection, rempli lorsque le formulaire est terminé et fermé.
        Me.DialogResult = DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Sélectionne le type de projet dans la liste
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Bouton, valider la sélection.</remarks>
    Private Sub cmdSelectionner_Click(sender As Object, e As EventArgs) Handles cmdSelectionner.Click, TabPROJET_TYPE.DoubleClick

        ' Row 0 is the header, so a double-click on it or on an empty list leaves the dialog open.
        If TabPROJET_TYPE.Row < 1 Then Exit Sub

        'Donner le résultat de la sélection, rempli lorsque le formulaire est terminé et fermé.
        Me.DialogResult = DialogResult.OK

        'Fermer la fenêtre.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sortie de la fenêtre avec le choix de tous les types de projets.
    ''' </summary>
    ''' <param name="sender">Le bouton tous.</param>
    Private Sub cmdTous_Click(sender As Object, e As EventArgs) Handles cmdTous.Click

        'Donner le résultat de la sélection, rempli lorsque le formulaire est terminé et fermé.
        Me.DialogResult = DialogResult.Retry

        'Fermer la fenêtre.
        Me.Close()

    End Sub

#End Region

#Region "Recherche d'un projet."

    Private Sub txtPROJET_TYPE_Rechercher_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPROJET_TYPE_Rechercher.KeyDown
        'Commence la recherche si l'utilisateur appuie sur entrée.
        If e.KeyCode = Keys.Enter Then cmdPROJET_TYPE_Rechercher_Click(sender)
    End Sub

    ''' <summary>
    ''' The search box text is reused by every later Actualiser, including the refreshes after add,
    ''' edit and delete.
    ''' </summary>
    Private Sub cmdPROJET_TYPE_Rechercher_Click(sender As Object) Handles cmdPROJET_TYPE_Rechercher.Click
        'Rafraichit la liste des projets sur base des critères.
        Actualiser()

    End Sub

#End Region

#Region "Impression."

    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click
        Dim mFlexExport As New clsFlexExport()

        'Charger les informations concernant l'impression.
        mFlexExport.Tableau = TabPROJET_TYPE
        ' Tableau is the grid itself, so print, Excel and PDF output only the rows the current
        ' search left in it.
        mFlexExport.Titre = "Liste des type de projets"

        'Imprimer le tableau
        mFlexExport.Imprimer()

        'Libèrer l'espace mémoire.
        mFlexExport = Nothing

    End Sub

    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        Dim mFlexExport As New clsFlexExport()

        'Charger les informations concernant l'impression.
        mFlexExport.Tableau = TabPROJET_TYPE
        mFlexExport.Titre = "Liste des type de projets"

        mFlexExport.Excel()

        'Libèrer l'espace mémoire.
        mFlexExport = Nothing

    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        Dim mFlexExport As New clsFlexExport()

        'Charger les informations concernant l'impression.
        mFlexExport.Tableau = TabPROJET_TYPE
        mFlexExport.Titre = "Liste des type de projets"

        'Créer le document PDF
        mFlexExport.Pdf()

        'Libèrer l'espace mémoire.
        mFlexExport = Nothing

    End Sub


    ''' <summary>
    ''' Sortie de la fenêtre sans projet
    ''' </summary>
    ''' <param name="sender">Le bouton Aucun.</param>
    Private Sub cmdSelectionner_Aucun_Click(sender As Object, e As EventArgs) Handles cmdSelectionner_Aucun.Click

        'Donner le résultat de la sélection, rempli lorsque le formulaire est terminé et fermé.
        Me.DialogResult = DialogResult.Abort

        'Fermer la fenêtre.
        Me.Close()

    End Sub

#End Region

End Class
