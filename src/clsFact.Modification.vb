Partial Public Class clsFact
    ''' <summary>
    ''' Loads the invoice with ChargeFact into FactureEnCours and copies it into frmFACT_Modifier,
    ''' then shows the form as a dialog. Only when the dialog returns OK does it save. It updates
    ''' the FACT row, then deletes and re-inserts the FACT_REF, FACT_DETAIL, FACT_PIED and FACT_TVA
    ''' rows from the grids and writes a history entry. It then reinitialises the payment, reloads
    ''' and redisplays the invoice, and adjusts stock from before/after quantities per article.
    ''' Returns True only after that whole save path; False for an empty or "0" id or a dialog
    ''' closed without OK.
    ''' </summary>
    Public Function Modifier(ByVal FACT_ID As String) As Boolean
        Dim vReg As clsRegl
        Dim tStock() As clsArt.sART_Stock_Variation
        Dim i As Integer
        Dim ii As Integer
        Dim vFound As Boolean

        ' An empty id and "0" are both rejected before anything is loaded, so no form is created
        ' for them.
        If FACT_ID = "" Or FACT_ID = "0" Then Return False

        vReg = New clsRegl
        ' Starts as a zero-length array and gains one entry per distinct non-zero ART_ID.
        ' Qte_Initiale comes from the lines as loaded and Qte_Final from the lines as saved; the
        ' array is handed to STOCK_Ajuster at the end.
        tStock = New clsArt.sART_Stock_Variation() {}
        ii = 0
        vFound = False

        ' Must run before the form is filled, because every field copied below is read from
        ' FactureEnCours, which this call fills.
        ChargeFact(FACT_ID)

        Dim fFACT_Modifier As New frmFACT_Modifier
        Dim vTempFound As Boolean
        Dim vClsTva As New clsTVA
        Dim lRet As Boolean = False

        ' When IsEditable returns False for this invoice, a message is shown and the add and
        ' modify buttons are hidden, but the form is still opened and filled.
        If vReg.IsEditable(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture) = False Then
            MsgBox("Vous ne pouvez pas modifier cette facture car elle correspond à des règlements déja effectués !")
            fFACT_Modifier.cmdAjouter.Visible = False
            fFACT_Modifier.CmdModifier.Visible = False
        End If

        Dim montantTTC As Decimal, montantRegle As Decimal
        Dim vNum As String
        Dim vText As String

        With fFACT_Modifier
            ' Init runs first; everything after it writes the loaded invoice's values into the
            ' controls.
            .Init()
            .Text = "Modifier une facture"
            .lblTitre.Text = "Modifier une facture"
            .lblFACT_ID.Text = FACT_ID
            .CmdModifier.BringToFront()

            ' The number is shown read-only, and its text is read back unchanged at save time.
            .txtFACT_Num.ReadOnly = True
            .txtFACT_Num.Text = FactureEnCours.Fact_Num
            .cldFACT_Date.Value = FactureEnCours.Fact_Date

            If FactureEnCours.Fact_Type = 1 Then
                .OptTypeAvoir.Checked = True
                .OptTypeFacture.Checked = False
            Else
                .OptTypeAvoir.Checked = False
                .OptTypeFacture.Checked = True
            End If

            '' Forcage de selection du reglement
            vTempFound = False
            ' Linear search over the combo items by ClsItem.ID; the first match is selected and
            ' the loop stops.
            For i = 0 To .cmbFACT_Regl.Items.Count - 1
                If CType(.cmbFACT_Regl.Items.Item(i), ClsItem).ID = FactureEnCours.mREGLEMENT_ID Then
                    vTempFound = True
                    .cmbFACT_Regl.SelectedItem = .cmbFACT_Regl.Items(i)
                    Exit For
                End If
            Next

            ' Si le reglement n'est pas reconnu, on le force
            Dim vCRegl As clsmReglement
            If vTempFound = False Then
                vCRegl = New clsmReglement(FactureEnCours.mREGLEMENT_ID)
                .cmbFACT_Regl.SelectedIndex = .cmbFACT_Regl.Items.Add(New ClsItem(vCRegl.mREGLEMENT.mREGLEMENT_ID, vCRegl.mREGLEMENT.mREGLEMENT_Libelle))
                vCRegl = Nothing
            End If

            '' Forcage de selection de la TVA :
            If FactureEnCours.TVA_ID = "-1" Then
                .OptTVADefaut.Checked = True
            Else
                vTempFound = False
                For i = 0 To .cmbFACT_TVA.Items.Count - 1
                    If CType(.cmbFACT_TVA.Items.Item(i), ClsItem).ID = FactureEnCours.TVA_ID Then
                        vTempFound = True
                        .cmbFACT_TVA.SelectedItem = .cmbFACT_TVA.Items(i)
                        Exit For
                    End If
                Next

                If vTempFound = False Then
                    .OptTVADefaut.Checked = True
                Else
                    .OptTVAForcer.Checked = True
                End If
            End If

            .txtFACT_Remarque.Text = FactureEnCours.Fact_Remarque
            .txtFact_Client_Nom.Text = FactureEnCours.Client_Nom
            .txtFact_Client_Adresse.Text = FactureEnCours.Client_Adresse
            .lblCLIENT_ID.Text = FactureEnCours.Client_Id
            .lblCLIENT_Num.Text = FactureEnCours.Client_Num
            .txtFact_Commentaire_Client.Text = FactureEnCours.Commentaire_Client
            .txtFact_Commentaire_Perso.Text = FactureEnCours.Commentaire_Perso
            .txtFact_Info_Legal.Text = FactureEnCours.Info_Legale
            .txtFACT_Libelle.Text = FactureEnCours.FACT_Libelle
            .cmdPROJET_TYPE_ID.Tag = FactureEnCours.PROJET_TYPE_ID
            .cmdPROJET_TYPE_ID.Text = FactureEnCours.PROJET_TYPE_Nom

            '' Client
            Dim Client As New ClsClient
            ' The intra-community VAT number is looked up from the client record for the invoice's
            ' Client_Id, not taken from the stored invoice.
            .lblCLIENT_TVAIntra.Text = Client.GetTVA_Intra(FactureEnCours.Client_Id)
            Client = Nothing

            '' References
            Dim vReference As clsFact.sFact_Reference
            With .TabReference
                ' Resetting to one row keeps only the header. Each reference appends a row, so
                ' reference i lands in grid row i; Fact_Ref is read from index 1 to Count.
                .Rows = 1
                .BeginInit()
                For i = 1 To FactureEnCours.Fact_Ref.Count
                    vReference = New clsFact.sFact_Reference
                    vReference = CType(FactureEnCours.Fact_Ref(i), clsFact.sFact_Reference)
                    .Rows += 1
                    .Item(i, fFACT_Modifier.Col_Reference_Libelle) = vReference.Fact_Ref_Libelle
                    .Item(i, fFACT_Modifier.Col_Reference_Type) = vReference.Fact_Ref_Type
                    .Item(i, fFACT_Modifier.Col_Reference_Valeur) = vReference.Fact_Ref_Valeur
                Next
                fFACT_Modifier.TabReference.EndInit()
            End With
            '' Detail
            ' Effacement des lignes vides crées par l'ajout dynamique
            For i = 1 To .TabCorp.Rows - 2
                ' The upper bound is evaluated once before the loop starts, so the number of clear
                ' calls is fixed by the row count at that moment.
                .TabCorp_Bouton_Effacer(i)
            Next

            Dim vDetail As clsFact.sFact_Detail
            Dim vARtID As Integer
            ' Ajout des lignes
            .TabCorp.Rows = FactureEnCours.Fact_Detail.Count + 2
            For i = 1 To FactureEnCours.Fact_Detail.Count
                vDetail = New clsFact.sFact_Detail
                vDetail = CType(FactureEnCours.Fact_Detail(i), clsFact.sFact_Detail)
                ' The grid row index doubles as the key into Lignes, so row i and Lignes(i) always
                ' describe the same line.
                vARtID = i

                ' Called before Lignes(i) is filled, so the values assigned below are the ones
                ' that remain on the line.
                .TABCorp_ApresAjouterLigne(vARtID)
                .Lignes(vARtID).ART_ID = vDetail.ART_ID
                .Lignes(vARtID).ART_Num = vDetail.ART_Reference
                .Lignes(vARtID).ART_Nom = vDetail.ART_Libelle
                .Lignes(vARtID).ColPerso = vDetail.ColPerso
                .Lignes(vARtID).MontantHT = vDetail.MontantHT
                .Lignes(vARtID).MontantTTC = vDetail.MontantTTC
                .Lignes(vARtID).MontantTVA = vDetail.MontantTVA
                .Lignes(vARtID).NumLigne = vDetail.NumLigne
                vText = vDetail.Police_Nom
                Dim vSize As Single = vDetail.Police_Taille
                Dim vBold As Integer = vDetail.Police_Bold
                Dim vItalic As Integer = vDetail.Police_Italic
                ' Bold and italic are stored as 0/1 integers, and each of the four combinations
                ' builds a point-sized Font with the matching style. A value other than 0 or 1
                ' matches no branch and leaves Police as it was before this block.
                If vBold = 1 And vItalic = 1 Then
                    .Lignes(vARtID).Police = New Font(vText, vSize, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf vBold = 0 And vItalic = 1 Then
                    .Lignes(vARtID).Police = New Font(vText, vSize, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf vBold = 0 And vItalic = 0 Then
                    .Lignes(vARtID).Police = New Font(vText, vSize, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf vBold = 1 And vItalic = 0 Then
                    .Lignes(vARtID).Police = New Font(vText, vSize, FontStyle.Bold, GraphicsUnit.Point)
                End If
                .Lignes(vARtID).Police_Couleur = vDetail.Police_Couleur
                .Lignes(vARtID).PUHT = vDetail.PuHT
                .Lignes(vARtID).PUTTC = vDetail.PuTTC
                .Lignes(vARtID).Qte = vDetail.Qte
                .Lignes(vARtID).RemiseHT = vDetail.RemiseHT
                .Lignes(vARtID).RemiseTTC = vDetail.RemiseTTC
                ' Only a stored 1 marks a subtotal line; any other value gives False.
                .Lignes(vARtID).SousTotal = IIf(vDetail.IsSousTotal = 1, True, False)
                .Lignes(vARtID).TxRemise = vDetail.txRemise
                .Lignes(vARtID).TxTVA = vDetail.TxTVA
                .Lignes(vARtID).Type = vDetail.Type
                .Lignes(vARtID).Unite = vDetail.Unite_Libelle

                ' Displays the row only after every field of Lignes(i) has been set, so the grid
                ' shows the loaded values.
                .TabCorp_AfficherLigne(vARtID, False, False)

                ' Mise à jour de la quantité du stock restaurable 
                If .Lignes(vARtID).ART_ID <> 0 Then
                    vFound = False
                    For ii = 0 To tStock.Length - 1
                        If .Lignes(vARtID).ART_ID = tStock(ii).ART_ID Then
                            tStock(ii).Qte_Initiale += .Lignes(vARtID).Qte
                            vFound = True
                        End If
                    Next
                    If vFound = False Then
                        ' ReDim Preserve with the old length as the new upper bound grows the
                        ' array by one, and the new entry sits at index Length-1.
                        ReDim Preserve tStock(tStock.Length)
                        tStock(tStock.Length - 1).ART_ID = .Lignes(vARtID).ART_ID
                        tStock(tStock.Length - 1).Qte_Initiale = .Lignes(vARtID).Qte
                    End If
                End If

            Next

            ' Applied after all lines are loaded, so the forced VAT rate covers every line already
            ' on the form.
            If .OptTVAForcer.Checked = True Then
                fFACT_Modifier.TVA_Forcer()
            End If

            vClsTva = Nothing

            .TabCorp.AutoSizeRows()
            ' Pied
            Dim vPied As clsFact.sFact_Pied
            vPied = New clsFact.sFact_Pied
            ' Both footer grids are reset to their header row; each DETAILHT or DETAILTTC entry
            ' appends one row.
            .TabHT.Rows = 1
            .TabTTC.Rows = 1
            For i = 1 To FactureEnCours.Fact_Pied.Count
                vPied = New clsFact.sFact_Pied
                vPied = CType(FactureEnCours.Fact_Pied(i), clsFact.sFact_Pied)

                ' The totals go to labels formatted by FormatNombre, and the detail entries go to
                ' the grids. A footer type not listed here is ignored.
                Select Case vPied.Fact_Pied_Type
                    Case "TOTALHTBRUT"
                        .lblTot_HTBrut.Text = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "DETAILHT"
                        .TabHT.Rows += 1
                        .TabHT.Item(.TabHT.Rows - 1, 0) = vPied.Fact_Pied_Libelle
                        ' A zero percentage leaves the percentage cell empty instead of showing 0.
                        If vPied.Fact_Pied_Pourcentage <> 0 Then
                            .TabHT.Item(.TabHT.Rows - 1, 1) = FormatNombre(vPied.Fact_Pied_Pourcentage)
                        End If
                        .TabHT.Item(.TabHT.Rows - 1, 2) = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "TOTALHTNET"
                        .lblTot_HTnet.Text = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "TOTALTVA"
                        .lblTot_TVA.Text = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "TOTALTTCBRUT"
                        .lblTot_TTCBrut.Text = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "DETAILTTC"
                        .TabTTC.Rows += 1
                        .TabTTC.Item(.TabTTC.Rows - 1, 0) = vPied.Fact_Pied_Libelle
                        If vPied.Fact_Pied_Pourcentage <> 0 Then
                            .TabTTC.Item(.TabTTC.Rows - 1, 1) = FormatNombre(vPied.Fact_Pied_Pourcentage)
                        End If
                        .TabTTC.Item(.TabTTC.Rows - 1, 2) = FormatNombre(vPied.Fact_Pied_Montant)
                    Case "TOTALTTCNET"
                        .lblTot_TTCNet.Text = FormatNombre(vPied.Fact_Pied_Montant)
                End Select
            Next

            ' TVA Pied
            Dim vPied_TVA As clsFact.sFact_TVA
            ' After this reset, VAT entry i is written to row i because exactly one row is
            ' appended per entry.
            .TabPIED_TVA.Rows = 1
            For i = 1 To FactureEnCours.Fact_TVA.Count
                vPied_TVA = New clsFact.sFact_TVA
                vPied_TVA = CType(FactureEnCours.Fact_TVA(i), clsFact.sFact_TVA)

                .TabPIED_TVA.Rows += 1
                .TabPIED_TVA.Item(i, 0) = FormatNombre(vPied_TVA.Fact_TVA_Base)
                .TabPIED_TVA.Item(i, 1) = FormatNombre(vPied_TVA.Fact_TVA_TxTva)
                .TabPIED_TVA.Item(i, 2) = FormatNombre(vPied_TVA.FACT_TVA_Montant)
            Next
        End With
        ' Nothing is written unless the dialog returns OK; otherwise the form is only disposed and
        ' the method returns False.
        If fFACT_Modifier.ShowDialog = Windows.Forms.DialogResult.OK Then
            With fFACT_Modifier
                Dim pFACT_Num As String
                Dim pFACT_Date As String
                Dim pFACT_Type As String
                Dim pFACT_mREGLEMENT_ID As String
                Dim pFACT_TVA_ID As String
                Dim pFACT_Remarque As String
                Dim pCLIENT_ID As String
                Dim pCLIENT_Nom As String
                Dim pCLIENT_Adresse As String
                Dim pCLIENT_Num As String
                Dim pCOMMENTAIRE_Client As String
                Dim pCOMMENTAIRE_Perso As String
                Dim pInfo_Legale As String
                Dim pFACT_Libelle As String
                Dim pProjet_TYPE_ID As String
                Dim pProjet_TYPE_Nom As String

                ' The text values are taken through TextSQL, and the client number has its quotes
                ' doubled by hand. All of them are later placed inside quoted SQL literals.
                pFACT_Num = .txtFACT_Num.TextSQL
                pFACT_Date = FormatDateSQL(.cldFACT_Date.Value)
                pFACT_Type = IIf(.OptTypeFacture.Checked, "0", "1")
                pFACT_mREGLEMENT_ID = CType(.cmbFACT_Regl.SelectedItem, ClsItem).ID
                ' IIf evaluates both arguments, so the VAT combo's SelectedItem is cast even when
                ' the default option is checked.
                pFACT_TVA_ID = IIf(.OptTVADefaut.Checked, "-1", CType(.cmbFACT_TVA.SelectedItem, ClsItem).ID)
                pFACT_Remarque = .txtFACT_Remarque.TextSQL
                pCLIENT_ID = .lblCLIENT_ID.Text
                pCLIENT_Nom = .txtFact_Client_Nom.TextSQL
                pCLIENT_Adresse = .txtFact_Client_Adresse.TextSQL
                pCLIENT_Num = Replace(.lblCLIENT_Num.Text, "'", "''")
                pCOMMENTAIRE_Client = .txtFact_Commentaire_Client.TextSQL
                pCOMMENTAIRE_Perso = .txtFact_Commentaire_Perso.TextSQL
                pInfo_Legale = .txtFact_Info_Legal.TextSQL
                pFACT_Libelle = .txtFACT_Libelle.TextSQL

                Dim vInt As Integer
                ' The project type id travels in the button's Tag. A value of -1 stores an empty
                ' project type name, and any other id stores the button text with its quotes
                ' doubled.
                vInt = CType(.cmdPROJET_TYPE_ID.Tag, Integer)

                pProjet_TYPE_ID = vInt
                pProjet_TYPE_Nom = IIf(vInt = -1, "", Replace(.cmdPROJET_TYPE_ID.Text, "'", "''"))

                ' The raw, unescaped number text is kept for the payment description built after
                ' saving.
                vNum = .txtFACT_Num.Text

                .Cursor = Windows.Forms.Cursors.WaitCursor


                Dim vDB As New ClsDatabase
                With vDB
                    Dim pFACT_Ref_Ordre As String
                    Dim pFACT_Ref_Type As String
                    Dim pFACT_Ref_Libelle As String
                    Dim pFACT_Ref_Valeur As String
                    Dim pFACT_DETAIL_Type As Integer
                    Dim pART_ID As String
                    Dim pART_Reference As String
                    Dim pART_Libelle As String
                    Dim pQTE As String
                    Dim pUnite_Libelle As String
                    Dim pPuHT As String
                    Dim pPuTTC As String
                    Dim pRemiseHT As String
                    Dim pRemiseTTC As String
                    Dim pTxTVA As String
                    Dim pMontantTVA As String
                    Dim pMontantHT As String
                    Dim pMontantTTC As String
                    Dim pColPerso As String
                    Dim pNumLigne As String
                    Dim pTxRemise As String
                    Dim pPolice_Nom As String
                    Dim pPolice_Taille As String
                    Dim pPolice_Blod As String
                    Dim pPolice_Italic As String
                    Dim pPolice_Couleur As String
                    Dim pIsSousTotal As String

                    ' The date goes between # delimiters as a date literal, and the numeric ids go
                    ' in without quotes. The header row is updated before any child rows are
                    ' rewritten.
                    .SQL = "UPDATE FACT SET FACT_Num='" & pFACT_Num & "', FACT_Date=#" & pFACT_Date & "#, FACT_Type=" & pFACT_Type & ", FACT_mREGLEMENT_ID=" & pFACT_mREGLEMENT_ID
                    .SQL += ", TVA_ID=" & pFACT_TVA_ID & ", FACT_Remarque='" & pFACT_Remarque & "', CLIENT_ID=" & pCLIENT_ID & ", CLIENT_Nom='" & pCLIENT_Nom & "', CLIENT_Adresse='" & pCLIENT_Adresse
                    .SQL += "', CLIENT_Num='" & pCLIENT_Num & "', COMMENTAIRE_Client='" & pCOMMENTAIRE_Client & "', COMMENTAIRE_Perso='" & pCOMMENTAIRE_Perso & "', Info_Legale='" & pInfo_Legale & "', FACT_Libelle='" & pFACT_Libelle & "', PROJET_TYPE_ID=" & pProjet_TYPE_ID & ", PROJET_TYPE_Nom='" & pProjet_TYPE_Nom & "' "
                    .SQL += "WHERE FACT_ID=" & FACT_ID

                    .Execute()

                    '' Modification des references 

                    .SQL = "DELETE * FROM FACT_REF WHERE FACT_ID=" & FACT_ID
                    ' The child tables are not updated row by row. Each one is emptied for this
                    ' FACT_ID and then refilled from the form, so rows removed in the form
                    ' disappear from the database.
                    .Execute()

                    ' Update des refs
                    fFACT_Modifier.TabReference.BeginInit()
                    ' The reference order stored is the grid row index, starting at 1. Libellé and
                    ' value are cut to 50 characters before their quotes are doubled, so the
                    ' doubling only escapes and the stored text stays within 50 characters.
                    For i = 1 To fFACT_Modifier.TabReference.Rows - 1
                        pFACT_Ref_Ordre = CType(i, String)
                        pFACT_Ref_Type = CType(fFACT_Modifier.TabReference.Item(i, fFACT_Modifier.Col_Reference_Type), String)
                        pFACT_Ref_Libelle = CType(fFACT_Modifier.TabReference.Item(i, fFACT_Modifier.Col_Reference_Libelle), String)
                        If Len(pFACT_Ref_Libelle) > 0 Then
                            pFACT_Ref_Libelle = Mid(pFACT_Ref_Libelle, 1, 50)
                        End If
                        pFACT_Ref_Libelle = Replace(pFACT_Ref_Libelle, "'", "''")
                        pFACT_Ref_Valeur = CType(fFACT_Modifier.TabReference.Item(i, fFACT_Modifier.Col_Reference_Valeur), String)
                        If Len(pFACT_Ref_Valeur) > 0 Then
                            pFACT_Ref_Valeur = Mid(pFACT_Ref_Valeur, 1, 50)
                        End If
                        pFACT_Ref_Valeur = Replace(pFACT_Ref_Valeur, "'", "''")

                        .SQL = "INSERT INTO FACT_REF (FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur) "
                        ' The reference type is inserted without quotes as a numeric value.
                        .SQL += "VALUES (" & FACT_ID & "," & pFACT_Ref_Ordre & "," & pFACT_Ref_Type & ",'" & pFACT_Ref_Libelle
                        .SQL += "','" & pFACT_Ref_Valeur & "')"
                        .Execute()
                    Next
                    fFACT_Modifier.TabReference.EndInit()

                    vClsTva = New clsTVA

                    .SQL = "DELETE * FROM FACT_DETAIL WHERE FACT_ID=" & FACT_ID
                    .Execute()

                    ' Reads the same rows the load wrote, 1 to Rows-2, so the trailing row is
                    ' never saved.
                    For i = 1 To fFACT_Modifier.TabCorp.Rows - 2
                        pFACT_DETAIL_Type = CType(fFACT_Modifier.Lignes(i).Type, Integer)
                        pART_ID = CType(fFACT_Modifier.Lignes(i).ART_ID, String)
                        pART_Reference = Replace(fFACT_Modifier.Lignes(i).ART_Num, "'", "''")
                        pART_Libelle = Replace(fFACT_Modifier.Lignes(i).ART_Nom, "'", "''")
                        pQTE = FormatNombreSQL(fFACT_Modifier.Lignes(i).Qte)
                        pUnite_Libelle = Replace(fFACT_Modifier.Lignes(i).Unite, "'", "''")
                        pPuHT = FormatNombreSQL(fFACT_Modifier.Lignes(i).PUHT)
                        pPuTTC = FormatNombreSQL(fFACT_Modifier.Lignes(i).PUTTC)
                        pRemiseHT = FormatNombreSQL(fFACT_Modifier.Lignes(i).RemiseHT)
                        pRemiseTTC = FormatNombreSQL(fFACT_Modifier.Lignes(i).RemiseTTC)
                        pTxTVA = FormatNombreSQL(fFACT_Modifier.Lignes(i).TxTVA)
                        pMontantTVA = FormatNombreSQL(fFACT_Modifier.Lignes(i).MontantTVA)
                        pMontantHT = FormatNombreSQL(fFACT_Modifier.Lignes(i).MontantHT)
                        pMontantTTC = FormatNombreSQL(fFACT_Modifier.Lignes(i).MontantTTC)
                        pColPerso = Replace(fFACT_Modifier.Lignes(i).ColPerso, "'", "''")
                        pNumLigne = CType(fFACT_Modifier.Lignes(i).NumLigne, String)
                        pTxRemise = FormatNombreSQL(fFACT_Modifier.Lignes(i).TxRemise)
                        pPolice_Nom = Replace(fFACT_Modifier.Lignes(i).Police.Name, "'", "''")
                        ' Converting the Single size to Integer rounds to nearest with ties to
                        ' even, so a size of 8.5 is stored as 8 and 9.5 as 10.
                        pPolice_Taille = CType(fFACT_Modifier.Lignes(i).Police.Size, Integer)
                        pPolice_Blod = IIf(fFACT_Modifier.Lignes(i).Police.Bold, "1", "0")
                        pPolice_Italic = IIf(fFACT_Modifier.Lignes(i).Police.Italic, "1", "0")
                        ' The colour is stored as the quoted string that GetDBFromColor returns.
                        pPolice_Couleur = GetDBFromColor(fFACT_Modifier.Lignes(i).Police_Couleur)
                        pIsSousTotal = IIf(fFACT_Modifier.Lignes(i).SousTotal = True, "1", "0")
                        .SQL = "INSERT INTO FACT_DETAIL (FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
                        .SQL += "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
                        .SQL += "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                        .SQL += "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & FACT_ID & "," & pNumLigne
                        .SQL += "," & pFACT_DETAIL_Type & "," & pART_ID & ",'" & pART_Reference & "','" & pART_Libelle & "',"
                        .SQL += pQTE & ",'" & pUnite_Libelle & "'," & pPuHT & "," & pPuTTC & "," & pRemiseHT
                        .SQL += "," & pRemiseTTC & "," & pTxTVA & "," & pMontantTVA & "," & pMontantHT
                        .SQL += "," & pMontantTTC & ",'" & pColPerso & "'," & pTxRemise & ",'" & pPolice_Nom
                        .SQL += "'," & pPolice_Taille & "," & pPolice_Blod & "," & pPolice_Italic & ",'"
                        .SQL += pPolice_Couleur & "'," & pIsSousTotal & ")"

                        .Execute()

                        ' Lines as saved add to Qte_Final. For example, article 12 loaded with 5
                        ' and saved with 3 ends with Initiale 5 and Final 3. An article first
                        ' added in the form gets Initiale 0, and an article removed from the form
                        ' keeps only its loaded Qte_Initiale.
                        If pART_ID <> "0" Then
                            vFound = False
                            For ii = 0 To tStock.Length - 1
                                If pART_ID = tStock(ii).ART_ID Then
                                    tStock(ii).Qte_Final += fFACT_Modifier.Lignes(i).Qte
                                    vFound = True
                                End If
                            Next
                            If vFound = False Then
                                ReDim Preserve tStock(tStock.Length)
                                tStock(tStock.Length - 1).ART_ID = pART_ID
                                tStock(tStock.Length - 1).Qte_Initiale = 0
                                tStock(tStock.Length - 1).Qte_Final += fFACT_Modifier.Lignes(i).Qte
                            End If
                        End If

                    Next

                    ' Modification Pied
                    .SQL = "DELETE * FROM FACT_PIED WHERE FACT_ID=" & FACT_ID
                    ' The footer rows are rewritten in a fixed order: gross HT total, HT detail
                    ' rows, net HT total, VAT total, gross TTC total, TTC detail rows and net TTC
                    ' total. The total labels are fixed text, not the loaded ones.
                    .Execute()

                    Dim pFACT_PIED_Type As String
                    Dim pFACT_PIED_Libelle As String
                    Dim pFACT_PIEd_Pourcentage As String
                    Dim pFACT_PIED_Montant As String

                    pFACT_PIED_Type = "TOTALHTBRUT"
                    pFACT_PIED_Libelle = "Total HT Brut"
                    pFACT_PIEd_Pourcentage = "0"
                    ' The amount is taken from the label's displayed text, which FormatNombreSQL
                    ' converts.
                    pFACT_PIED_Montant = FormatNombreSQL(fFACT_Modifier.lblTot_HTBrut.Text)

                    .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                    .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                    .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                    .Execute()

                    For i = 1 To fFACT_Modifier.TabHT.Rows - 1
                        pFACT_PIED_Type = "DETAILHT"
                        pFACT_PIED_Libelle = CType(fFACT_Modifier.TabHT.Item(i, 0), String)
                        ' Only labels longer than 50 characters are cut, and the cut happens
                        ' before the quotes are doubled.
                        If Len(pFACT_PIED_Libelle) > 50 Then
                            pFACT_PIED_Libelle = Mid(pFACT_PIED_Libelle, 1, 50)
                        End If
                        pFACT_PIED_Libelle = Replace(pFACT_PIED_Libelle, "'", "''")
                        ' The grid cells hold display text, so FaireNombre turns each into a
                        ' number before FormatNombreSQL formats it for the SQL text.
                        pFACT_PIEd_Pourcentage = FormatNombreSQL(FaireNombre(fFACT_Modifier.TabHT.Item(i, 1)))
                        pFACT_PIED_Montant = FormatNombreSQL(FaireNombre(fFACT_Modifier.TabHT.Item(i, 2)))

                        .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                        .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                        .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                        .Execute()
                    Next

                    pFACT_PIED_Type = "TOTALHTNET"
                    pFACT_PIED_Libelle = "Total HT Net"
                    pFACT_PIEd_Pourcentage = "0"
                    pFACT_PIED_Montant = FormatNombreSQL(fFACT_Modifier.lblTot_HTnet.Text)

                    .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                    .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                    .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                    .Execute()

                    pFACT_PIED_Type = "TOTALTVA"
                    ' The label is built from lblTVA's text minus its last two characters; a text
                    ' of "ABC :" gives "Total ABC". lblTVA must hold at least two characters for
                    ' Mid to accept the length.
                    pFACT_PIED_Libelle = "Total " & Mid(fFACT_Modifier.lblTVA.Text, 1, Len(fFACT_Modifier.lblTVA.Text) - 2)
                    pFACT_PIEd_Pourcentage = "0"
                    pFACT_PIED_Montant = FormatNombreSQL(fFACT_Modifier.lblTot_TVA.Text)

                    .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                    .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                    .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                    .Execute()

                    pFACT_PIED_Type = "TOTALTTCBRUT"
                    pFACT_PIED_Libelle = "Total TTC"
                    pFACT_PIEd_Pourcentage = "0"
                    pFACT_PIED_Montant = FormatNombreSQL(fFACT_Modifier.lblTot_TTCBrut.Text)
                    montantTTC = FormatNombre(fFACT_Modifier.lblTot_TTCBrut.Text, False, True)

                    .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                    .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                    .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                    .Execute()

                    For i = 1 To fFACT_Modifier.TabTTC.Rows - 1
                        pFACT_PIED_Type = "DETAILTTC"
                        pFACT_PIED_Libelle = CType(fFACT_Modifier.TabTTC.Item(i, 0), String)
                        If Len(pFACT_PIED_Libelle) > 50 Then
                            pFACT_PIED_Libelle = Mid(pFACT_PIED_Libelle, 1, 50)
                        End If
                        pFACT_PIED_Libelle = Replace(pFACT_PIED_Libelle, "'", "''")
                        pFACT_PIEd_Pourcentage = FormatNombreSQL(FaireNombre(fFACT_Modifier.TabTTC.Item(i, 1)))
                        pFACT_PIED_Montant = FormatNombreSQL(FaireNombre(fFACT_Modifier.TabTTC.Item(i, 2)))

                        .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                        .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                        .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                        .Execute()
                    Next

                    pFACT_PIED_Type = "TOTALTTCNET"
                    pFACT_PIED_Libelle = "Net à payer"
                    pFACT_PIEd_Pourcentage = "0"
                    pFACT_PIED_Montant = FormatNombreSQL(fFACT_Modifier.lblTot_TTCNet.Text)
                    montantRegle = FaireNombre(fFACT_Modifier.lblTot_TTCNet.Text)

                    .SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
                    .SQL += "FACT_PIED_Montant) VALUES (" & FACT_ID & ",'" & pFACT_PIED_Type & "','" & pFACT_PIED_Libelle
                    .SQL += "'," & pFACT_PIEd_Pourcentage & "," & pFACT_PIED_Montant & ")"

                    .Execute()

                    ' Modification TVA_PIED
                    Dim pFACT_TVA_Base As String
                    Dim pFACT_TVA_TxTVA As String
                    Dim pFACT_TVA_Montant As String

                    .SQL = "DELETE * FROM FACT_TVA WHERE FACT_ID=" & FACT_ID
                    .Execute()

                    fFACT_Modifier.TabPIED_TVA.BeginInit()
                    ' Each VAT grid row gives one FACT_TVA row with base, rate and amount, read
                    ' back from the text shown on load.
                    For i = 1 To fFACT_Modifier.TabPIED_TVA.Rows - 1
                        pFACT_TVA_Base = FormatNombreSQL(fFACT_Modifier.TabPIED_TVA.Item(i, 0))
                        pFACT_TVA_TxTVA = FormatNombreSQL(fFACT_Modifier.TabPIED_TVA.Item(i, 1))
                        pFACT_TVA_Montant = FormatNombreSQL(fFACT_Modifier.TabPIED_TVA.Item(i, 2))

                        .SQL = "INSERT INTO FACT_TVA (FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant) VALUES ("
                        .SQL += FACT_ID & "," & pFACT_TVA_Base & "," & pFACT_TVA_TxTVA & "," & pFACT_TVA_Montant & ")"
                        .Execute()
                    Next
                    fFACT_Modifier.TabPIED_TVA.EndInit()

                    ' AJouter dans l'historique
                    AjouterHistorique_Fact(FACT_ID, "Modification d'une facturation", vDB)

                    vClsTva = Nothing

                    ' Disposed only after the history entry, which was given this same vDB, has
                    ' been written.
                    .Dispose()
                End With
                vDB = Nothing

                .Cursor = Windows.Forms.Cursors.Default

                ' The description reads "Facture <number> - <client name>", followed by the client
                ' number in parentheses when there is one. The doubled quotes in pCLIENT_Num are
                ' undone for this display text.
                vText = "Facture " & vNum & " - " & fFACT_Modifier.txtFact_Client_Nom.Text

                If pCLIENT_Num <> "" Then
                    vText += " (" & Replace(pCLIENT_Num, "''", "'") & ")"
                End If

                ' The payment is reinitialised with the saved date, description, payment mode id,
                ' net amount and client id. This happens after all invoice rows are written.
                vReg.InitReglement(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, fFACT_Modifier.cldFACT_Date.Value, vText, pFACT_mREGLEMENT_ID, montantRegle, pCLIENT_ID, clsRegl.eReglDet_Tiers_Type.Client)

                ' Reloads FactureEnCours from the saved rows before AfficheAction displays the
                ' invoice, so the display reflects the saved data.
                ChargeFact(FACT_ID)

                AfficheAction(FACT_ID)

                Dim vClsArt As New clsArt
                ' Runs once, after every database write, with the per-article before and after
                ' quantities collected while loading and saving.
                vClsArt.STOCK_Ajuster(tStock, True)
                vClsArt = Nothing

                lRet = True
            End With
        End If
        ' The form is disposed on both the saved and the cancelled path.
        fFACT_Modifier.Dispose()
        fFACT_Modifier = Nothing

        vReg = Nothing

        Return lRet
    End Function
End Class
