Imports System.Windows.Forms
Imports System.Linq
Imports System.Reflection
Imports C1.C1Excel

''' <summary>
''' Classeurs et statistiques : clients et articles importés d'un classeur par
''' frmClient_Importer et frmART_Importer, et les statistiques calculées sur des factures de deux
''' mois saisies par clsFact.Ajouter. Les fenêtres modales sont remplies et validées par un
''' minuteur, comme le ferait un utilisateur.
''' </summary>
Public Class ExportStatsTests

    ''' <summary>
    ''' Lets the tests reach the forms' private instance members by reflection.
    ''' </summary>
    Private Const Prive As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Shared Sub Appeler(ByVal Objet As Object, ByVal Methode As String, ParamArray Arguments() As Object)
        ' Needs exactly one non-public instance method with this name; otherwise GetMethod finds
        ' none, or more than one, and the call fails. The arguments are passed through as given.
        Objet.GetType().GetMethod(Methode, Prive).Invoke(Objet, Arguments)
    End Sub

    ''' <summary>Un classeur .xls : une ligne d'en-tête puis les lignes données.</summary>
    Private Shared Function Classeur(ByVal Lignes()() As Object) As String
        ' A GUID in the name gives each call its own file in the temp folder, so tests never share
        ' a workbook.
        Dim Fichier As String = Path.Combine(Path.GetTempPath(), "PrileTor-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim Livre As New C1XLBook
        For r As Integer = 0 To Lignes.Length - 1
            For c As Integer = 0 To Lignes(r).Length - 1
                ' Lignes(r)(c) goes to row r, column c of the first sheet, with row 0 as the
                ' header.
                Livre.Sheets(0)(r, c).Value = Lignes(r)(c)
            Next
        Next
        Livre.Save(Fichier, FileFormat.Default)
        Livre.Dispose()
        Return Fichier
    End Function

    Private Shared Sub Colonne(ByVal Liste As ComboBox, ByVal Lettre As String)
        ' A column is chosen by the text shown in the list: a sheet letter, or Non disponible for
        ' a field left out.
        Liste.SelectedItem = Lettre
    End Sub

    ''' <summary>Articles A100 (25,50, TVA 20), A300 (32, TVA 5,5) importés par clsArt.Importer.</summary>
    Private Shared Sub ImporterArticles()
        ' The sheet references are not kept: the imported articles are checked as ART000001 and
        ' ART000002, which are the references Facturer uses.
        Dim Fichier = Classeur({New Object() {"Réf", "Désignation", "PU HT", "TVA"},
                                New Object() {"A100", "Clavier sans fil", 25.5, 20},
                                New Object() {"A300", "Livre de comptabilité", 32, 5.5}})
        Dim Imprevues = Piloter(Function(F As Form)
                                    Dim I = DirectCast(F, frmART_Importer)
                                    I.txtFichier.Text = Fichier
                                    Colonne(I.cmbART_Import_ART_Reference, "A")
                                    Colonne(I.cmbART_Import_ART_Libelle, "B")
                                    Colonne(I.cmbART_Import_PUHT, "C")
                                    Colonne(I.cmbART_Import_TVA, "D")
                                    ' The four fields missing from the sheet are set to Non
                                    ' disponible.
                                    For Each Liste In {I.cmbART_Import_ART_ReferenceFRS, I.cmbART_Import_ART_Commentaire, I.cmbART_Import_Unite, I.cmbART_Import_ART_Stock}
                                        Colonne(Liste, "Non disponible")
                                    Next
                                    I.txtART_Import_Ligne.Text = "2"
                                    Cliquer(I.cmdImporter)
                                    Return True
                                End Function, Sub() Assert.True(New clsArt().Importer()))
        Assert.Empty(Imprevues)
    End Sub

    ''' <summary>Une facture saisie par clsFact.Ajouter : lignes (référence, quantité), type de projet.</summary>
    Private Shared Function Facturer(ByVal Client_ID As String, ByVal Jour As Date, ByVal Projet As Integer, ByVal ParamArray Lignes() As Object) As String
        Dim Fact As New clsFact
        Dim Imprevues = Piloter(Function(F As Form)
                                    ' The output dialog that follows the save is closed with
                                    ' Cancel.
                                    If TypeOf F Is frmFACT_Sortie Then F.DialogResult = DialogResult.Cancel : Return True
                                    ' Any other form is taken as the invoice editor, so an
                                    ' unexpected dialog fails the cast.
                                    Dim M = DirectCast(F, frmFACT_Modifier)
                                    M.cldFACT_Date.Value = Jour
                                    Appeler(M, "Client_Afficher", Client_ID)
                                    ' The project type goes through the button's Tag: 1 or 2 in
                                    ' BaseAvecFactures, 0 in the monthly detail test.
                                    M.cmdPROJET_TYPE_ID.Tag = Projet
                                    ' The header texts in row 0 locate the Référence and Quantité
                                    ' columns, wherever they sit.
                                    Dim Titres = Enumerable.Range(0, M.TabCorp.Cols).Select(Function(c) CStr(M.TabCorp(0, c))).ToList()
                                    ' Lignes holds reference and quantity pairs; the pair at index
                                    ' i goes to grid row i \ 2 + 1, so i = 2 fills row 2.
                                    For i As Integer = 0 To Lignes.Length - 1 Step 2
                                        Dim r As Integer = i \ 2 + 1
                                        For Each Valeur In {New With {.Col = Titres.IndexOf("Référence"), .Val = Lignes(i)}, New With {.Col = Titres.IndexOf("Quantité"), .Val = Lignes(i + 1)}}
                                            M.TabCorp(r, Valeur.Col) = Valeur.Val
                                            ' Setting a cell through the indexer raises no editing
                                            ' events, so the editor's after-edit handler is called
                                            ' by hand, as typing would call it.
                                            Appeler(M, "TabCorp_AfterEdit", M.TabCorp, New C1.Win.C1FlexGrid.RowColEventArgs(r, Valeur.Col))
                                        Next
                                        ' When the filled row was the last one, a row is added and
                                        ' its after-add handler is called, so the next pair finds
                                        ' a row.
                                        If M.TabCorp.Rows = r + 1 Then
                                            M.TabCorp.Rows += 1
                                            Appeler(M, "TabCorp_AfterAddRow", M.TabCorp, New C1.Win.C1FlexGrid.RowColEventArgs(r + 1, 1))
                                        End If
                                    Next
                                    ' A single blank TTC row is dropped before saving.
                                    If M.TabTTC.Rows = 2 AndAlso CStr(M.TabTTC(1, 0)) = "" Then M.TabTTC.Rows = 1
                                    M.cmdAjouter.PerformClick()
                                    Return True
                                End Function, Sub() Assert.True(Fact.Ajouter()))
        Assert.Empty(Imprevues)
        Return Fact.FactureEnCours.Fact_ID
    End Function

    ''' <summary>
    ''' Path of the shared database, built on first use and reused by the later tests of the class.
    ''' </summary>
    Private Shared Base As String

    ''' <summary>
    ''' Une base partagée, lue seulement : articles importés, deux types de projet, et trois
    ''' factures : le 15/11/2026 (3 x A300 + 1 x A100, Matériel), le 05/12/2026 (2 x A100,
    ''' Formation) et le 31/12/2026 (1 x A300, Matériel).
    ''' </summary>
    Private Shared Sub BaseAvecFactures()
        ' Later calls point the database path back at the shared base, reload its configuration
        ' values and stop there.
        If Base IsNot Nothing Then
            ModDatabase.BDPath = Base
            Dim DB As New ClsDatabase
            ModDatabase.ChargeConfigValeur(DB)
            DB.Dispose()
            Exit Sub
        End If
        ' Nouvelle returns the path of the base it creates.
        Base = BaseDeTest.Nouvelle()
        ImporterArticles()
        Dim Client As New ClsClient
        Client.Ajouter("Martin et Fils", "12 avenue Basse", "1")
        Dim Client_ID As String = Client.ClientEnCours.Client_ID
        Dim Projet As New ClsDatabase
        ' The two project types take ids 1 and 2 in insertion order, as the pie chart confirms:
        ' Matériel 153,5 and Formation 51.
        Projet.SQL = "INSERT INTO PROJET_TYPE (PROJET_TYPE_Nom, PROJET_TYPE_Actif) VALUES ('Matériel', 0)"
        Projet.Execute()
        Projet.SQL = "INSERT INTO PROJET_TYPE (PROJET_TYPE_Nom, PROJET_TYPE_Actif) VALUES ('Formation', 0)"
        Projet.Execute()
        Projet.Dispose()
        ' ART000002 is the 32 article and ART000001 the 25,50 one: 3 x 32 + 25,50 = 121,50 in
        ' November, and 51 + 32 = 83 in December.
        Facturer(Client_ID, New Date(2026, 11, 15), 1, "ART000002", 3, "ART000001", 1)
        Facturer(Client_ID, New Date(2026, 12, 5), 2, "ART000001", 2)
        Facturer(Client_ID, New Date(2026, 12, 31), 1, "ART000002", 1)
    End Sub

    ''' <summary>Une fenêtre de statistiques ouverte, sur la période donnée, actualisée.</summary>
    Private Shared Function Statistique(Of T As Form)(ByVal Debut As Date, ByVal Fin As Date, Optional ByVal Avant As Action(Of T) = Nothing) As T
        ' T needs a public parameterless constructor; the window is shown before its date pickers
        ' are set.
        Dim Fenetre As T = Activator.CreateInstance(Of T)()
        Fenetre.Show()
        ' Visual Basic stores a WithEvents control in a private field whose name has a leading
        ' underscore, so _cldDateDebut and _cldDateFin are read here.
        Dim Dates = {"cldDateDebut", "cldDateFin"}.Select(Function(Nom) CType(GetType(T).GetField("_" & Nom, Prive).GetValue(Fenetre), DateTimePicker)).ToArray()
        Dates(0).Value = Debut
        Dates(1).Value = Fin
        ' Avant runs after the dates are set and before Actualiser, e.g. to pick the periodicity.
        If Avant IsNot Nothing Then Avant(Fenetre)
        ' The caller closes the returned window.
        Appeler(Fenetre, "Actualiser")
        Return Fenetre
    End Function

    <Fact>
    Public Sub ClientsImportesDUnClasseur()
        BaseDeTest.Nouvelle()
        Dim Fichier = Classeur({New Object() {"Numéro", "Nom", "Adresse", "Code postal", "Ville", "Remise"},
                                New Object() {"C001", "Dupont SA", "3 rue Haute", "69001", "Lyon", 5},
                                New Object() {"C002", "Martin & Fils", "12 avenue Basse", "13002", "Marseille", 0},
                                New Object() {"C003", "Boulangerie L'Épi", "7 place du Marché", "33000", "Bordeaux", 2.5}})
        ' Only the address, postcode, city and discount columns are chosen here; the number and
        ' name lists keep what the dialog sets.
        Dim Imprevues = Piloter(Function(F As Form)
                                    Dim I = DirectCast(F, frmClient_Importer)
                                    I.txtFichier.Text = Fichier
                                    Colonne(I.cmbCLIENT_IMPORT_Adresse, "C")
                                    Colonne(I.cmbCLIENT_IMPORT_CP, "D")
                                    Colonne(I.cmbCLIENT_IMPORT_Ville, "E")
                                    Colonne(I.cmbCLIENT_IMPORT_Remise, "F")
                                    I.txtCLIENT_IMPORT_LIGNE.Text = "2"
                                    Cliquer(I.cmdImporter)
                                    Return True
                                End Function, Sub() Assert.True(New ClsClient().Importer()))
        Assert.Empty(Imprevues)
        ' Rows are read sorted by name, with five columns joined by "|"; the 2,5 shows that the
        ' decimal discount survives the import.
        Assert.Equal({"Boulangerie L'Épi|7 place du Marché|33000|Bordeaux|2,5", "Dupont SA|3 rue Haute|69001|Lyon|5", "Martin & Fils|12 avenue Basse|13002|Marseille|0"},
                     Lire("SELECT CLIENT_Nom, CLIENT_Adresse, CLIENT_CP, CLIENT_Ville, CLIENT_Remise FROM CLIENT ORDER BY CLIENT_Nom", 5))
    End Sub

    <Fact>
    Public Sub ArticlesImportesDUnClasseur()
        BaseAvecFactures()
        Assert.Equal({"ART000001|Clavier sans fil|25,5|20", "ART000002|Livre de comptabilité|32|5,5"},
                     Lire("SELECT ART_Reference, ART_Libelle, ART_PRIX, TVA_Taux FROM ART, ART_PRIX, TVA WHERE ART.ART_ID=ART_PRIX.ART_ID AND ART.TVA_ID=TVA.TVA_ID ORDER BY ART_Reference", 4))
    End Sub

    <Fact>
    Public Sub ChiffreDAffairesMensuelSurDeuxMois()
        BaseAvecFactures()
        ' Monthly periodicity gives one grid row per month.
        Dim Fenetre = Statistique(Of frmStats_Evolution_CA)(New Date(2026, 11, 1), New Date(2026, 12, 31), Sub(F) F.cmbPeriodicite.SelectedItem = "Mensuel")
        ' Novembre : 3 x 32 + 25,50 ; décembre : 2 x 25,50 puis 32 le dernier jour.
        Assert.Equal({"121,5", "83"}, Enumerable.Range(1, Fenetre.TabCA.Rows - 1).Select(Function(r) CStr(Fenetre.TabCA(r, 1))))
        ' 121,50 + 83 = 204,50, and spreading it over the two months gives the 102,25 average.
        Assert.Equal("204,50", Fenetre.lblTOTAL_Produit.Text)
        Assert.Equal("102,25", Fenetre.lblAVG_Produit.Text)
        ' The second chart series holds one point per month.
        Assert.Equal(2, Fenetre.Chart.ChartGroups(0).ChartData(1).PointData.Count)
        Fenetre.Close()
    End Sub

    <Fact>
    Public Sub VentesParArticle_BornesDeLaPeriodeComprises()
        BaseAvecFactures()
        Dim Fenetre = Statistique(Of frmStats_Art)(New Date(2026, 12, 5), New Date(2026, 12, 31))
        ' Both period bounds count: the 5 December invoice gives A100's quantity 2 and amount 51,
        ' and the 31 December one gives A300's 1 and 32. Column 2 is the quantity and column 3 the
        ' amount.
        Assert.Equal({"ART000001|2|51", "ART000002|1|32"}, Enumerable.Range(1, Fenetre.TabArt.Rows - 1).Select(Function(r) Fenetre.TabArt(r, 0) & "|" & Fenetre.TabArt(r, 2) & "|" & Fenetre.TabArt(r, 3)))
        Assert.Equal("83,00", Fenetre.lblTotal_Montant.Text)
        Fenetre.Close()
    End Sub

    <Fact>
    Public Sub TypesDeProjet_CamembertDesFactures()
        BaseAvecFactures()
        Dim Fenetre = Statistique(Of frmPROJET_TYPE_Stats)(New Date(2026, 11, 1), New Date(2026, 12, 31))
        ' The pie chart control is private and is read through its underscore field.
        Dim Camembert = CType(GetType(frmPROJET_TYPE_Stats).GetField("_Chart_Fact", Prive).GetValue(Fenetre), C1.Win.C1Chart.C1Chart)
        Dim Parts = Camembert.ChartGroups(0).ChartData.Cast(Of C1.Win.C1Chart.ChartDataSeries)()
        ' Each slice is one project type: 51 / 204,5 = 24,94 % and 153,5 / 204,5 = 75,06 %.
        Assert.Equal({"Formation|51|24,94 %", "Matériel|153,5|75,06 %"}, Parts.Select(Function(S) S.Label & "|" & CDec(S.PointData(0).Y) & "|" & S.PointLabel))
        Assert.Equal("204,50", Fenetre.lblFACT_Total.Text)
        Fenetre.Close()
    End Sub

    ' Statistiques > Détail des factures du mois : les factures de ce mois, aucune du mois d'avant.
    <Fact>
    Public Sub DetailDesFacturesDuMois()
        BaseDeTest.Nouvelle()
        ImporterArticles()
        Dim Client As New ClsClient
        Client.Ajouter("Martin et Fils", "12 avenue Basse", "1")
        ' One invoice last month (1 x 32) and one now (2 x 25,50); only the current month's 51
        ' should be listed.
        Facturer(Client.ClientEnCours.Client_ID, Now.AddMonths(-1), 0, "ART000002", 1)
        Facturer(Client.ClientEnCours.Client_ID, Now, 0, "ART000001", 2)
        Dim Principal As New frmPrincipal
        Dim Montants As New List(Of String)
        Assert.Empty(Piloter(Function(F As Form)
                                 ' Every form is taken as the detail window, and its amount column
                                 ' 3 is read before closing.
                                 Dim D = DirectCast(F, frmStats_Detail)
                                 Montants.AddRange(Enumerable.Range(1, D.TabDetail.Rows - 1).Select(Function(r) CStr(D.TabDetail(r, 3))))
                                 D.Close()
                                 Return True
                             End Function, Sub() Menu(Principal, "Statistiques", "Détail des factures du mois")))
        Principal.Dispose()
        Assert.Equal({"51"}, Montants)
    End Sub

    <Fact>
    Public Sub TvaCollecteeParTaux()
        BaseAvecFactures()
        Dim Fenetre = Statistique(Of frmStats_Tva)(New Date(2026, 11, 1), New Date(2026, 12, 31))
        ' Each row gives the rate label, the base and the TVA.
        Dim Lignes = Enumerable.Range(1, Fenetre.TabTVA.Rows - 1).Select(Function(r) Fenetre.TabTVA(r, 0) & "|" & Fenetre.TabTVA(r, 1) & "|" & Fenetre.TabTVA(r, 2)).ToList()
        ' Bases 128 (5,5 %) et 76,50 (20 %), TVA 7,04 et 15,30 : le décompte est en euros entiers.
        Assert.Contains("TVA collectée à 5,50 %|128|7", Lignes)
        ' 76,50 shows as 76 and the 204,50 total base as 204; 7,04 + 15,30 = 22,34 shows as 22.
        Assert.Contains("TVA collectée à 20,00 %|76|15", Lignes)
        Assert.Contains("Total de la TVA collectée|204|22", Lignes)
        Assert.Equal("TVA due : 22", Fenetre.lblTotal.Text)
        Fenetre.Close()
    End Sub

    ''' <summary>
    ''' La grille et le graphique de l'évolution du chiffre d'affaires, imprimés par le bouton
    ''' Imprimer de l'aperçu : chacun arrive à l'imprimante par défaut et y devient un travail terminé.
    ''' </summary>
    <Fact>
    Public Sub EvolutionDuCA_GrilleEtGraphiqueImprimesDepuisLApercu()
        BaseAvecFactures()
        Dim Fenetre = Statistique(Of frmStats_Evolution_CA)(New Date(2026, 11, 1), New Date(2026, 12, 31))
        ' There are two print paths: the grid through cmdImprimerCA and the chart through
        ' Chart_Imprimer, each passing through the preview.
        For Each Imprimer As Action In {Sub() Cliquer(Fenetre.cmdImprimerCA), Sub() Chart_Imprimer(Fenetre.Chart)}
            ' Jobs already completed before printing are noted, so only new ones count.
            Dim Avant As List(Of String) = TravauxTermines()
            Assert.Empty(Piloter(Function(F)
                                     If TypeOf F IsNot frmPrint_Apercu Then Return False
                                     ' The preview's AllarexBoutonXP2 button sends the document to
                                     ' the printer.
                                     CType(F, frmPrint_Apercu).AllarexBoutonXP2.PerformClick()
                                     Return True
                                 End Function, Imprimer))
            ' Polls every half second, for up to 30 s, until a new completed job appears.
            Dim Fin As Date = Now.AddSeconds(30)
            Do While TravauxTermines().Except(Avant).Count = 0 AndAlso Now < Fin
                Threading.Thread.Sleep(500)
            Loop
            Assert.NotEmpty(TravauxTermines().Except(Avant))
        Next
        Fenetre.Close()
    End Sub

    ''' <summary>Les numéros des travaux terminés des imprimantes (lpstat -W completed).</summary>
    Private Shared Function TravauxTermines() As List(Of String)
        ' Reading the output needs it redirected, which in turn needs UseShellExecute off.
        Dim Lpstat As Process = Process.Start(New ProcessStartInfo("lpstat", "-W completed -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The first space-separated field of each line is the job id. The whole output is read
        ' before WaitForExit, so a full pipe cannot block the process.
        Dim Travaux = Lpstat.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(Ligne) Ligne.Split(" "c)(0)).ToList()
        Lpstat.WaitForExit()
        Return Travaux
    End Function

End Class
