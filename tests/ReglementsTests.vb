Imports System.Windows.Forms
Imports System.Linq

''' <summary>
''' Règlements, modes de règlement et abonnements : chaque travail passe par les classes
''' du programme (clsmReglement, clsFact, clsRegl, clsAbo) ; leurs fenêtres modales sont remplies et
''' validées par un minuteur, comme le ferait un utilisateur, puis les règles d'échéance et de solde.
''' </summary>
Public Class ReglementsTests

    ''' <summary>
    ''' Raises Click through the protected OnClick, without the check PerformClick makes that the
    ''' button can be selected.
    ''' </summary>
    Private Shared Sub Cliquer(ByVal Bouton As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bouton, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Reads every row into a list, each an array of its first NbColonnes columns; no row gives an
    ''' empty list, and callers reading (0)(0) then fail.
    ''' </summary>
    Private Shared Function Lire(ByVal SQL As String, Optional ByVal NbColonnes As Integer = 1) As List(Of Object())
        Dim Lignes As New List(Of Object())
        Dim DB As New ClsDatabase
        DB.SQL = SQL
        DB.Reader()
        While DB.Reader_Next
            ' VB array bounds are upper indexes, so NbColonnes - 1 gives NbColonnes elements.
            Dim L(NbColonnes - 1) As Object
            For i As Integer = 0 To NbColonnes - 1 : L(i) = DB.Read(i) : Next
            Lignes.Add(L)
        End While
        DB.Reader_Close()
        DB.Dispose()
        Return Lignes
    End Function

    ''' <summary>Un mode en deux échéances saisi par frmModeReglement_Modifier : moitié comptant, moitié à 30 jours fin de mois.</summary>
    Private Shared Function CreerModeDeuxEcheances() As String
        Dim Mode As New clsmReglement
        Dim Imprevues = Piloter(Function(F As Form)
                                    Dim M = DirectCast(F, frmModeReglement_Modifier)
                                    M.txtLibelle.Text = "Moitié comptant, moitié 30 jours fin de mois"
                                    ' Each click on cmdEnteteAjouter starts a line described by
                                    ' the next fields: Acompte at 50 %, then Solde at 50 %, 30
                                    ' days.
                                    Cliquer(M.cmdEnteteAjouter)
                                    M.txtmREGLEMENTDet_Libelle.Text = "Acompte"
                                    M.txtPart.Text = "50"
                                    Cliquer(M.cmdEnteteAjouter)
                                    M.txtmREGLEMENTDet_Libelle.Text = "Solde"
                                    M.txtPart.Text = "50"
                                    M.txtEcheance_Jour.Text = "30"
                                    ' Offset type 02 is the one the two-installment test expects
                                    ' to move the 30 days to the month's end.
                                    M.OptEcheance_DecalageType02.Checked = True
                                    M.CmdAjouter.PerformClick()
                                    Return True
                                End Function, Sub() Assert.True(Mode.Ajouter()))
        ' No message is expected while the mode is created.
        Assert.Empty(Imprevues)
        Return Mode.mREGLEMENT.mREGLEMENT_ID
    End Function

    ''' <summary>Une facture saisie par clsFact.Ajouter (frmFACT_Modifier) pour le client, au total TTC donné.</summary>
    Private Shared Function CreerFacture(ByVal Client As ClsClient, ByVal mREGL_ID As String, ByVal Jour As Date, ByVal TTC As Decimal) As String
        Dim Fact As New clsFact
        Dim Imprevues = Piloter(Function(F As Form)
                                    ' frmFACT_Sortie is cancelled, and Return skips the
                                    ' invoice-filling code for it.
                                    If TypeOf F Is frmFACT_Sortie Then F.DialogResult = DialogResult.Cancel : Return True
                                    Dim M = DirectCast(F, frmFACT_Modifier)
                                    ' The client is set straight into the form's labels, without
                                    ' the client picker.
                                    M.lblCLIENT_ID.Text = Client.ClientEnCours.Client_ID
                                    M.lblCLIENT_Num.Text = Client.ClientEnCours.Client_Num
                                    M.txtFact_Client_Nom.Text = Client.ClientEnCours.Client_Nom
                                    M.cldFACT_Date.Value = Jour
                                    ' The payment mode is chosen by ID among the combo items;
                                    ' First fails if that mode is not offered.
                                    M.cmbFACT_Regl.SelectedItem = M.cmbFACT_Regl.Items.Cast(Of ClsItem)().First(Function(I) I.ID = mREGL_ID)
                                    ' Totals are written directly: no invoice lines and VAT 0, so
                                    ' HT and TTC both equal the given amount.
                                    M.lblTot_HTBrut.Text = FormatNombre(TTC) : M.lblTot_HTnet.Text = FormatNombre(TTC)
                                    M.lblTot_TVA.Text = FormatNombre(0)
                                    M.lblTot_TTCBrut.Text = FormatNombre(TTC) : M.lblTot_TTCNet.Text = FormatNombre(TTC)
                                    ' A VAT breakdown holding a single empty row is cut back to
                                    ' its header.
                                    If M.TabTTC.Rows = 2 AndAlso CStr(M.TabTTC(1, 0)) = "" Then M.TabTTC.Rows = 1
                                    M.cmdAjouter.PerformClick()
                                    Return True
                                End Function, Sub() Assert.True(Fact.Ajouter()))
        Assert.Empty(Imprevues)
        Return Fact.FactureEnCours.Fact_ID
    End Function

    ''' <summary>
    ''' The client takes the given payment mode; the result of Ajouter is not checked.
    ''' </summary>
    Private Shared Function NouveauClient(ByVal mREGL_ID As String) As ClsClient
        Dim Client As New ClsClient
        Client.Ajouter("Dupont SARL", "1 rue des Lilas", mREGL_ID)
        Return Client
    End Function

    ''' <summary>Règle par frmREGL_Clt_Modifier (clsRegl.AjouterReglementClient) l'échéance dont le libellé finit par Etape.</summary>
    Private Shared Sub Regler(ByVal Etape As String)
        Dim Imprevues = Piloter(Function(F As Form)
                                    Dim M = DirectCast(F, frmREGL_Clt_Modifier)
                                    M.txtREGL_Libelle.Text = "Chèque " & Etape
                                    For i As Integer = 1 To M.TabRegl.Rows - 1
                                        ' Only rows whose label ends with Etape are ticked and the
                                        ' rest unticked, so each call pays one installment.
                                        M.TabRegl(i, M.Col_Checked) = CStr(M.TabRegl(i, M.Col_Libelle)).EndsWith(Etape)
                                    Next
                                    M.CmdAjouter.PerformClick()
                                    Return True
                                End Function, Sub() Assert.True(New clsRegl().AjouterReglementClient()))
        Assert.Empty(Imprevues)
    End Sub

    <Fact>
    Public Sub ModeEnDeuxEcheances_DonneSesDates()
        BaseDeTest.Nouvelle()
        Dim Mode As String = CreerModeDeuxEcheances()
        Dim Facture As String = CreerFacture(NouveauClient(Mode), Mode, New Date(2026, 1, 10), 100.01D)

        Dim Echeances = Lire("SELECT ECHEANCE_Date, Montant FROM REGLDet WHERE DOCUMENT_Type=2 AND DOCUMENT_ID=" & Facture & " ORDER BY ECHEANCE_Date", 2)
        ' The deposit falls on the invoice date; the balance is 30 days later, moved to that
        ' month's last day.
        Assert.Equal({New Date(2026, 1, 10), New Date(2026, 2, 28)}, Echeances.Select(Function(L) CDate(L(0))))
        ' Half of 100.01 is 50.005; the first installment holds 50.01 and the last takes the
        ' remainder, 100.01 − 50.01 = 50.00, so both sum to the total.
        Assert.Equal({50.01D, 50D}, Echeances.Select(Function(L) CDec(L(1))))
    End Sub

    <Fact>
    Public Sub FactureRegleeEnDeuxFois_SoldeDuReleveEtHistorique()
        BaseDeTest.Nouvelle()
        Dim Mode As String = CreerModeDeuxEcheances()
        Dim Client As ClsClient = NouveauClient(Mode)
        ' An invoice 40 days old for 1200, so each half is 600.
        Dim Facture As String = CreerFacture(Client, Mode, Now.AddDays(-40), 1200D)
        Dim Regl As New clsRegl
        Dim Releve As New FrmRegl_Clt_Releve
        ' The statement is built once and refreshed after each payment.
        Releve.Init(Client.ClientEnCours.Client_ID)

        Regler("Acompte")
        Releve.REGL_Actualiser()
        ' After the deposit the statement shows the 600 still due, and SommeReglement the 600
        ' paid.
        Assert.Equal(600D, FaireNombre(Releve.lblTotal.Text))
        Assert.Equal(600D, Regl.SommeReglement(Facture, clsRegl.eReglDet_Document_Type.CLT_Facture, False))

        Regler("Solde")
        Releve.REGL_Actualiser()
        ' Once both halves are paid nothing is due, the statement keeps only its header row, and
        ' the invoice is no longer editable.
        Assert.Equal(0D, FaireNombre(Releve.lblTotal.Text))
        Assert.Equal(1, Releve.TabREGL.Rows)
        Assert.Equal(1200D, Regl.SommeReglement(Facture, clsRegl.eReglDet_Document_Type.CLT_Facture, False))
        Assert.False(Regl.IsEditable(Facture, clsRegl.eReglDet_Document_Type.CLT_Facture))

        Dim Historique As New frmRegl_Clt_Historique
        Historique.Init(Client.ClientEnCours.Client_ID)
        Historique.REGL_Actualiser()
        ' The history keeps the paid invoice: four grid rows and a total of 1200.
        Assert.Equal(4, Historique.TabREGL.Rows)
        Assert.Equal(1200D, FaireNombre(Historique.lblTotal.Text))
        Releve.Dispose() : Historique.Dispose()
    End Sub

    <Fact>
    Public Sub AbonnementMensuel_GenereLesFacturesEchuesUneSeuleFois()
        BaseDeTest.Nouvelle()
        ' Client and template invoice both use payment mode 1.
        Dim Client As ClsClient = NouveauClient("1")
        Dim Modele As String = CreerFacture(Client, "1", Now, 50D)
        ' Starting two months back leaves several monthly periods already due when the test runs.
        Dim Debut As Date = Now.AddMonths(-2)

        Dim Imprevues = Piloter(Function(F As Form)
                                    Dim M = DirectCast(F, frmAbo_Modifier)
                                    M.txtAbo_Libelle.Text = "Maintenance"
                                    ' The template invoice is passed by ID through the button's
                                    ' Tag.
                                    M.cmdDOCUMENT_ID.Tag = Modele
                                    ' Day 1, every month, for 12 periods, matching the 12 ABODet
                                    ' rows counted next.
                                    M.txtPeriode_Le.Text = "1"
                                    M.txtPeriode_tousLes.Text = "1"
                                    M.txtPeriode_Pendant.Text = "12"
                                    M.cldPeriode_Apartir.Value = Debut
                                    M.CmdAjouter.PerformClick()
                                    Return True
                                End Function, Sub() Assert.True(New clsAbo().Ajouter(clsAbo.eABO_Tiers_Type.Client)))
        Assert.Empty(Imprevues)
        Assert.Equal(12, Lire("SELECT ABODet_ID FROM ABODet").Count)

        ' Opens the due-installment window and validates it without preview; it runs twice to show
        ' it generates once.
        Dim Generer = Function() Piloter(Function(F As Form)
                                             Dim M = DirectCast(F, frmAbo_Echeance)
                                             M.chkFACT_VALIDER_APERCU.Checked = False
                                             M.cmdValider.PerformClick()
                                             Return True
                                         End Function, Sub() Call New clsAbo().AfficheEcheance(False))
        Assert.Empty(Generer())
        Dim Factures = Lire("SELECT FACT_Date, CLIENT_ID FROM FACT WHERE FACT_ID<>" & Modele & " ORDER BY FACT_Date", 2)
        ' Three invoices besides the template, each for the subscription's client.
        Assert.Equal(3, Factures.Count)
        Assert.All(Factures, Sub(L) Assert.Equal(CInt(Client.ClientEnCours.Client_ID), CInt(L(1))))
        ' The three periods dated up to now are linked to a document.
        Assert.Equal(3, Lire("SELECT ABODet_ID FROM ABODet WHERE ABODet_Document_ID<>0 AND ABODet_Date<=#" & FormatDateSQL(Now) & "#").Count)

        ' A second run creates no invoice: the count stays three.
        Assert.Empty(Generer())
        Assert.Equal(3, Lire("SELECT FACT_ID FROM FACT WHERE FACT_ID<>" & Modele).Count)
    End Sub

    ' Règlements > Modifier un autre règlement : le libellé est demandé (celui du dernier est
    ' proposé) ; un libellé inconnu est signalé, puis le règlement qui le porte reçoit son montant.
    <Fact>
    Public Sub AutreReglement_ModifieDepuisLeMenu()
        BaseDeTest.Nouvelle()
        ' Two other payments of -100, created one after the other.
        For Each Libelle As String In {"Loyer atelier", "Assurance"}
            Assert.Empty(Piloter(Function(F As Form)
                                     Dim M = DirectCast(F, frmREGL_Divers_Modifier)
                                     M.txtREGL_Libelle.Text = Libelle
                                     M.txtREGLDetLiibelle.Text = "Décembre"
                                     M.txtMontant.Text = "-100,00"
                                     M.CmdAjouter.PerformClick()
                                     Return True
                                 End Function, Sub() Assert.True(New clsRegl().AjouterReglementDivers())))
        Next
        Dim Principal As New frmPrincipal
        Dim Choix As String = "Electricité"
        Dim Modifier = Function() Piloter(Function(F As Form)
                                              ' The label prompt is answered by Saisie with the
                                              ' current Choix; Choix changes between calls, so one
                                              ' function asks first for an unknown label, then a
                                              ' known one.
                                              If TypeOf F IsNot frmREGL_Divers_Modifier Then Return Saisie(F, Choix)
                                              Dim M = DirectCast(F, frmREGL_Divers_Modifier)
                                              M.txtMontant.Text = "-800,00"
                                              M.cmdModifier.PerformClick()
                                              Return True
                                          End Function, Sub() Menu(Principal, "Règlements", "Modifier un autre règlement"))

        ' The unknown label gives the not-found message and changes nothing.
        Assert.Equal({"Le règlement Electricité n'existe pas !"}, Modifier())
        Choix = "Loyer atelier"
        Assert.Empty(Modifier())
        Principal.Dispose()
        ' Ordered by REGL_ID: Loyer atelier, created first, now holds -800, while Assurance keeps
        ' -100.
        Assert.Equal({-800D, -100D}, Lire("SELECT Montant FROM REGL, REGLDet WHERE REGL.REGL_ID=REGLDet.REGL_ID ORDER BY REGL.REGL_ID").Select(Function(L) CDec(L(0))))
    End Sub

    ''' <summary>
    ''' Un libellé déjà pris, écrit dans une autre casse, est refusé : ModDatabase.IsDoublon compare
    ''' le texte sans regard à la casse, comme la base.
    ''' </summary>
    <Fact>
    Public Sub ModeDeReglement_LibelleDejaPrisDansUneAutreCasse_Refuse()
        BaseDeTest.Nouvelle()
        Dim Ajoute As Boolean = True
        Dim Messages = Piloter(Function(F As Form)
                                   Dim M = DirectCast(F, frmModeReglement_Modifier)
                                   ' This upper-case label matches one already in the starting
                                   ' base in another case.
                                   M.txtLibelle.Text = "A LA RÉCEPTION DE LA FACTURE"
                                   M.CmdAjouter.PerformClick()
                                   ' After the refusal the form is cancelled, so Ajouter returns
                                   ' False.
                                   M.cmdAnnuler.PerformClick()
                                   Return True
                               End Function, Sub() Ajoute = New clsmReglement().Ajouter())
        Assert.Equal({"Le libellé de ce mode de règlement existe déja !"}, Messages)
        Assert.False(Ajoute)
    End Sub

    ''' <summary>
    ''' Les règles d'échéance de clsRegl.InitReglement : le jour fixe du mois, reporté au mois
    ''' suivant une fois passé ; et la part due qui reste sur la dernière échéance, du même signe
    ''' que les autres pour une facture fournisseur.
    ''' </summary>
    <Fact>
    Public Sub Echeances_AuJourFixeDuMois()
        BaseDeTest.Nouvelle()
        Dim DB As New ClsDatabase
        DB.SQL = "INSERT INTO mREGLEMENT (mREGLEMENT_Libelle, mREGLEMENT_Defaut, mREGLEMENT_Actif) VALUES ('Le 10 du mois',0,0)"
        ' Insert returns the new mode's ID, used by its detail line.
        Dim Le10 As String = DB.Insert("mREGLEMENT_ID", "mREGLEMENT")
        ' One line for the whole amount, offset type 3 with value 10: payment on day 10 of the
        ' month.
        DB.SQL = "INSERT INTO mREGLEMENTDet (mREGLEMENT_ID, Part, mREGLEMENTDet_Libelle, Echeance_Jour, Echeance_DecalageType, Echeance_Decalage, Echeance_Automatique, ModeReglement, Echeance_Devis, Banque_ID) VALUES (" & Le10 & ",100,'Solde',0,3,10,0,'Virement',0,0)"
        DB.Execute()
        DB.Dispose()
        Dim Regl As New clsRegl
        ' Builds the installments of a client invoice of 100 for document Doc dated Jour and
        ' returns the due date read back.
        Dim Echeance = Function(Doc As Integer, Jour As Date, mREGL As String)
                           Regl.InitReglement(CStr(Doc), clsRegl.eReglDet_Document_Type.CLT_Facture, Jour, "F" & Doc, mREGL, 100D, "1", clsRegl.eReglDet_Tiers_Type.Client)
                           Return CDate(Lire("SELECT ECHEANCE_Date FROM REGLDet WHERE DOCUMENT_Type=2 AND DOCUMENT_ID=" & Doc)(0)(0))
                       End Function

        ' Dated before the 10th, the due date is the 10th of the same month; dated after it, the
        ' 10th of the next month.
        Assert.Equal(New Date(2026, 1, 10), Echeance(4, New Date(2026, 1, 5), Le10))
        Assert.Equal(New Date(2026, 2, 10), Echeance(5, New Date(2026, 1, 25), Le10))
    End Sub

    <Fact>
    Public Sub Echeances_LaDerniereTientLeSoldeDuDocument()
        BaseDeTest.Nouvelle()
        Dim Mode As String = CreerModeDeuxEcheances()
        Dim Regl As New clsRegl
        Dim Montants = Function(Type As clsRegl.eReglDet_Document_Type) Lire("SELECT Montant FROM REGLDet WHERE DOCUMENT_ID=7 AND DOCUMENT_Type=" & CInt(Type) & " ORDER BY ECHEANCE_Date").Select(Function(L) CDec(L(0))).ToArray()

        ' For a supplier invoice both amounts are negative; the last holds the remainder, -100.01
        ' + 50.01 = -50.00.
        Regl.InitReglement("7", clsRegl.eReglDet_Document_Type.FRS_Facture, New Date(2026, 3, 1), "F7", Mode, 100.01D, "1", clsRegl.eReglDet_Tiers_Type.Fournisseur)
        Assert.Equal({-50.01D, -50D}, Montants(clsRegl.eReglDet_Document_Type.FRS_Facture))

        ' La part due à l'acceptation du devis (30 %) n'est pas reprise sur la facture : seul le solde y reste.
        Dim Acompte As String = CStr(Lire("SELECT mREGLEMENT_ID FROM mREGLEMENT WHERE mREGLEMENT_Libelle LIKE '30 %'")(0)(0))
        ' Worked numbers: 30 % of 200 is 60, due at quote acceptance and left out, so the invoice
        ' keeps a single line of 140.
        Regl.InitReglement("8", clsRegl.eReglDet_Document_Type.CLT_Facture, New Date(2026, 3, 1), "F8", Acompte, 200D, "1", clsRegl.eReglDet_Tiers_Type.Client)
        Assert.Equal({140D}, Lire("SELECT Montant FROM REGLDet WHERE DOCUMENT_ID=8").Select(Function(L) CDec(L(0))))
    End Sub

End Class
