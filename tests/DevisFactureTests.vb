Imports System.Windows.Forms
Imports System.Linq
Imports C1.Win.C1FlexGrid.Classic

''' <summary>
''' Devis et factures par clsDevis et clsFact, comme le programme les enchaîne : l'éditeur
''' (frmDEVIS_Modifier, frmFACT_Modifier), la sortie (frmFACT_Sortie) et le transfert
''' (frmFACT_Transfert) s'ouvrent en fenêtres modales, que Piloter remplit et valide ; puis les
''' règles de totaux, de remises et de TVA de l'éditeur de devis.
''' </summary>
Public Class DevisFactureTests

    ' Colonnes du corps créées par l'assistant (defENTETE) : Référence, Désignation, Quantité, PU HT, Montant HT
    Private Const Col_Ref As Integer = 1, Col_Nom As Integer = 2, Col_Qte As Integer = 3

#Region "Outils"

    ''' <summary>
    ''' Runs one statement through its own ClsDatabase and disposes it at once, so the data helpers
    ''' share no open connection.
    ''' </summary>
    Private Shared Sub Executer(ByVal SQL As String)
        Dim DB As New ClsDatabase
        DB.SQL = SQL
        DB.Execute()
        DB.Dispose()
    End Sub

    ''' <summary>
    ''' Deux articles : CH, chaise à 100 HT au taux normal (20 %), et L'V, livre à 20 HT au taux
    ''' réduit (5,5 %).
    ''' </summary>
    Private Shared Sub Articles()
        ' The later totals confirm that TVA_ID 4 is 20 % and TVA_ID 2 is 5,5 %. The doubled quote
        ' in 'L''V' is SQL escaping, so the stored reference is L'V, the text Saisir types later.
        Executer("INSERT INTO ART (ART_ID, ART_Reference, ART_Libelle, ART_ReferenceFRS, ART_Commentaire, TVA_ID, UNITE_ID, ART_FAM_ID, ART_Actif, ART_IsStock, ART_Stock, ART_IsStock_Alerte, ART_Stock_Alerte) VALUES (1, 'CH', 'Chaise', '', '', 4, 1, 1, 0, 0, 0, 0, 0)")
        Executer("INSERT INTO ART (ART_ID, ART_Reference, ART_Libelle, ART_ReferenceFRS, ART_Commentaire, TVA_ID, UNITE_ID, ART_FAM_ID, ART_Actif, ART_IsStock, ART_Stock, ART_IsStock_Alerte, ART_Stock_Alerte) VALUES (2, 'L''V', 'Livre', '', '', 2, 1, 1, 0, 0, 0, 0, 0)")
        ' One price row per article, 100 and 20, which gives the quote total checked later: 100 +
        ' 3 x 20 = 160 HT.
        Executer("INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES (1, -1, -1, 100)")
        Executer("INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES (2, -1, -1, 20)")
    End Sub

    ''' <summary>
    ''' Saisie d'une cellule comme au clavier : l'éditeur s'ouvre (BeforeEdit, ajout de ligne sur
    ''' la dernière), reçoit le texte et se ferme (AfterEdit).
    ''' </summary>
    Private Shared Sub Saisir(ByVal Grille As C1FlexGridClassic, ByVal Ligne As Integer, ByVal Colonne As Integer, ByVal Texte As String)
        ' Opening the editor on the target cell runs the grid's before-edit handling, including
        ' the new row added when the cell is on the last row.
        Grille.StartEditing(Ligne, Colonne)
        ' If the grid refuses the edit, Editor stays Nothing and the test stops here instead of
        ' failing on a null reference one line down.
        Assert.NotNull(Grille.Editor)
        Grille.Editor.Text = Texte
        ' Starting an edit on cell 0,0 ends the pending one, which commits the typed text through
        ' the grid's after-edit handling before the caller's next step.
        Grille.StartEditing(0, 0)
    End Sub

    ''' <summary>Délai donné à Piloter : au bout de 30 s, toute fenêtre encore ouverte est fermée et le test échoue.</summary>
    Private Const Delai As Integer = 30

    ''' <summary>
    ''' Dismisses the output dialog through its cancel button, so the save started by cmdAjouter can
    ''' return to the caller.
    ''' </summary>
    Private Shared Sub SortieAnnulee(ByVal F As Form)
        CType(F, frmFACT_Sortie).cmdAnnuler.PerformClick()
    End Sub

    ''' <summary>
    ''' Crée par clsDevis.Ajouter, pour le client Dupont SA, un devis de deux articles (une chaise,
    ''' trois livres) et d'une ligne de texte ; rend son identifiant.
    ''' </summary>
    Private Shared Function DevisDeDeuxArticles() As String
        Dim Devis As New clsDevis
        Dim Retour As Boolean
        ' Piloter runs the action given as its second argument and hands each modal form to this
        ' callback. Elsewhere its result is compared with message texts, so Assert.Empty here
        ' means the save raised no message box.
        Assert.Empty(Piloter(Function(F)
                                 ' The callback returns True for the forms it drove and False for
                                 ' any other.
                                 If TypeOf F Is frmDEVIS_Modifier Then
                                     Dim D As frmDEVIS_Modifier = F
                                     D.txtDEVIS_Client_Nom.Text = "Dupont SA"
                                     ' Switches to the body tab; DoEvents lets the grid finish
                                     ' that switch before cells are typed.
                                     D.cmdTab_corp.PerformClick()
                                     Application.DoEvents()
                                     ' Row 1 gets no quantity and row 2 gets 3; the reopened quote
                                     ' shows 100,00 and 60,00, so an empty quantity counts as 1.
                                     ' Row 3 has only a designation, which makes it a text line
                                     ' with no amount. Each entry on the last row adds the next
                                     ' row.
                                     Saisir(D.TabCorp, 1, Col_Ref, "CH")
                                     Saisir(D.TabCorp, 2, Col_Ref, "L'V")
                                     Saisir(D.TabCorp, 2, Col_Qte, "3")
                                     Saisir(D.TabCorp, 3, Col_Nom, "Livraison offerte")
                                     ' Saving is what lets Devis.Ajouter return; the output dialog
                                     ' that follows is cancelled by the other branch.
                                     D.cmdAjouter.PerformClick()
                                 ElseIf TypeOf F Is frmFACT_Sortie Then
                                     SortieAnnulee(F)
                                 Else
                                     Return False
                                 End If
                                 Return True
                             End Function, Sub() Retour = Devis.Ajouter(), Delai:=Delai))
        Assert.True(Retour)
        ' After Ajouter, DevisEnCours holds the quote just saved, so its id is the one returned.
        Return Devis.DevisEnCours.Devis_ID
    End Function

    ''' <summary>
    ''' Returns the amount of the first footer entry whose type matches; for example, "TOTALHTNET"
    ''' gives 160 for the two-article quote. It returns -1 when nothing matches, so a missing total
    ''' fails the assertion with a value instead of an exception.
    ''' </summary>
    Private Shared Function Pied(ByVal Devis As clsDevis, ByVal Type As String) As Decimal
        For Each P As clsDevis.sDevis_Pied In Devis.DevisEnCours.Devis_Pied
            If P.Devis_Pied_Type = Type Then Return P.Devis_Pied_Montant
        Next
        Return -1
    End Function

