' Creates a new invoice or credit note from a modal edit dialog and writes it to the database.
' When the dialog returns OK, header fields are read and quote-escaped. An automatic number may be
' drawn from the counter and a new client record may be saved. The FACT header row is inserted
' first because its returned ID keys every later reference, detail, footer and VAT row. Quantities
' per article are gathered while detail lines are written. After the history entry and closing the
' database, it creates the payment schedule, reloads and shows the invoice, then adjusts stock.
Imports System.Web

Partial Public Class clsFact
#Region "Champs privés"
  ''' <summary>
  ''' Declared WithEvents so handlers in this class can attach to its printing events through
  ''' Handles clauses.
  ''' </summary>
  Private WithEvents Printer As New System.Drawing.Printing.PrintDocument()
  Private WithEvents Apercu As New frmPrint_Apercu()

    ''' <summary>
    ''' Print layout state: four margins of 10 and a printable area of 200 by 290, all in the same
    ''' unit.
    ''' </summary>
    Private Print_TopMargin As Single = 10
    Private Print_LeftMargin As Single = 10
    Private Print_RightMargin As Single = 10
    Private Print_BottomMargin As Single = 10
    Private Print_PageWidth As Single = 200
    Private Print_PageHeight As Single = 290
    ''' <summary>
    ''' Print progress counters: step and page start at 1, the detail-line index at 0.
    ''' </summary>
    Private Print_Etape As Integer = 1
    Private Print_Page As Integer = 1
    Private Print_iDetail As Integer = 0

    ''' <summary>
    ''' Output defaults to the printer method of ModImprimer.
    ''' </summary>
    Private Print_Methode As ModImprimer.ePrint_Methode = ModImprimer.ePrint_Methode.Imprimante

    ''' <summary>
    ''' Running intermediate totals for printing, starting at zero.
    ''' </summary>
    Private Print_MontantTTC_Inter As Decimal = 0
    Private Print_MontantHT_Inter As Decimal = 0

#End Region

#Region "Champs public"

    Public FactureEnCours As sFact

#End Region

    ''' <summary>
    ''' Returns True only when the dialog is confirmed and every step completes. There is no Catch,
    ''' so any exception propagates after the dialog is disposed.
    ''' </summary>
    Public Function Ajouter() As Boolean
        Dim bRetour As Boolean = False
        Dim frm As New frmFACT_Modifier()
        Dim dMontantTTCNet As Decimal = 0
        Dim dMontantTTCBrut As Decimal = 0
        Dim sLibelleRegl As String = ""
        ' Starts as an empty array (upper bound -1) and grows by one entry for each distinct
        ' article met in the detail lines.
        Dim tabStock(-1) As clsArt.sART_Stock_Variation
        Dim j As Integer = 0
        Dim bTrouve As Boolean = False

        Try
        frm.Init()
        frm.Text = "Créer une facture"
        frm.lblTitre.Text = "Créer une facture"
        ' Raises the create button above its sibling controls so the dialog shows the create
        ' command.
        frm.cmdAjouter.BringToFront()

        If frm.ShowDialog() = DialogResult.OK Then
            Dim sFact_ID As String
            Dim sFact_NumSQL As String = ""
            Dim sFact_Num As String = frm.txtFACT_Num.Text
            Dim sFact_Date As String = ModDate.FormatDateSQL(frm.cldFACT_Date.Value)
            ' "0" marks an invoice and "1" a credit note. This choice also picks the composition
            ' kind passed to FormatCompoLibelle below.
            Dim sFact_Type As String = CStr(IIf(frm.OptTypeFacture.Checked, "0", "1"))
            Dim sRegl_ID As String = CType(frm.cmbFACT_Regl.SelectedItem, ClsItem).ID
            ' "-1" is stored when the default VAT option is chosen. Otherwise the ID of the
            ' selected VAT item is used.
            Dim sTVA_ID As String = CStr(IIf(frm.OptTVADefaut.Checked, "-1", CType(frm.cmbFACT_TVA.SelectedItem, ClsItem).ID))
            Dim sRemarque As String = frm.txtFACT_Remarque.TextSQL()
            Dim sClient_ID As String = frm.lblCLIENT_ID.Text
            Dim sClient_Nom As String = frm.txtFact_Client_Nom.TextSQL()
            Dim sClient_Adresse As String = frm.txtFact_Client_Adresse.TextSQL()
            Dim sClient_Num As String = Replace(frm.lblCLIENT_Num.Text, "'", "''")
            Dim sCommentaire_Client As String = frm.txtFact_Commentaire_Client.TextSQL()
            Dim sCommentaire_Perso As String = frm.txtFact_Commentaire_Perso.TextSQL()
            Dim sInfo_Legale As String = frm.txtFact_Info_Legal.TextSQL()
            Dim sLibelle As String = frm.txtFACT_Libelle.TextSQL()
            ' The button Tag holds the project type ID. A value of -1 means none, and then an
            ' empty name is stored.
            Dim iProjetType_ID As Integer = CInt(frm.cmdPROJET_TYPE_ID.Tag)
            Dim sProjetType_Nom As String = CStr(IIf(iProjetType_ID = -1, "", Replace(frm.cmdPROJET_TYPE_ID.Text, "'", "''")))

            sFact_Num = ModComposition.FormatCompoLibelle(sFact_Num, CType(IIf(sFact_Type = "0", ModComposition.CompoDocument.Facture, ModComposition.CompoDocument.Avoir), ModComposition.CompoDocument), frm.cldFACT_Date.Value)

            Dim iRow As Integer
            Dim db As ClsDatabase
            Dim sRef_Ordre, sRef_Type, sRef_Libelle, sRef_Valeur As String
            Dim iLigne As Integer
            Dim sType, sArt_ID, sArt_Num, sArt_Nom, sQte, sUnite, sPUHT, sPUTTC, sRemiseHT, sRemiseTTC, sTxTVA, sMontantTVA, sMontantHT, sMontantTTC, sColPerso, sNumLigne, sTxRemise, sPolice_Nom, sPolice_Taille, sPolice_Bold, sPolice_Italic, sPolice_Couleur, sSousTotal As String
            Dim oTVA As clsTVA
            Dim sPied_Type, sPied_Libelle, sPied_Pourcentage, sPied_Montant, sTVA_Base, sTVA_Taux, sTVA_Montant As String
            Dim oRegl As clsRegl
            Dim oArt As clsArt
            Dim iNumAuto As Integer
            Dim sNumAuto As String

            ' A read-only number box means automatic numbering. Last counter value plus one is
            ' stored back, padded to six digits and substituted for #NUMAUTO#. For example, last
            ' 41 gives 42 and then "000042".
            If frm.txtFACT_Num.ReadOnly Then
                iNumAuto = ModSouche.Souche_GetLast(ModSouche.eSouche.Fact) + 1
                ModSouche.Souche_Incremente(iNumAuto, ModSouche.eSouche.Fact)
                sNumAuto = CStr(iNumAuto).PadLeft(6, "0"c)
                sFact_Num = Replace(sFact_Num, "#NUMAUTO#", sNumAuto)
            End If

            ' Only the SQL copy has doubled quotes. sFact_Num stays raw for the payment label
            ' built after the database work.
            sFact_NumSQL = Replace(sFact_Num, "'", "''")

            frm.Cursor = Cursors.WaitCursor

            Dim sErreur As String = ""
            db = New ClsDatabase(sErreur)
            Try

            Dim oClient As ClsClient
            ' A client is created only when saving is requested and no existing client is linked
            ' (ID "0"). The ID actually used is then read from ClientEnCours, along with its
            ' number.
            If frm.chkCLIENT_Save.Checked Then
                If sClient_ID = "0" Then
                    oClient = New ClsClient()
                    sClient_ID = CStr(oClient.Ajouter(frm.txtFact_Client_Nom.Text, frm.txtFact_Client_Adresse.Text, sRegl_ID, CInt("1")))
                    sClient_ID = oClient.ClientEnCours.Client_ID
                    sClient_Num = Replace(oClient.ClientEnCours.Client_Num, "'", "''")
                    oClient = Nothing
                End If
            End If

            ' Values are concatenated into the statement. Text fields depend on the quote doubling
            ' done above, numbers go in unquoted, and the date is wrapped in # delimiters.
            db.SQL = "INSERT INTO FACT (FACT_Num, FACT_Date, FACT_Libelle, FACT_Type, FACT_mREGLEMENT_ID, TVA_ID, FACT_Remarque, "
            db.SQL &= "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom) "
            db.SQL &= "VALUES ('" & sFact_NumSQL & "',#" & sFact_Date & "#,'" & sLibelle & "'," & sFact_Type & "," & sRegl_ID
            db.SQL &= "," & sTVA_ID & ",'" & sRemarque & "'," & sClient_ID & ",'" & sClient_Nom & "','" & sClient_Adresse
            db.SQL &= "','" & sClient_Num & "','" & sCommentaire_Client & "','" & sCommentaire_Perso & "','" & sInfo_Legale & "', " & CStr(iProjetType_ID) & ", '" & sProjetType_Nom & "')"
            ' Insert returns the new FACT_ID. Every child row below uses it as its foreign key, so
            ' this must run before them.
            sFact_ID = db.Insert("FACT_ID", "FACT")

            frm.TabReference.BeginInit()
            ' Row 0 is the grid header, so data rows run from 1 to Rows - 1. The row index also
            ' becomes the reference order.
            For iRow = 1 To frm.TabReference.Rows - 1
                sRef_Ordre = CStr(iRow)
                sRef_Type = CStr(frm.TabReference(iRow, frm.Col_Reference_Type))
                sRef_Libelle = CStr(frm.TabReference(iRow, frm.Col_Reference_Libelle))
                ' Text is cut to 50 characters before its quotes are doubled.
                If Len(sRef_Libelle) > 0 Then sRef_Libelle = Mid(sRef_Libelle, 1, 50)
                sRef_Libelle = Replace(sRef_Libelle, "'", "''")
                ' A reference of type 1 always takes the invoice number instead of the grid value.
                If CDbl(sRef_Type) = 1 Then
                    sRef_Valeur = sFact_NumSQL
                Else
                    sRef_Valeur = CStr(frm.TabReference(iRow, frm.Col_Reference_Valeur))
                    If Len(sRef_Valeur) > 0 Then sRef_Valeur = Mid(sRef_Valeur, 1, 50)
                    sRef_Valeur = Replace(sRef_Valeur, "'", "''")
                End If

                db.SQL = "INSERT INTO FACT_REF (FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur) "
                db.SQL &= "VALUES (" & sFact_ID & "," & sRef_Ordre & "," & sRef_Type & ",'" & sRef_Libelle
                db.SQL &= "','" & sRef_Valeur & "')"
                db.Execute()
            Next
            frm.TabReference.EndInit()

            oTVA = New clsTVA()
            ' Rows 1 to Rows - 2 are read, so the header row and the last grid row are skipped.
            ' frm.Lignes is indexed by the same row number.
            For iLigne = 1 To frm.TabCorp.Rows - 2
                sType = CStr(frm.Lignes(iLigne).Type)
                sArt_ID = CStr(frm.Lignes(iLigne).ART_ID)
                sArt_Num = Replace(frm.Lignes(iLigne).ART_Num, "'", "''")
                sArt_Nom = Replace(frm.Lignes(iLigne).ART_Nom, "'", "''")
                sQte = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).Qte)
                sUnite = Replace(frm.Lignes(iLigne).Unite, "'", "''")
                sPUHT = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).PUHT)
                sPUTTC = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).PUTTC)
                sRemiseHT = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).RemiseHT)
                sRemiseTTC = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).RemiseTTC)
                sTxTVA = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).TxTVA)
                sMontantTVA = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).MontantTVA)
                sMontantHT = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).MontantHT)
                sMontantTTC = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).MontantTTC)
                sColPerso = Replace(frm.Lignes(iLigne).ColPerso, "'", "''")
                sNumLigne = CStr(frm.Lignes(iLigne).NumLigne)
                sTxRemise = ModNombre.FormatNombreSQL(frm.Lignes(iLigne).TxRemise)
                sPolice_Nom = Replace(frm.Lignes(iLigne).Police.Name, "'", "''")
                ' CInt rounds to the nearest integer, with halves going to the even value. A size
                ' of 8.5 gives 8 and 9.5 gives 10.
                sPolice_Taille = CStr(CInt(frm.Lignes(iLigne).Police.Size))
                sPolice_Bold = CStr(IIf(frm.Lignes(iLigne).Police.Bold, "1", "0"))
                sPolice_Italic = CStr(IIf(frm.Lignes(iLigne).Police.Italic, "1", "0"))
                sPolice_Couleur = ModDatabase.GetDBFromColor(frm.Lignes(iLigne).Police_Couleur)
                sSousTotal = CStr(IIf(frm.Lignes(iLigne).SousTotal, "1", "0"))

                db.SQL = "INSERT INTO FACT_DETAIL (FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
                db.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
                db.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                db.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & sFact_ID & "," & sNumLigne
                db.SQL &= "," & sType & "," & sArt_ID & ",'" & sArt_Num & "','" & sArt_Nom & "',"
                db.SQL &= sQte & ",'" & sUnite & "'," & sPUHT & "," & sPUTTC & "," & sRemiseHT
                db.SQL &= "," & sRemiseTTC & "," & sTxTVA & "," & sMontantTVA & "," & sMontantHT
                db.SQL &= "," & sMontantTTC & ",'" & sColPerso & "'," & sTxRemise & ",'" & sPolice_Nom
                db.SQL &= "'," & sPolice_Taille & "," & sPolice_Bold & "," & sPolice_Italic & ",'"
                db.SQL &= sPolice_Couleur & "'," & sSousTotal & ")"
                db.Execute()

                ' ART_ID "0" is a line without an article and is not tracked for stock. Lines for
                ' the same article are summed. Two lines of article 12 with quantities 3 and 2
                ' give one entry with Qte_Final 5 and Qte_Initiale 0.
                If sArt_ID <> "0" Then
                    bTrouve = False
                    For j = 0 To tabStock.Length - 1
                        If sArt_ID = tabStock(j).ART_ID Then
                            tabStock(j).Qte_Final += frm.Lignes(iLigne).Qte
                            bTrouve = True
                        End If
                    Next
                    If Not bTrouve Then
                        ' The length before growing equals the new last index, which is then
                        ' filled.
                        ReDim Preserve tabStock(tabStock.Length)
                        tabStock(tabStock.Length - 1).ART_ID = sArt_ID
                        tabStock(tabStock.Length - 1).Qte_Initiale = 0
                        tabStock(tabStock.Length - 1).Qte_Final += frm.Lignes(iLigne).Qte
                    End If
                End If
            Next

            ' Footer rows are written in a fixed order: HT brut, each DETAILHT row, HT net, total
            ' VAT, TTC brut, each DETAILTTC row, and finally net to pay.
            sPied_Type = "TOTALHTBRUT"
            sPied_Libelle = "Total HT Brut"
            sPied_Pourcentage = "0"
            sPied_Montant = ModNombre.FormatNombreSQL(frm.lblTot_HTBrut.Text)
            db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
            db.SQL &= "," & sPied_Montant & ")"
            db.Execute()

            For iRow = 1 To frm.TabHT.Rows - 1
                sPied_Type = "DETAILHT"
                sPied_Libelle = CStr(frm.TabHT(iRow, 0))
                ' Labels longer than 50 characters are truncated before quote doubling, as in the
                ' reference grid.
                If Len(sPied_Libelle) > 50 Then sPied_Libelle = Mid(sPied_Libelle, 1, 50)
                sPied_Libelle = Replace(sPied_Libelle, "'", "''")
                ' FaireNombre turns the grid cell into a number, and FormatNombreSQL then renders
                ' it for the statement.
                sPied_Pourcentage = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(frm.TabHT(iRow, 1)))
                sPied_Montant = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(frm.TabHT(iRow, 2)))
                db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
                db.SQL &= "," & sPied_Montant & ")"
                db.Execute()
            Next

            sPied_Type = "TOTALHTNET"
            sPied_Libelle = "Total HT Net"
            sPied_Pourcentage = "0"
            sPied_Montant = ModNombre.FormatNombreSQL(frm.lblTot_HTnet.Text)
            db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
            db.SQL &= "," & sPied_Montant & ")"
            db.Execute()

            sPied_Type = "TOTALTVA"
            ' Drops the last two characters of the VAT label, so "TVA :" becomes "TVA". A label
            ' shorter than two characters gives Mid a negative length, which raises an error.
            sPied_Libelle = "Total " & Mid(frm.lblTVA.Text, 1, Len(frm.lblTVA.Text) - 2)
            sPied_Pourcentage = "0"
            sPied_Montant = ModNombre.FormatNombreSQL(frm.lblTot_TVA.Text)
            db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
            db.SQL &= "," & sPied_Montant & ")"
            db.Execute()

            sPied_Type = "TOTALTTCBRUT"
            sPied_Libelle = "Total TTC"
            sPied_Pourcentage = "0"
            sPied_Montant = ModNombre.FormatNombreSQL(frm.lblTot_TTCBrut.Text)
            dMontantTTCBrut = CDec(ModNombre.FormatNombre(frm.lblTot_TTCBrut.Text, False, True))
            db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
            db.SQL &= "," & sPied_Montant & ")"
            db.Execute()

            For iRow = 1 To frm.TabTTC.Rows - 1
                sPied_Type = "DETAILTTC"
                sPied_Libelle = CStr(frm.TabTTC(iRow, 0))
                If Len(sPied_Libelle) > 50 Then sPied_Libelle = Mid(sPied_Libelle, 1, 50)
                sPied_Libelle = Replace(sPied_Libelle, "'", "''")
                sPied_Pourcentage = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(frm.TabTTC(iRow, 1)))
                sPied_Montant = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(frm.TabTTC(iRow, 2)))
                db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
                db.SQL &= "," & sPied_Montant & ")"
                db.Execute()
            Next

            sPied_Type = "TOTALTTCNET"
            sPied_Libelle = "Net à payer"
            sPied_Pourcentage = "0"
            sPied_Montant = ModNombre.FormatNombreSQL(frm.lblTot_TTCNet.Text)
            ' The net to pay is kept as a Decimal because it is the amount handed to the payment
            ' schedule.
            dMontantTTCNet = ModNombre.FaireNombre(frm.lblTot_TTCNet.Text)
            db.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            db.SQL &= "FACT_PIED_Montant) VALUES (" & sFact_ID & ",'" & sPied_Type & "','" & sPied_Libelle & "'," & sPied_Pourcentage
            db.SQL &= "," & sPied_Montant & ")"
            db.Execute()

            frm.TabPIED_TVA.BeginInit()
            ' One FACT_TVA row is written per VAT grid row, holding the base, rate and amount from
            ' columns 0, 1 and 2.
            For iRow = 1 To frm.TabPIED_TVA.Rows - 1
                sTVA_Base = ModNombre.FormatNombreSQL(frm.TabPIED_TVA(iRow, 0))
                sTVA_Taux = ModNombre.FormatNombreSQL(frm.TabPIED_TVA(iRow, 1))
                sTVA_Montant = ModNombre.FormatNombreSQL(frm.TabPIED_TVA(iRow, 2))
                db.SQL = "INSERT INTO FACT_TVA (FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant) VALUES ("
                db.SQL &= sFact_ID & "," & sTVA_Base & "," & sTVA_Taux & "," & sTVA_Montant & ")"
                db.Execute()
            Next
            frm.TabPIED_TVA.EndInit()

            ' The history entry reuses the open connection, so it must come before disposal.
            ModHistorique.AjouterHistorique_Fact(CInt(sFact_ID), "Création d'une facture", db)

            oTVA = Nothing
            ' Setting db to Nothing after Dispose stops the Finally block from disposing it a
            ' second time. On an exception, Finally disposes it instead.
            db.Dispose()
            db = Nothing

            Finally
                If db IsNot Nothing Then db.Dispose()
                ' The wait cursor is restored whether the database work succeeds or throws.
                frm.Cursor = Cursors.Default
            End Try

            ' Built from the raw number and name, for example "Facture F-000042 - Nom (C12)". The
            ' client part is added only when a client number exists.
            sLibelleRegl = "Facture " & sFact_Num & " - " & frm.txtFact_Client_Nom.Text
            If sClient_Num <> "" Then sLibelleRegl = sLibelleRegl & " (" & Replace(sClient_Num, "''", "'") & ")"

            oRegl = New clsRegl()
            ' The payment schedule is created after the database is closed. It uses the net TTC
            ' amount and the client ID, which may be the one just created.
            oRegl.InitReglement(sFact_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, frm.cldFACT_Date.Value, sLibelleRegl, sRegl_ID, dMontantTTCNet, sClient_ID, clsRegl.eReglDet_Tiers_Type.Client)
            oRegl = Nothing

            ' Runs only after every row is written, using the new invoice ID.
            ChargeFact(sFact_ID)
            AfficheAction(sFact_ID)

            oArt = New clsArt()
            ' Stock is adjusted last, once per distinct article, from the summed quantities.
            oArt.STOCK_Ajuster(tabStock, True)
            oArt = Nothing

            bRetour = True
        End If

        Finally
        ' The dialog is disposed on every path: OK, cancel or exception.
        frm.Dispose()
        frm = Nothing
        End Try

        Return bRetour
    End Function

End Class
