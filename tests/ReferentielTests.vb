Imports System.Windows.Forms
Imports System.Linq

''' <summary>
''' Listes de référence, clients, fournisseurs, articles et stock : chaque travail passe
''' par les classes et les menus du programme ; leurs fenêtres modales sont remplies et validées
''' comme le ferait un utilisateur, puis ce qui est enregistré est relu.
''' </summary>
Public Class ReferentielTests

    ''' <summary>
    ''' Control's event raisers are protected, so the helpers reach OnKeyDown and the mouse raisers
    ''' through reflection with these non-public instance flags to replay user input.
    ''' </summary>
    Private Const Prive As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>Tape Texte dans la case en cours d'édition de la grille, puis Entrée.</summary>
    Private Shared Sub Saisir(ByVal Grille As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Texte As String)
        ' EditText writes into the editor of the cell being edited, so a cell must already be in
        ' edit mode, opened by StartEditing or by a button that adds a row.
        Grille.EditText = Texte
        ' Raising Enter on the editor makes the grid commit the typed text as a key press would;
        ' with no edit in progress Grille.Editor is Nothing and the reflective call fails.
        GetType(Control).GetMethod("OnKeyDown", Prive).Invoke(Grille.Editor, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>
    ''' Gives the first data row whose cell in column Col reads exactly Texte, starting at row 1
    ''' because row 0 holds headers; with Rows = 5 it scans rows 1 to 4, and First throws when
    ''' nothing matches.
    ''' </summary>
    Private Shared Function Ligne(ByVal Grille As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Col As Integer, ByVal Texte As String) As Integer
        Return Enumerable.Range(1, Grille.Rows - 1).First(Function(i) CStr(Grille(i, Col)) = Texte)
    End Function

    ''' <summary>
    ''' Reads the first column of the first row, or Nothing when the query returns no row, on its
    ''' own connection closed each call, so it sees what the forms saved independently of any open
    ''' form.
    ''' </summary>
    Private Shared Function Valeur(ByVal SQL As String) As Object
        Dim DB As New ClsDatabase
        DB.SQL = SQL
        DB.Reader()
        Dim Retour As Object = If(DB.Reader_Next, DB.Read(0), Nothing)
        DB.Reader_Close()
        DB.Dispose()
        Return Retour
    End Function

    ' Taux de TVA (Paramètres) : un taux déjà pris est refusé, puis le nouveau taux est gardé ; le
    ' taux ôté de la grille est supprimé, les autres restent.
    <Fact>
    Public Sub TauxDeTVA_AjouteEtRefuseUnTauxEnDouble()
        ' The counts asserted at the end are taken against the rows of the base that
        ' BaseDeTest.Nouvelle prepares.
        BaseDeTest.Nouvelle()
        Dim TVA As New clsTVA
        ' Piloter runs TVA.Afficher and hands each modal form it opens to this function; the list
        ' it returns holds the message texts in the order shown, which the first assertion
        ' compares.
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmConf_Taxe)
                                   ' The row is found by its label in column 2, not by position,
                                   ' so the deletion and its prompt hit the intermediate rate
                                   ' whatever the grid order.
                                   M.TabTVA.Row = Ligne(M.TabTVA, 2, "Taux intermédiaire")
                                   Cliquer(M.CmdReferenceSupprimer)
                                   ' Adding a row opens its label cell at once, which is why
                                   ' Saisir can type the label; the rate cell, column 3 of that
                                   ' last row, is then opened by hand.
                                   Cliquer(M.CmdReferenceAjouter)
                                   Saisir(M.TabTVA, "Taux particulier")
                                   M.TabTVA.StartEditing(M.TabTVA.Rows - 1, 3)
                                   ' Another row already uses 20, so the next save is refused with
                                   ' the duplicate-rate message.
                                   Saisir(M.TabTVA, "20")
                                   Cliquer(M.CmdModifier)               ' 20 % existe : la case du taux est rouverte
                                   ' The decimal is typed with a comma, and the rate 2,1 is later
                                   ' looked up as 2.1D.
                                   Saisir(M.TabTVA, "2,1")
                                   Cliquer(M.CmdModifier)
                                   Return True
                               End Function, Sub() Assert.True(TVA.Afficher()))
        ' Exactly two messages, the deletion prompt then the duplicate refusal; the last save
        ' raises none.
        Assert.Equal({"Etes-vous sûr de vouloir supprimer ce taux ?", "Vous ne pouvez pas créer plusieurs types de taxe avec le même taux !"}, Messages)
        Assert.Equal("Taux particulier", TVA.GetLibelle(TVA.GetID(2.1D)))
        ' One row removed and one added leave four rows; the removed intermediate rate is the one
        ' at 10, which the next query expects to be gone.
        Assert.Equal(4, CInt(Valeur("SELECT COUNT(*) FROM TVA")))
        Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM TVA WHERE TVA_Taux=10")))
        ' The default rate stays the one at 20 through all these changes.
        Assert.Equal(20D, TVA.GetTaux(TVA.GetID_Defaut()))
    End Sub

    ' Unités (Listes) : une unité sans libellé est refusée ; l'ajout, la suppression et l'unité par
    ' défaut sont enregistrés.
    <Fact>
    Public Sub Unites_AjoutSuppressionEtUniteParDefaut()
        BaseDeTest.Nouvelle()
        ' One form covers the empty-label refusal, the deletion and the choice of default unit,
        ' all committed by the final save.
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmUnite_Gestion)
                                   Cliquer(M.CmdReferenceAjouter)
                                   Cliquer(M.CmdModifier)               ' libellé vide : la case est rouverte
                                   ' The label cell reopened by the refusal receives Carton, so
                                   ' the new unit is saved with that label.
                                   Saisir(M.TabUnite, "Carton")
                                   M.TabUnite.Row = Ligne(M.TabUnite, 2, "Kg")
                                   Cliquer(M.CmdReferenceSupprimer)
                                   ' The default button acts on the selected row, so Carton is
                                   ' selected first.
                                   M.TabUnite.Row = Ligne(M.TabUnite, 2, "Carton")
                                   Cliquer(M.cmdTVA_Defaut)
                                   Cliquer(M.CmdModifier)
                                   Return True
                               End Function, Sub() Assert.True(New clsUnite().Afficher()))
        ' The empty label and the deletion prompt are the only messages; choosing the default asks
        ' nothing.
        Assert.Equal({"Vous devez saisir une unité !", "Etes-vous sûr de vouloir supprimer cette unité ?"}, Messages)
        ' Valeur reads only the first row flagged UNITE_Defaut=1, which must be Carton.
        Assert.Equal("Carton", Valeur("SELECT UNITE_Libelle FROM UNITE WHERE UNITE_Defaut=1"))
        Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM UNITE WHERE UNITE_Libelle='Kg'")))
        ' Ten units remain after Carton was added and Kg removed.
        Assert.Equal(10, CInt(Valeur("SELECT COUNT(*) FROM UNITE")))
    End Sub

    ' Types de projets (Listes) : ajout (un nom vide est refusé), modification, puis choix.
    <Fact>
    Public Sub TypesDeProjets_AjoutModificationEtChoix()
        BaseDeTest.Nouvelle()
        Dim Choix As sProjet_Type
        ' Two forms reach this function: the selection list opened by PROJET_TYPE_Selectionner and
        ' the edit form its add and modify buttons open.
        Dim Messages = Piloter(Function(F As Form)
                                   If TypeOf F Is frmPROJET_TYPE_Modifier Then
                                       Dim M = DirectCast(F, frmPROJET_TYPE_Modifier)
                                       ' Opened by the add button, the edit form starts empty: a
                                       ' first validation raises the refusal, then Rénovation is
                                       ' typed. Opened again by the modify button it already holds
                                       ' Rénovation, so only " lourde" is appended.
                                       If M.txtPROJET_TYPE_Nom.Text = "" Then Cliquer(M.cmdValider)
                                       M.txtPROJET_TYPE_Nom.Text &= If(M.txtPROJET_TYPE_Nom.Text = "", "Rénovation", " lourde")
                                       Cliquer(M.cmdValider)
                                   Else
                                       Dim S = DirectCast(F, frmPROJET_TYPE_Selectionner)
                                       Cliquer(S.cmdPROJET_TYPE_Ajouter)
                                       Cliquer(S.cmdPROJET_TYPE_Modifier)   ' le type ajouté reste sélectionné
                                       Cliquer(S.cmdSelectionner)
                                   End If
                                   Return True
                               End Function, Sub() Choix = PROJET_TYPE_Selectionner(-1))
        ' Only the first, empty validation is refused.
        Assert.Equal({"Vous devez saisir le nom du type de projet !"}, Messages)
        Assert.Equal(DialogResult.OK, Choix.Result)
        Assert.Equal("Rénovation lourde", Choix.PROJET_TYPE_Nom)
        ' A single row shows the modification updated the added type instead of inserting another.
        Assert.Equal(1, CInt(Valeur("SELECT COUNT(*) FROM PROJET_TYPE")))
    End Sub

    ' Familles d'articles : une famille ajoutée sous la racine est celle que rend le clic fait dans
    ' l'arbre, une fois la fenêtre fermée (sous Mono, l'arbre sans handle rendait la racine).
    <Fact>
    Public Sub FamillesDArticles_AjoutEtChoix()
        BaseDeTest.Nouvelle()
        Dim Famille As New clsArt_Fam
        ' An empty name is refused and returns False before any form opens.
        Assert.False(Famille.Ajouter("", Famille.GetRacine_ID()))
        Assert.True(Famille.Ajouter("Quincaillerie", Famille.GetRacine_ID()))
        ' Ajouter leaves the new family in Art_Fam; its ID is kept to compare with what the tree
        ' click selects.
        Dim Id As String = Famille.Art_Fam.ART_FAM_ID
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmArt_Fam_Selectionner)
                                   ' Un clic de souris sur la famille.
                                   Dim Clic As Drawing.Point = Drawing.Point.Add(M.TreeCat.Nodes(0).Nodes(0).Bounds.Location, New Drawing.Size(3, 3))
                                   ' Down then up at one point replays a left click, letting the
                                   ' tree select the node the way the mouse does rather than by
                                   ' setting SelectedNode.
                                   For Each Evenement As String In {"OnMouseDown", "OnMouseUp"}
                                       GetType(Control).GetMethod(Evenement, Prive).Invoke(M.TreeCat, {New MouseEventArgs(MouseButtons.Left, 1, Clic.X, Clic.Y, 0)})
                                   Next
                                   Cliquer(M.cmdSelectionner)
                                   Return True
                               End Function, Sub() Assert.True(Famille.Selectionner("")))
        Assert.Empty(Messages)
        Assert.Equal(Id, Famille.Art_Fam.ART_FAM_ID)
        Assert.Equal("Quincaillerie", Famille.GetNomFamille(Id))
    End Sub

    ' Familles d'articles : une famille glissée tout droit vers le bas, dans la même colonne, sur sa
    ' voisine devient sa fille, et l'arbre ne la montre plus qu'à sa nouvelle place.
    <Fact>
    Public Sub FamillesDArticles_GlisseeToutDroitSurUneAutre()
        BaseDeTest.Nouvelle()
        Dim Famille As New clsArt_Fam
        ' Quincaillerie is added first, then Visserie, both under the root; the drag expects them
        ' as the first and second child in that order.
        Famille.Ajouter("Quincaillerie", Famille.GetRacine_ID())
        Dim Id As String = Famille.Art_Fam.ART_FAM_ID
        Famille.Ajouter("Visserie", Famille.GetRacine_ID())
        Dim Parent As String = Famille.Art_Fam.ART_FAM_ID
        Dim Arbre As String = ""
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmArt_Fam_Selectionner)
                                   ' The root's children as the tree shows them.
                                   Dim Noeuds = M.TreeCat.Nodes(0).Nodes
                                   ' One X for all three events keeps the drag straight down in
                                   ' the same column.
                                   Dim X As Integer = Noeuds(0).Bounds.X + 3
                                   ' Press on the first family, move onto the second with the
                                   ' button held, then release there.
                                   Dim Pas = {New With {.Evenement = "OnMouseDown", .Y = Noeuds(0).Bounds.Y + 3},
                                              New With {.Evenement = "OnMouseMove", .Y = Noeuds(1).Bounds.Y + 3},
                                              New With {.Evenement = "OnMouseUp", .Y = Noeuds(1).Bounds.Y + 3}}
                                   For Each P In Pas
                                       GetType(Control).GetMethod(P.Evenement, Prive).Invoke(M.TreeCat, {New MouseEventArgs(MouseButtons.Left, 1, X, P.Y, 0)})
                                   Next
                                   ' A snapshot of the root's children as Text(child count) joined
                                   ' by ";" before the window closes; the single entry Visserie(1)
                                   ' means Quincaillerie left the root level and sits under
                                   ' Visserie.
                                   Arbre = String.Join(";", M.TreeCat.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(N) N.Text & "(" & N.Nodes.Count & ")"))
                                   ' Cancelling only closes the window; the move must already be
                                   ' in the database.
                                   Cliquer(M.cmdAnnuler)
                                   Return True
                               End Function, Sub() Famille.Selectionner(""))
        Assert.Empty(Messages)
        Assert.Equal("Visserie(1)", Arbre)
        ' The dragged family's parent column now holds Visserie's ID.
        Assert.Equal(Parent, CStr(Valeur("SELECT ART_FAM_Parent FROM ART_FAM WHERE ART_FAM_ID=" & Id)))
    End Sub

    ' Clients : ajouté (un nom vide est refusé), puis Clients > Rechercher le retrouve, montre son
    ' commentaire et ouvre sa fiche ; Clients > Supprimer le retire de la liste.
    <Fact>
    Public Sub Client_AjouteModifieRetrouveEtSupprime()
        BaseDeTest.Nouvelle()
        Dim Client As New ClsClient
        ' The first CmdAjouter, name still empty, gives the refusal; the second saves the filled
        ' form.
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmClient_Modifier)
                                   Cliquer(M.CmdAjouter)
                                   M.txtCLIENT_Nom.Text = "Boulangerie Martin"
                                   M.txtCLIENT_CP.Text = "69001"
                                   M.txtCLIENT_Ville.Text = "LYON"
                                   M.txtCLIENT_Commentaire.Text = "Livrer avant 7 h"
                                   ' With this box checked, picking the client later brings up the
                                   ' comment in its own window.
                                   M.chkCLIENT_Commentaire_Afficher.Checked = True
                                   ' Adding a row opens its cell for editing, and the contact name
                                   ' is typed into it.
                                   Cliquer(M.cmdCaract_Ajouter)
                                   Saisir(M.TabClient_Contact, "Paul Martin")
                                   Cliquer(M.CmdAjouter)
                                   Return True
                               End Function, Sub() Assert.True(Client.Ajouter()))
        Assert.Equal({"Vous devez saisir le nom du client !"}, Messages)
        ' After Ajouter, ClientEnCours holds the new client, whose ID serves to reload it and to
        ' check its flag after deletion.
        Dim Id As String = Client.ClientEnCours.Client_ID

        ' The main form is created only to reach its menus and is disposed once the last menu
        ' action has run.
        Dim Principal As New frmPrincipal
        ' Clients > Rechercher brings three forms here: the selection list, the comment window due
        ' to the checked option, and the client's form.
        Messages = Piloter(Function(F As Form)
                               If TypeOf F Is frmClient_Selectionner Then
                                   Dim S = DirectCast(F, frmClient_Selectionner)
                                   ' The search text is in lower case while the city was saved as
                                   ' LYON; row 1 is then taken as the client.
                                   S.txtCLIENT_Rechercher.Text = "lyon"
                                   Cliquer(S.cmdCLIENT_Rechercher)
                                   S.TabClient.Row = 1
                                   Cliquer(S.cmdSelectionner)
                               ElseIf TypeOf F Is frmClient_Commentaire_Afficher Then
                                   Dim C = DirectCast(F, frmClient_Commentaire_Afficher)
                                   ' The text is appended, so the saved comment must read the
                                   ' original followed by ", sonner".
                                   C.txtCLIENT_Commentaire.Text &= ", sonner"
                                   Cliquer(C.CmdModifier)
                               Else
                                   Dim M = DirectCast(F, frmClient_Modifier)
                                   ' The contact typed at creation shows in row 1, column 1 of the
                                   ' contact grid.
                                   Assert.Equal("Paul Martin", M.TabClient_Contact(1, 1))
                                   M.txtCLIENT_Nom.Text = "Boulangerie Martin et Fils"
                                   Cliquer(M.cmdModifier)
                               End If
                               Return True
                           End Function, Sub() Menu(Principal, "Clients", "Rechercher"))
        Assert.Empty(Messages)
        ' Reloading from the database checks what was saved, not what the forms held.
        Client.ChargeClient(Id)
        Assert.Equal("Boulangerie Martin et Fils", Client.ClientEnCours.Client_Nom)
        Assert.Equal("Livrer avant 7 h, sonner", Client.ClientEnCours.Client_Commentaire)
        ' Modifying the client keeps its single contact instead of adding a copy.
        Assert.Equal(1, Client.ClientEnCours.Client_Contact.Count)

        ' Clients > Supprimer opens the selection list; the confirmation arrives as a message.
        Messages = Piloter(Function(F As Form)
                               Dim S = DirectCast(F, frmClient_Selectionner)
                               S.TabClient.Row = 1
                               Cliquer(S.cmdSelectionner)
                               Return True
                           End Function, Sub() Menu(Principal, "Clients", "Supprimer"))
        Principal.Dispose()
        Assert.Equal({"Etes-vous sûr de vouloir supprimer ce client ?"}, Messages)
        ' Deletion keeps the row and sets CLIENT_Actif to 1.
        Assert.Equal(1, CInt(Valeur("SELECT CLIENT_Actif FROM CLIENT WHERE CLIENT_ID=" & Id)))
    End Sub

    ' Fournisseurs : ajouté (un nom vide est refusé), puis Fournisseurs > Rechercher ouvre sa fiche.
    <Fact>
    Public Sub Fournisseur_AjouteEtModifie()
        BaseDeTest.Nouvelle()
        Dim Fournisseur As New clsFrs
        Dim Ajoute As Boolean
        ' As for clients, the first CmdAjouter with an empty name is refused and the second saves.
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmFRS_Modifier)
                                   Cliquer(M.CmdAjouter)
                                   M.txtFRS_Nom.Text = "Grossiste Nord"
                                   M.txtFRS_CP.Text = "59000"
                                   M.txtFRS_Ville.Text = "LILLE"
                                   Cliquer(M.CmdAjouter)
                                   Return True
                               End Function, Sub() Ajoute = Fournisseur.Ajouter())
        Assert.Equal({"Vous devez saisir le nom du fournisseur !"}, Messages)
        Assert.True(Ajoute)

        Dim Principal As New frmPrincipal
        Messages = Piloter(Function(F As Form)
                               If TypeOf F Is frmFRS_Selectionner Then
                                   Dim S = DirectCast(F, frmFRS_Selectionner)
                                   S.TabFRS.Row = 1
                                   Cliquer(S.cmdSelectionner)
                               Else
                                   Dim M = DirectCast(F, frmFRS_Modifier)
                                   M.txtFRS_Commentaire.Text = "Livraison le mardi"
                                   Cliquer(M.cmdModifier)
                               End If
                               Return True
                           End Function, Sub() Menu(Principal, "Fournisseurs", "Rechercher"))
        Principal.Dispose()
        Assert.Empty(Messages)
        ' ChargeFrs rereads the supplier whose ID FrsEnCours still holds from its creation, so the
        ' comment set through the menu comes from the database.
        Fournisseur.ChargeFrs(Fournisseur.FrsEnCours.Frs_ID)
        Assert.Equal("Livraison le mardi", Fournisseur.FrsEnCours.Frs_Commentaire)
        ' The city entered at creation survives the modification.
        Assert.Equal("LILLE", Fournisseur.FrsEnCours.Frs_Ville)
    End Sub

    ' Articles : deux tranches de prix (qui se chevauchent d'abord, ce qui est refusé) et une
    ' caractéristique ; GetPuHT rend le prix de la tranche de la quantité, bornes comprises.
    <Fact>
    Public Sub Article_DeuxTranchesDePrix()
        BaseDeTest.Nouvelle()
        Dim Article As New clsArt
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmART_Modifier)
                                   M.txtART_Libelle.Text = "Vis inox 4x40"
                                   M.OptPrixVariable.Checked = True
                                   ' Each tranche is lowest quantity, highest quantity, unit
                                   ' price: 1 to 99 at 0,50 and 50 to 1000 at 0,40, sharing
                                   ' quantities 50 to 99.
                                   For Each Tranche As String() In {New String() {"1", "99", "0,50"}, New String() {"50", "1000", "0,40"}}
                                       Cliquer(M.cmdPrix_Ajouter)
                                       For c As Integer = 0 To 2
                                           ' Each new tranche is the last grid row; its three
                                           ' columns are opened and typed in turn.
                                           M.TabPrix.StartEditing(M.TabPrix.Rows - 1, c)
                                           Saisir(M.TabPrix, Tranche(c))
                                       Next
                                   Next
                                   ' This first save is refused because of the overlap.
                                   Cliquer(M.CmdAjouter)
                                   ' Row 2 is the second tranche; its lowest quantity becomes 100,
                                   ' so the tranches run 1 to 99 and 100 to 1000 with no overlap.
                                   M.TabPrix.StartEditing(2, 0)
                                   Saisir(M.TabPrix, "100")
                                   Cliquer(M.cmdCaract_Ajouter)
                                   ' The add button opens the name cell of the new characteristic;
                                   ' its value then goes to row 1, column 1.
                                   Saisir(M.TabCaract, "Matière")
                                   M.TabCaract.StartEditing(1, 1)
                                   Saisir(M.TabCaract, "Inox A2")
                                   Cliquer(M.CmdAjouter)
                                   Return True
                               End Function, Sub() Assert.True(Article.Ajouter()))
        Assert.Equal({"Les tranches de prix ne doivent pas se chevaucher !"}, Messages)
        Dim Id As Long = CLng(Article.Art.Art_ID)
        ' 1 and 99 fall in the first tranche and 100 and 1000 in the second, so both bounds count;
        ' 1001 is in no tranche and gives 0.
        Assert.Equal(0.5D, Article.GetPuHT(Id, 1))
        Assert.Equal(0.5D, Article.GetPuHT(Id, 99))
        Assert.Equal(0.4D, Article.GetPuHT(Id, 100))
        Assert.Equal(0.4D, Article.GetPuHT(Id, 1000))
        Assert.Equal(0D, Article.GetPuHT(Id, 1001))
        Article.ChargeART(CStr(Id))
        ' Both tranches are stored after reloading.
        Assert.Equal(2, Article.Art.Art_Prix.Count)
        Assert.Equal("Inox A2", CType(Article.Art.Art_Caract(1), clsArt.sArt_Caract).Art_Valeur)
    End Sub

    ' Marges (clsArt.AfficherMarge) : 12 d'achat à 25 % de marge font 15 HT et 18 TTC à 20 %.
    <Fact>
    Public Sub Marge_DonneLePrixDeVente()
        BaseDeTest.Nouvelle()
        Dim PuHT As Decimal
        ' AfficherMarge opens frmART_Marge with the default VAT ID, and its return after the
        ' selection button is the HT price.
        Dim Messages = Piloter(Function(F As Form)
                                   Dim G = DirectCast(F, frmART_Marge)
                                   G.txtPuHA.Text = "12"
                                   G.txtMarge.Text = "25"
                                   G.CalcFromPuHA()                     ' en quittant la marge
                                   ' Worked numbers: 12 with a 25 % margin is 12 × 1.25 = 15 HT;
                                   ' with the 20 % default VAT, 15 × 1.2 = 18 TTC.
                                   Assert.Equal(18D, ModNombre.FaireNombre(G.txtPUTTC.Text))
                                   Cliquer(G.CmdSelectionne)
                                   Return True
                               End Function, Sub() PuHT = New clsArt().AfficherMarge(0, New clsTVA().GetID_Defaut(), True))
        Assert.Empty(Messages)
        ' The returned price is the 15 HT, not the 18 TTC shown.
        Assert.Equal(15D, PuHT)
    End Sub

    ' Articles > Entrées de stock : une entrée ajoutée (sans numéro de livraison, refusée), modifiée
    ' puis supprimée déplace chaque fois le stock de l'article ; l'état du stock le valorise.
    <Fact>
    Public Sub EntreesDeStock_DeplacentLeStockDeLArticle()
        BaseDeTest.Nouvelle()
        Dim Article As New clsArt
        ' The stocked article starts at 10; every later figure is measured from there.
        Piloter(Function(F As Form)
                    Dim M = DirectCast(F, frmART_Modifier)
                    M.txtART_Libelle.Text = "Peinture blanche 1L"
                    M.chkART_IsStock.Checked = True
                    M.txtART_Stock.Text = "10"
                    Cliquer(M.CmdAjouter)
                    Return True
                End Function, Sub() Assert.True(Article.Ajouter()))
        ' Reads the stored stock at each call, so each call shows the effect of the last action.
        Dim Stock As Func(Of Decimal) = Function() CDec(Valeur("SELECT ART_Stock FROM ART WHERE ART_ID=" & Article.Art.Art_ID))
        Dim Vus As New List(Of Decimal)
        Dim Messages As List(Of String)
        ' Le choix de l'article lit les colonnes à montrer dans la configuration : une neuve, à part.
        Using Temporaire As New ConfigTemporaire("ref")
            Assert.Equal("", New ClsConfigXML().CreerConfigXML())
            Messages = Piloter(Function(F As Form)
                                   ' Four forms arrive: the article list, the entry form for
                                   ' adding or modifying, the stock state, and, in the last
                                   ' branch, the entry management window.
                                   If TypeOf F Is frmART_Selectionner Then
                                       Dim S = DirectCast(F, frmART_Selectionner)
                                       S.TabArt.Row = 1
                                       Cliquer(S.CmdSelectionne)
                                   ElseIf TypeOf F Is frmART_Stock_Modifier Then
                                       Dim E = DirectCast(F, frmART_Stock_Modifier)
                                       ' A new entry opens with an empty delivery number, so a
                                       ' first add raises the refusal; an entry opened for
                                       ' modification already holds BL-1 and skips it.
                                       If E.txtART_Stock_entree_Nom.Text = "" Then Cliquer(E.CmdAjouter)
                                       E.txtART_Stock_entree_Nom.Text = "BL-1"
                                       ' The window title tells the two uses apart: 5 when adding,
                                       ' 8 when modifying.
                                       E.txtART_Stock_entree_Qte.Text = If(E.Text.StartsWith("Ajouter"), "5", "8")
                                       E.txtART_STOCK_ENTREE_Prix_Achat_HT.Text = "2"
                                       Cliquer(If(E.Text.StartsWith("Ajouter"), E.CmdAjouter, E.cmdModifier))
                                   ElseIf TypeOf F Is frmART_Stock Then
                                       Dim S = DirectCast(F, frmART_Stock)
                                       ' Filter index 0 then a refresh puts the article in row 1,
                                       ' whose stock value is recorded.
                                       S.cmbFiltre.SelectedIndex = 0
                                       Cliquer(S.cmdActualiser)
                                       Vus.Add(CDec(S.TabArt(1, S.Col_ART_Stock_Valeur)))
                                       Cliquer(S.cmdAnnuler)
                                   Else
                                       Dim G = DirectCast(F, frmART_Stock_Entree_Gestion)
                                       ' Adding an entry of 5 raises the stock from 10 to 15.
                                       Cliquer(G.cmdCaract_Ajouter)
                                       Vus.Add(Stock())
                                       G.TabArt.Row = 1
                                       ' Changing the entry to 8 gives 18: 10 plus the entry's new
                                       ' quantity, not 15 plus 8.
                                       Cliquer(G.cmdCaract_Modifier)
                                       Vus.Add(Stock())
                                       ' The stock state values the article at 36, matching 18
                                       ' units at the purchase price of 2.
                                       Call New clsArt().Stock_Afficher()
                                       ' Deleting the entry, once confirmed, brings the stock back
                                       ' to 10.
                                       Cliquer(G.cmdCaract_Supprimer)
                                       Vus.Add(Stock())
                                       Cliquer(G.cmdAnnuler)
                                   End If
                                   Return True
                               End Function, Sub() Article.ART_Stock_Entree_Gestion())
        End Using
        Assert.Equal({"Vous devez saisir le numéro de livraison !", "Etes-vous sûr de vouloir supprimer cette entrée et restaurer le stock ?"}, Messages)
        ' The values in recorded order: after adding, after modifying, the stock value, after
        ' deleting.
        Assert.Equal({15D, 18D, 36D, 10D}, Vus)
    End Sub

    ' Fournisseurs > Supprimer : sans confirmation le fournisseur reste ; confirmé, il quitte la
    ' liste des fournisseurs actifs.
    <Fact>
    Public Sub Fournisseur_SupprimeDepuisLeMenu()
        BaseDeTest.Nouvelle()
        Dim Fournisseur As New clsFrs
        ' Created directly without a form; FrsEnCours keeps its ID.
        Assert.True(Fournisseur.Ajouter("Grossiste Nord", "12 quai de la Gare", "1"))
        Dim Principal As New frmPrincipal
        ' The reply to the confirmation is Piloter's third argument, so one function covers both
        ' refusal and acceptance.
        Dim Supprimer = Function(Reponse As DialogResult) Piloter(Function(F As Form)
                                                                      Dim S = DirectCast(F, frmFRS_Selectionner)
                                                                      S.TabFRS.Row = 1
                                                                      Cliquer(S.cmdSelectionner)
                                                                      Return True
                                                                  End Function, Sub() Menu(Principal, "Fournisseurs", "Supprimer"), Reponse)

        ' Answering No still shows the prompt, and FRS_Actif stays 0, the value of a supplier in
        ' use.
        Assert.Equal({"Etes-vous sûr de vouloir supprimer ce fournisseur ?"}, Supprimer(DialogResult.No))
        Assert.Equal(0, CInt(Valeur("SELECT FRS_Actif FROM FRS WHERE FRS_ID=" & Fournisseur.FrsEnCours.Frs_ID)))
        Assert.Equal({"Etes-vous sûr de vouloir supprimer ce fournisseur ?"}, Supprimer(DialogResult.Yes))
        Principal.Dispose()
        ' After Yes, no supplier keeps FRS_Actif at 0.
        Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM FRS WHERE FRS_Actif=0")))
    End Sub

    ' Clients, Fournisseurs et Articles > Imprimer une fiche : la fiche choisie dans la fenêtre de
    ' sélection s'ouvre en aperçu (frmPrint_Apercu), dont le document s'imprime sur une page.
    <Fact>
    Public Sub Fiches_ImprimeesDepuisLeMenu()
        BaseDeTest.Nouvelle()
        Assert.True(New ClsClient().Ajouter("Boulangerie Martin", "10 rue Neuve", "1"))
        Assert.True(New clsFrs().Ajouter("Grossiste Nord", "12 quai de la Gare", "1"))
        ' The article is inserted by SQL; the TVA, unit and family IDs it names must exist in the
        ' starting base.
        Dim DB As New ClsDatabase
        DB.SQL = "INSERT INTO ART (ART_Reference, ART_Libelle, ART_ReferenceFRS, ART_Commentaire, TVA_ID, UNITE_ID, ART_FAM_ID, ART_Actif, ART_IsStock, ART_Stock, ART_IsStock_Alerte, ART_Stock_Alerte) VALUES ('VIS', 'Vis inox', 'GN-4040', '', 4, 1, 1, 0, 0, 0, 0, 0)"
        DB.Execute()
        DB.Dispose()
        ' Le choix de l'article lit les colonnes à montrer dans la configuration : une neuve, à part.
        Using Temporaire As New ConfigTemporaire("fiches")
            Assert.Equal("", New ClsConfigXML().CreerConfigXML())
            Dim Principal As New frmPrincipal
            ' Each menu opens its own selection list, then the preview.
            For Each Rubrique As String In {"Clients", "Fournisseurs", "Articles"}
                ' Pages is reset per menu, so each menu must produce its own page count.
                Dim Pages As Integer = 0
                Assert.Empty(Piloter(Function(F As Form)
                                         If TypeOf F Is frmPrint_Apercu Then
                                             ' A PreviewPrintController renders pages in memory
                                             ' instead of sending them to a printer;
                                             ' GetPreviewPageInfo then holds one entry per page.
                                             Dim Controleur As New Drawing.Printing.PreviewPrintController
                                             Dim Document = DirectCast(F, frmPrint_Apercu).Apercu.Document
                                             Document.PrintController = Controleur
                                             Document.Print()
                                             Pages = Controleur.GetPreviewPageInfo().Length
                                             ' The preview is closed once counted so the menu
                                             ' action can end.
                                             F.Close()
                                         ElseIf TypeOf F Is frmClient_Selectionner Then
                                             DirectCast(F, frmClient_Selectionner).TabClient.Row = 1
                                             Cliquer(DirectCast(F, frmClient_Selectionner).cmdSelectionner)
                                         ElseIf TypeOf F Is frmFRS_Selectionner Then
                                             DirectCast(F, frmFRS_Selectionner).TabFRS.Row = 1
                                             Cliquer(DirectCast(F, frmFRS_Selectionner).cmdSelectionner)
                                         Else
                                             ' The last branch is the article list, the only form
                                             ' left.
                                             DirectCast(F, frmART_Selectionner).TabArt.Row = 1
                                             Cliquer(DirectCast(F, frmART_Selectionner).CmdSelectionne)
                                         End If
                                         Return True
                                     End Function, Sub() Menu(Principal, Rubrique, "Imprimer une fiche")))
                Assert.Equal(1, Pages)
            Next
            Principal.Dispose()
        End Using
    End Sub

End Class