#End Region

#Region "Travaux"

    <Fact>
    Public Sub DevisDeDeuxArticlesEnregistreEtRouvert()
        ' Each test starts from a fresh database, so numbering restarts and the first quote is
        ' DEVIS000001.
        BaseDeTest.Nouvelle()
        Articles()
        Dim Devis As New clsDevis
        Devis.ChargeDevis(DevisDeDeuxArticles())

        ' Numéro : préfixe DEVIS et souche à six chiffres ; 100 à 20 % et 3 x 20 à 5,5 %
        Assert.Equal("DEVIS000001", Devis.DevisEnCours.Devis_Num)
        Assert.Equal(3, Devis.DevisEnCours.Devis_Detail.Count)
        ' 160 = 100 + 3 x 20. TVA 23,3 = 20 % of 100 + 5,5 % of 60 (20 + 3,3). TTC 183,3 = 160 +
        ' 23,3.
        Assert.Equal(160D, Pied(Devis, "TOTALHTNET"))
        Assert.Equal(23.3D, Pied(Devis, "TOTALTVA"))
        Assert.Equal(183.3D, Pied(Devis, "TOTALTTCNET"))
        Dim Taux As New List(Of String)
        For Each T As clsDevis.sDevis_TVA In Devis.DevisEnCours.Devis_TVA
            ' Rates with no base are skipped. Each kept rate is written as rate:base:amount with
            ' the current culture's decimal comma, e.g. 5,5:60:3,3.
            If T.Devis_TVA_Base <> 0 Then Taux.Add(T.Devis_TVA_TxTva & ":" & T.Devis_TVA_Base & ":" & T.DEVIS_TVA_Montant)
        Next
        Assert.Equal({"5,5:60:3,3", "20:100:20"}, Taux.ToArray())

        ' Rouvert, l'éditeur montre les mêmes lignes et les mêmes totaux
        Dim Lignes As String = "", Net As String = "", TVA As String = "", Restantes As String = ""
        ' The delete confirmation is the only message expected while the editor is open; the lines
        ' read afterwards show that the answer removed the row.
        Assert.Equal({"Etes-vous sûr de vouloir supprimer cette ligne ?"}, Piloter(Function(F)
                                 If TypeOf F IsNot frmDEVIS_Modifier Then Return False
                                 Dim D As frmDEVIS_Modifier = F
                                 ' The last grid row is the empty one left for a new entry, so
                                 ' rows 1 to Rows - 2 are the three saved lines.
                                 For i = 1 To D.TabCorp.Rows - 2
                                     ' Column 5 is the HT amount; the text line has none, hence
                                     ' the empty value after the slash.
                                     Lignes &= D.Lignes(i).ART_Nom & "/" & D.TabCorp(i, 5) & ";"
                                 Next
                                 Net = D.lblTot_TTCNet.Text
                                 TVA = D.lblTot_TVA.Text
                                 ' Supprimer la ligne du livre laisse les deux autres.
                                 D.TabCorp.Row = 2
                                 Cliquer(D.cmdCorp_Supprimer_Ligne)
                                 For i = 1 To D.TabCorp.Rows - 2
                                     Restantes &= D.Lignes(i).ART_Nom & ";"
                                 Next
                                 ' Cancelling leaves the deletion unsaved; only the editor's
                                 ' displayed state was checked.
                                 D.cmdAnnuler.PerformClick()
                                 Return True
                             End Function, Sub() Devis.Modifier(Devis.DevisEnCours.Devis_ID), Delai:=Delai))
        Assert.Equal("Chaise/100,00;Livre/60,00;Livraison offerte/;", Lignes)
        Assert.Equal("Chaise;Livraison offerte;", Restantes)
        Assert.Equal("183,30", Net)
        Assert.Equal("23,30", TVA)
    End Sub

    <Fact>
    Public Sub DevisTransfereEnFactureNumeroteeSelonLesReglages()
        BaseDeTest.Nouvelle()
        Articles()
        Dim DEVIS_ID As String = DevisDeDeuxArticles()
        ' #ANNEE# in the prefix becomes the current year. With the counter at 41, the transfer
        ' takes 42: F<year>-000042.
        SetConfigValeur("CONFIG_COMPO_PREFIXE_FACT", "F#ANNEE#-")
        SetConfigValeur("SOUCHE_FACT", "41")

        Dim Facture As New clsFact
        Dim FACT_ID As String = ""
        Assert.Empty(Piloter(Function(F)
                                 If TypeOf F IsNot frmFACT_Transfert Then Return False
                                 ' The transfer dialog is validated with the values it proposes.
                                 CType(F, frmFACT_Transfert).cmdValider.PerformClick()
                                 Return True
                             End Function, Sub() FACT_ID = Facture.TransfertDevis(DEVIS_ID), Delai:=Delai))

        Facture.ChargeFact(FACT_ID)
        Assert.Equal("F" & Now.Year & "-000042", Facture.FactureEnCours.Fact_Num)
        ' The invoice counter has moved to the number just used.
        Assert.Equal(42, Souche_GetLast(eSouche.Fact))
        Assert.Equal(3, Facture.FactureEnCours.Fact_Detail.Count)
        Dim Net As Decimal = -1
        For Each P As clsFact.sFact_Pied In Facture.FactureEnCours.Fact_Pied
            If P.Fact_Pied_Type = "TOTALTTCNET" Then Net = P.Fact_Pied_Montant
        Next
        Assert.Equal(183.3D, Net)
        ' L'échéancier de la facture reprend le net à payer
        Assert.Equal(183.3D, New clsRegl().SommeReglement(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, True))
    End Sub

    <Fact>
    Public Sub AvoirEnregistreParLEditeurDeFacture()
        BaseDeTest.Nouvelle()
        Articles()
        Dim Facture As New clsFact
        Dim Retour As Boolean
        Assert.Empty(Piloter(Function(F)
                                 If TypeOf F Is frmFACT_Modifier Then
                                     Dim D As frmFACT_Modifier = F
                                     ' A credit note is saved with Fact_Type 1.
                                     D.OptTypeAvoir.Checked = True
                                     D.txtFact_Client_Nom.Text = "Dupont SA"
                                     D.cmdTab_corp.PerformClick()
                                     Application.DoEvents()
                                     Saisir(D.TabCorp, 1, Col_Ref, "CH")
                                     D.cmdAjouter.PerformClick()
                                 ElseIf TypeOf F Is frmFACT_Sortie Then
                                     SortieAnnulee(F)
                                 Else
                                     Return False
                                 End If
                                 Return True
                             End Function, Sub() Retour = Facture.Ajouter(), Delai:=Delai))

        Assert.True(Retour)
        Assert.Equal(1, Facture.FactureEnCours.Fact_Type)
        ' The credit note takes the FACT prefix and the first number of the fresh database.
        Assert.Equal("FACT000001", Facture.FactureEnCours.Fact_Num)
        ' 120 = the chair's 100 HT plus 20 % TVA.
        Assert.Equal(120D, New clsRegl().SommeReglement(Facture.FactureEnCours.Fact_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, True))
    End Sub

    ' Devis > Ouvrir un devis : le numéro saisi, apostrophe comprise, ouvre son devis ; un numéro
    ' inconnu est refusé.
    <Fact>
    Public Sub DevisOuvertParSonNumero()
        BaseDeTest.Nouvelle()
        Articles()
        Dim DEVIS_ID As String = DevisDeDeuxArticles()
        ' The doubled quote stores D'1, so the number typed at the menu prompt must keep its
        ' apostrophe all the way to the lookup.
        Executer("UPDATE DEVIS SET DEVIS_Num='D''1' WHERE DEVIS_ID=" & DEVIS_ID)
        Dim Principal As New frmPrincipal
        Dim Ouvert As String = ""
        ' Each call opens the menu entry again, and the number prompt is answered by Saisie with
        ' Num. When the quote opens, the name on its second line is kept and the editor is
        ' cancelled.
        Dim Ouvrir = Function(Num As String) Piloter(Function(F)
                                                         If TypeOf F Is frmDEVIS_Modifier Then
                                                             Ouvert = CType(F, frmDEVIS_Modifier).Lignes(2).ART_Nom
                                                             CType(F, frmDEVIS_Modifier).cmdAnnuler.PerformClick()
                                                             Return True
                                                         End If
                                                         Return Saisie(F, Num)
                                                     End Function, Sub() Menu(Principal, "Devis", "Ouvrir un devis"), Delai:=Delai)
        Assert.Empty(Ouvrir("D'1"))
        Assert.Equal("Livre", Ouvert)
        ' An unknown number opens no editor; its one message is the whole result.
        Assert.Equal({"Le devis D'2 n'existe pas !"}, Ouvrir("D'2"))
        Principal.Dispose()
    End Sub

    <Fact>
    Public Sub DevisSansClientRefuse()
        BaseDeTest.Nouvelle()
        Dim Devis As New clsDevis
        Dim Retour As Boolean = True
        ' Le message du refus est une MsgBox : Piloter la lit et la ferme, puis l'éditeur est annulé
        Dim Message As String = String.Join("|", Piloter(Function(F)
                                                             If TypeOf F IsNot frmDEVIS_Modifier Then Return False
                                                             Dim D As frmDEVIS_Modifier = F
                                                             ' With no client name, the save is refused through a
                                                             ' message box; cancelling then closes the editor so
                                                             ' that Ajouter can return.
                                                             D.cmdAjouter.PerformClick()
                                                             D.cmdAnnuler.PerformClick()
                                                             Return True
                                                         End Function, Sub() Retour = Devis.Ajouter(), DialogResult.OK, Delai))
        ' Nothing was saved, so Ajouter returns False.
        Assert.False(Retour)
        Assert.Contains("Vous devez saisir le nom du client !", Message)
    End Sub

    ' Devis > Supprimer un devis : le numéro est demandé comme pour "Ouvrir un devis" ; un devis qui
    ' n'est pas le dernier est refusé, le dernier est supprimé avec ses lignes une fois confirmé.
    <Fact>
    Public Sub DevisSupprimeDepuisLeMenu_SeulLeDernier()
        BaseDeTest.Nouvelle()
        Articles()
        Dim Premier As String = DevisDeDeuxArticles()
        Dim Dernier As String = DevisDeDeuxArticles()
        Dim Principal As New frmPrincipal
        Dim Numero As String = "DEVIS000001"
        ' Each call opens Supprimer un devis again and answers the number prompt with Numero as it
        ' stands when the call runs.
        Dim Supprimer = Function() Piloter(Function(F) Saisie(F, Numero), Sub() Menu(Principal, "Devis", "Supprimer un devis"), Delai:=Delai)

        ' DEVIS000001 is the first of the two quotes, not the last, so deletion is refused before
        ' any confirmation.
        Assert.Equal({"Vous ne pouvez supprimer que le dernier devis émis !"}, Supprimer())
        ' With Nothing, Saisie gets no number; this run reaches the confirmation for the last
        ' quote.
        Numero = Nothing
        Assert.Equal({"Etes-vous sûr de vouloir supprimer ce devis ?"}, Supprimer())
        Principal.Dispose()
        Assert.Equal({Premier}, Lire("SELECT DEVIS_ID FROM DEVIS"))
        ' Only the first quote remains, the deleted quote's detail lines are gone, and the quote
        ' counter steps back from 2 to 1.
        Assert.Empty(Lire("SELECT DEVIS_ID FROM DEVIS_DETAIL WHERE DEVIS_ID=" & Dernier))
        Assert.Equal(1, Souche_GetLast(eSouche.Devis))
    End Sub

    ' Factures > Supprimer une facture, choisie dans frmFACT_Selectionner parmi celles de son
    ' client : une facture qui n'est pas la dernière est refusée, la dernière est supprimée.
    <Fact>
    Public Sub FactureSupprimeeDepuisLeMenu_SeuleLaDerniere()
        BaseDeTest.Nouvelle()
        Articles()
        Dim Factures As New List(Of String)
        ' Two quotes are created, and each is transferred into an invoice in turn.
        For Each DEVIS_ID As String In {DevisDeDeuxArticles(), DevisDeDeuxArticles()}
            Assert.Empty(Piloter(Function(F)
                                     If TypeOf F IsNot frmFACT_Transfert Then Return False
                                     Dim T As frmFACT_Transfert = F
                                     ' The number field can be edited only under manual numbering,
                                     ' and then the invoice gets F-MAIN.
                                     If Not T.txtFACT_Num.ReadOnly Then T.txtFACT_Num.Text = "F-MAIN"
                                     T.cmdValider.PerformClick()
                                     Return True
                                 End Function, Sub() Factures.Add(New clsFact().TransfertDevis(DEVIS_ID)), Delai:=Delai))
            ' La seconde facture est numérotée à la main.
            SetConfigValeur("CONFIG_COMPO_NUMAUTO_FACT", "0")
        Next
        Dim Principal As New frmPrincipal
        ' FACT_ID serves only to find the client whose invoices the selection dialog lists; both
        ' invoices belong to the same client.
        Dim Supprimer = Function(FACT_ID As String) Piloter(Function(F)
                                                                ' Every form met is cast to the selection dialog, so
                                                                ' any other modal form fails the cast.
                                                                Dim S As frmFACT_Selectionner = F
                                                                S.Init(Lire("SELECT CLIENT_ID FROM FACT WHERE FACT_ID=" & FACT_ID).Single())
                                                                ' Row 1 of the list is selected, then confirmed with
                                                                ' cmdSelectionner.
                                                                S.TabFact.Row = 1
                                                                S.cmdSelectionner.PerformClick()
                                                                Return True
                                                            End Function, Sub() Menu(Principal, "Factures", "Supprimer une facture"), Delai:=Delai)

        Assert.Equal({"Vous ne pouvez supprimer que la dernière facture émise !"}, Supprimer(Factures(0)))
        Assert.Equal({"Etes-vous sûr de vouloir supprimer cette facture ?"}, Supprimer(Factures(1)))
        Principal.Dispose()
        ' Only the first invoice remains, and the second one's detail lines were deleted with it.
        Assert.Equal({Factures(0)}, Lire("SELECT FACT_ID FROM FACT"))
        Assert.Empty(Lire("SELECT FACT_ID FROM FACT_DETAIL WHERE FACT_ID=" & Factures(1)))
        ' Elle ne portait pas le dernier numéro automatique : le compteur le garde.
        Assert.Equal(1, Souche_GetLast(eSouche.Fact))
    End Sub

#End Region

#Region "Règles de calcul"

    ''' <summary>
    ''' Editeur de devis prêt, avec deux lignes : 1000 HT à 20 % et 100 HT à 5,5 %.
    ''' </summary>
    Private Shared Function EditeurDeuxLignes() As frmDEVIS_Modifier
        ' Builds an editor with no typed input. The lines are set directly in Lignes, so totals
        ' are computed only when a test asks for them.
        BaseDeTest.Nouvelle()
        Dim D As New frmDEVIS_Modifier
        D.Init()
        ' Four rows: the header, the two lines and the empty last row.
        D.TabCorp.Rows = 4
        D.TABCorp_ApresAjouterLigne(1)
        For Each L In {New With {.Row = 1, .HT = 1000D, .Taux = 20D}, New With {.Row = 2, .HT = 100D, .Taux = 5.5D}}
            With D.Lignes(L.Row)
                .Qte = 1
                .PUHT = L.HT
                .MontantHT = L.HT
                .TxTVA = L.Taux
                ' 1000 gives 1200 TTC and 200 TVA; 100 gives 105,50 TTC and 5,50 TVA.
                .MontantTTC = L.HT * (1 + L.Taux / 100)
                .MontantTVA = .MontantTTC - .MontantHT
            End With
        Next
        Return D
    End Function

    <Fact>
    Public Sub RemisesEnCascadeEtTVARepartieSurLesTaux()
        Dim D As frmDEVIS_Modifier = EditeurDeuxLignes()
        ' Remise de 10 % puis de 5 % sur le reste, puis un montant TTC déduit
        D.TabHT(1, 1) = "-10"
        D.TabHT.Rows += 1
        D.TabHT(2, 0) = "Fidélité"
        D.TabHT(2, 1) = "-5"
        D.TabTTC.Rows += 1
        D.TabTTC(1, 0) = "Geste"
        D.TabTTC(1, 2) = "-16,20"
        D.TabCorp_AfficherLigne(1, True, False)

        ' This culture groups thousands with non-breaking spaces, so they are replaced before
        ' comparing.
        Assert.Equal("1 100,00", D.lblTot_HTBrut.Text.Replace(ChrW(160), " "))
        Assert.Equal("-110,00", D.TabHT(1, 2))
        ' The second discount applies to what the first leaves: 5 % of 990 = 49,50, so HT net =
        ' 1100 - 110 - 49,50 = 940,50.
        Assert.Equal("-49,50", D.TabHT(2, 2))
        Assert.Equal("940,50", D.lblTot_HTnet.Text)
        ' Chaque taux porte sa part de la remise : 200 x 940,5 / 1100 et 5,5 x 940,5 / 1100
        Assert.Equal("855,00|171,00", D.TabPIED_TVA(4, 0) & "|" & D.TabPIED_TVA(4, 2))
        ' 100 x 940,5 / 1100 = 85,50, and its TVA of 4,7025 shows as 4,70.
        Assert.Equal("85,50|4,70", D.TabPIED_TVA(2, 0) & "|" & D.TabPIED_TVA(2, 2))
        ' 171 + 4,70 = 175,70. TTC gross is 940,50 + 175,70 = 1116,20, and the 16,20 TTC deduction
        ' brings it to 1100,00.
        Assert.Equal("175,70", D.lblTot_TVA.Text)
        Assert.Equal("1 116,20", D.lblTot_TTCBrut.Text.Replace(ChrW(160), " "))
        Assert.Equal("1 100,00", D.lblTot_TTCNet.Text.Replace(ChrW(160), " "))
        D.Dispose()
    End Sub

    <Fact>
    Public Sub TVAForceeSurToutesLesLignesSaufLesLignesAZero()
        Dim D As frmDEVIS_Modifier = EditeurDeuxLignes()
        D.Lignes(2).TxTVA = 0
        D.Lignes(2).MontantTTC = 100
        D.Lignes(2).MontantTVA = 0
        For i = 0 To D.cmbDEVIS_TVA.Items.Count - 1
            If CType(D.cmbDEVIS_TVA.Items(i), ClsItem).ID = "2" Then D.cmbDEVIS_TVA.SelectedIndex = i
        Next
        D.OptTVAForcer.Checked = True

        Assert.Equal(5.5D, D.Lignes(1).TxTVA)
        Assert.Equal(1055D, D.Lignes(1).MontantTTC)
        Assert.Equal(0D, D.Lignes(2).TxTVA)
        Assert.Equal("55,00", D.lblTot_TVA.Text)
        D.Dispose()
    End Sub

    <Fact>
    Public Sub RemiseEtTVAParLigneSaisiesDansLeCorps()
        BaseDeTest.Nouvelle()
        ' Two extra body columns, 6 for the line discount and 7 for its TVA rate, go into the
        ' header definition before the editor builds its grid.
        Executer("INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (6, 'Remise', 15, 1, 10)")
        Executer("INSERT INTO defENTETE (ORDRE, LIBELLE, TYPE, Imprimer, TAILLE) VALUES (7, 'TVA', 10, 1, 10)")
        Dim D As New frmDEVIS_Modifier
        D.Init()
        ' The form is shown before typing, since the cells are edited through the grid's editor.
        D.Show()
        D.cmdTab_corp.PerformClick()
        Application.DoEvents()
        Saisir(D.TabCorp, 1, Col_Nom, "Pose")
        Saisir(D.TabCorp, 1, Col_Qte, "2")
        ' Column 4 is the HT unit price.
        Saisir(D.TabCorp, 1, 4, "50")
        Saisir(D.TabCorp, 1, 6, "10")
        ' The rate is typed with its percent sign and a decimal comma, and is read as 5,5.
        Saisir(D.TabCorp, 1, 7, "5,50 %")

        ' 2 x 50 moins 10 % : 90 HT, remise de 10 ; à 5,5 % : 94,95 TTC
        With D.Lignes(1)
            ' A discount typed as 10 is stored as a negative rate, and RemiseHT is likewise -10.
            Assert.Equal(-10D, .TxRemise)
            Assert.Equal(90D, .MontantHT)
            Assert.Equal(-10D, .RemiseHT)
            Assert.Equal(5.5D, .TxTVA)
            Assert.Equal(94.95D, .MontantTTC)
        End With
        ' 90 x 5,5 % = 4,95.
        Assert.Equal("4,95", D.lblTot_TVA.Text)
        D.Close()
        D.Dispose()
    End Sub

#End Region

End Class
