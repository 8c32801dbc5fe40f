Option Explicit On


Imports Microsoft.Office.Interop
Imports System.Runtime.Remoting
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf


''' ----------------------------------------------------------------------------------------------
''' <summary>
''' Gestion des devis 
''' </summary>
''' <remarks>
''' La classe "Présentation" permet de gérer l'affichage du devis, mais aussi de facturer le devis. 
''' Donc : Affichage du document, Envoi vers le coffre
''' </remarks>
Partial Public Class clsDevis

#Region "Modification d'un devis"
    ''' <summary>
    ''' Permet de modifier un devis
    ''' </summary>
    ''' <param name="DEVIS_ID">L'identifiant du devis à modifier</param>
    ''' <returns>True si le devis a été modifié</returns>
    Public Function Modifier(ByVal DEVIS_ID As String) As Boolean

        '------------
        ' Déclaration
        '------------
        Dim frmModif As frmDEVIS_Modifier
        ' ch1 and ch2 carry the font name and size of each body line while its Font is rebuilt
        ' below; ch2 is a Single because a Font size may be fractional.
        Dim ch1 As String, ch2 As Single
        Dim i As Integer
        ' The same flag serves both combo searches (payment mode, then VAT), so it is reset to
        ' False before the VAT search.
        Dim trouve As Boolean = False
        Dim ObjTVA As clsTVA
        ' This object is kept until the end of the function: it decides editability before display
        ' and creates or removes the payments after saving.
        Dim r As clsRegl


        '------------------
        'Vérifie le contenu
        '------------------
        Modifier = False

        ' An empty or "0" identifier ends the function at once with False, before anything is
        ' loaded or shown.
        If DEVIS_ID = "" Or DEVIS_ID = "0" Then
            Exit Function
        End If

        '-----------------------------------------
        ' Charge les données du devis dans DevisEn Cours
        '-----------------------------------------
        ChargeDevis(DEVIS_ID)

        '----------
        ' Affichage
        '----------
        ' Création du frm
        '----------------
        frmModif = New frmDEVIS_Modifier
        ObjTVA = New clsTVA
        r = New clsRegl

        ' When payments already exist for this quote, the add and modify buttons are hidden, but
        ' the form is still loaded and shown so the quote can be viewed.
        If r.IsEditable(DEVIS_ID, clsRegl.eReglDet_Document_Type.CLT_Devis) = False Then
            MsgBox("Vous ne pouvez pas modifier ce devis car il correspond à des règlements déja effectués !")
            frmModif.cmdAjouter.Visible = False
            frmModif.CmdModifier.Visible = False
        End If

        '----------------
        ' Mise en forme
        '----------------
        With frmModif
            ' The loops below search the items of cmbDEVIS_Regl and cmbDEVIS_TVA, so those lists
            ' must already be filled when this call returns.
            .Init()

            '-------------
            ' Entete
            '-------------
            ' Libellé
            '-------------
            .Text = "Modifier un devis"
            .lblTitre.Text = "Modifier un devis"
            .lblDEVIS_ID.Text = DEVIS_ID
            ' CmdModifier is raised above any control drawn at the same place, so the modify
            ' button is the one the user sees.
            .CmdModifier.BringToFront()

            '----------------------------
            ' Recup info du devis => frm
            '----------------------------
            .txtDEVIS_Num.ReadOnly = True
            ' The number is shown read-only, yet it is still read back and written at save time,
            ' so an unchanged value is rewritten as it was.
            .txtDEVIS_Num.Text = DevisEnCours.Devis_Num
            .cldDEVIS_Date.Value = DevisEnCours.Devis_Date
            .cldACCORD_Date.Value = DevisEnCours.Accord_Date

            ' ACCORD is stored as "0" (waiting), "1" (accepted) or "2" (refused); any other stored
            ' value leaves all three options unchecked.
            If DevisEnCours.Accord = "0" Then .optACCORD_Attente.Checked = True
            If DevisEnCours.Accord = "1" Then .optACCORD_Accepte.Checked = True
            If DevisEnCours.Accord = "2" Then .optAccord_Refuse.Checked = True


            ' Devis_Type 1 selects the order option and anything else selects the quote option;
            ' the save step writes it back as "1" or "0".
            If DevisEnCours.Devis_Type = 1 Then
                .OptTypeCommande.Checked = True
                .OptTypeDevis.Checked = False
            Else
                .OptTypeCommande.Checked = False
                .OptTypeDevis.Checked = True
            End If


            'Règlement
            For i = 0 To .cmbDEVIS_Regl.Items.Count - 1

                ' Each combo item is a ClsItem whose ID is compared with the payment mode
                ' identifier stored on the quote.
                If CType(.cmbDEVIS_Regl.Items(i), ClsItem).ID = DevisEnCours.mREGLEMENT_ID Then

                    trouve = True
                    .cmbDEVIS_Regl.SelectedItem = .cmbDEVIS_Regl.Items(i)

                    Exit For
                End If

            Next

            ' When the stored payment mode is not in the list, it is loaded on its own and
            ' appended; Items.Add returns the new index, which selects it, so the save step always
            ' finds a selected item.
            If trouve = False Then
                Dim objmReglement As New clsmReglement(DevisEnCours.mREGLEMENT_ID)
                ' The appended item is built from the identifier and label read through
                ' clsmReglement, so the combo shows the stored mode's label even though the list
                ' did not offer it.
                .cmbDEVIS_Regl.SelectedIndex = .cmbDEVIS_Regl.Items.Add(New ClsItem(objmReglement.mREGLEMENT.mREGLEMENT_ID, objmReglement.mREGLEMENT.mREGLEMENT_Libelle))

                objmReglement = Nothing

            End If

            '************************************************************
            If DevisEnCours.TVA_ID = "-1" Then
                ' "-1" means the default VAT; it is the same marker the save step writes when the
                ' default option is checked.
                .OptTVADefaut.Checked = True
            Else
                ' Only when a specific VAT was stored is the VAT list searched; trouve is cleared
                ' first because it may still be True from the payment search.
                trouve = False
                For i = 0 To .cmbDEVIS_TVA.Items.Count - 1

                    If CType(.cmbDEVIS_TVA.Items(i), ClsItem).ID = DevisEnCours.TVA_ID Then
                        trouve = True
                        .cmbDEVIS_TVA.SelectedItem = .cmbDEVIS_TVA.Items(i)
                        Exit For
                    End If

                Next

                If trouve = False Then
                    ' A stored VAT identifier that no longer appears in the list falls back to the
                    ' default option, so saving this form writes "-1" in place of the old
                    ' identifier.
                    .OptTVADefaut.Checked = True
                Else
                    .OptTVAForcer.Checked = True
                End If
            End If

            .txtDEVIS_Remarque.Text = DevisEnCours.Devis_Remarque

            .txtDEVIS_Client_Nom.Text = DevisEnCours.Client_Nom
            .txtDEVIS_Client_Adresse.Text = DevisEnCours.Client_Adresse

            .lblCLIENT_ID.Text = DevisEnCours.Client_Id
            .lblCLIENT_Num.Text = DevisEnCours.Client_Num

            .txtDEVIS_Commentaire_Client.Text = DevisEnCours.Commentaire_Client
            .txtDEVIS_Commentaire_Perso.Text = DevisEnCours.Commentaire_Perso
            .txtDEVIS_Info_Legal.Text = DevisEnCours.Info_Legale

            '****************************
            .txtDEVIS_Libelle.Text = DevisEnCours.DEVIS_Libelle

            ' The project type identifier travels in the Tag of this control and is read back with
            ' CType at save time; -1 there means no project type.
            .cmdPROJET_TYPE_ID.Tag = DevisEnCours.PROJET_TYPE_ID
            .cmdPROJET_TYPE_ID.Text = DevisEnCours.PROJET_TYPE_Nom

            '*****
            '-------------
            ' TVA Interco
            '-------------
            Dim ObjClt As New ClsClient

            ' The intra-community VAT number is read from the client record for display only; the
            ' UPDATE below does not write it.
            .lblCLIENT_TVAIntra.Text = ObjClt.GetTVA_Intra(DevisEnCours.Client_Id)

            ObjClt = Nothing

            '-------------
            ' Tab Ref
            '-------------
            .TabReference.Rows = 1

            ' Pas de sauvegarde (ref deja enregistré)
            .TabReference.BeginInit()

            ' Each reference becomes one grid row: with the header at row 0, the row added in
            ' iteration i has index i, which is why i is also the row index.
            Dim objRef As clsDevis.sDevis_Reference

            For i = 1 To DevisEnCours.Devis_Ref.Count

                objRef = New clsDevis.sDevis_Reference
                objRef = CType(DevisEnCours.Devis_Ref(i), clsDevis.sDevis_Reference)

                With .TabReference
                    ' Rows is incremented before the cells are written, so row i exists when
                    ' Item(i, ...) is set.
                    .Rows += 1
                    .Item(i, frmModif.Col_Reference_Libelle) = objRef.Devis_Ref_Libelle
                    .Item(i, frmModif.Col_Reference_Type) = objRef.Devis_Ref_Type
                    .Item(i, frmModif.Col_Reference_Valeur) = objRef.Devis_Ref_Valeur
                End With

            Next
            ' Closes the BeginInit opened above, after every reference row has been added.
            frmModif.TabReference.EndInit()

            '----------------------
            ' Affichage du corp
            '----------------------
            ' Supprime les eventuels lignes, volontaires ou pas
            For i = 1 To .TabCorp.Rows - 2
                ' The loop bound Rows - 2 is evaluated once when the loop starts, so every
                ' existing body row except the header and the final row is passed to
                ' TabCorp_Bouton_Effacer.
                .TabCorp_Bouton_Effacer(i)
            Next
            'Efface toutes les lignes (hors entête et pas de ligne vide)

            .TabCorp.Rows = DevisEnCours.Devis_Detail.Count + 2

            Dim objDetail As clsDevis.sDevis_Detail

            Dim j As Integer

            ' Detail i goes to grid row i and to Lignes(i); the order comes from the collection,
            ' not from NumLigne.
            For i = 1 To DevisEnCours.Devis_Detail.Count

                'Retrouve le détail
                objDetail = New clsDevis.sDevis_Detail
                objDetail = CType(DevisEnCours.Devis_Detail(i), clsDevis.sDevis_Detail)

                'Affiche la ligne sur le tabcorp
                j = i
                ' The line is prepared before its values are filled, and TabCorp_AfficherLigne at
                ' the end of the iteration displays it once every field of Lignes(j) is set.
                .TABCorp_ApresAjouterLigne(j)

                ' Valeurs
                .Lignes(j).ART_ID = CLng(objDetail.ART_ID)
                .Lignes(j).ART_Num = objDetail.ART_Reference
                .Lignes(j).ART_Nom = objDetail.ART_Libelle

                .Lignes(j).ColPerso = objDetail.ColPerso
                .Lignes(j).MontantHT = objDetail.MontantHT
                .Lignes(j).MontantTTC = objDetail.MontantTTC
                .Lignes(j).MontantTVA = objDetail.MontantTVA
                .Lignes(j).NumLigne = objDetail.NumLigne

                ch1 = objDetail.Police_Nom
                ch2 = objDetail.Police_Taille
                ' Bold and italic are stored as integers 1 or 0; the four branches cover every 0/1
                ' pair, and any other value matches none, leaving Police as it was before this
                ' step.
                Dim pr As Integer = objDetail.Police_Bold
                Dim pi As Integer = objDetail.Police_Italic

                If pr = 1 And pi = 1 Then
                    ' Bold Or Italic combines both flags of the FontStyle enumeration into one
                    ' style.
                    .Lignes(j).Police = New Font(ch1, ch2, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
                ElseIf pr = 0 And pi = 1 Then
                    .Lignes(j).Police = New Font(ch1, ch2, FontStyle.Italic, GraphicsUnit.Point)
                ElseIf pr = 0 And pi = 0 Then
                    .Lignes(j).Police = New Font(ch1, ch2, FontStyle.Regular, GraphicsUnit.Point)
                ElseIf pr = 1 And pi = 0 Then
                    .Lignes(j).Police = New Font(ch1, ch2, FontStyle.Bold, GraphicsUnit.Point)
                End If

                .Lignes(j).Police_Couleur = objDetail.Police_Couleur
                .Lignes(j).PUHT = objDetail.PuHT
                .Lignes(j).PUTTC = objDetail.PuTTC
                .Lignes(j).Qte = objDetail.Qte
                .Lignes(j).RemiseHT = objDetail.RemiseHT
                .Lignes(j).RemiseTTC = objDetail.RemiseTTC
                ' IsSousTotal 1 becomes True and every other value False; saving turns it back
                ' into "1" or "0".
                .Lignes(j).SousTotal = CBool(IIf(objDetail.IsSousTotal = 1, True, False))
                .Lignes(j).TxRemise = objDetail.txRemise
                .Lignes(j).TxTVA = objDetail.TxTVA
                ' The stored line type is cast directly to the form's line type enumeration, so
                ' its numeric values must match that enumeration.
                .Lignes(j).Type = CType(objDetail.Type, frmDEVIS_Modifier.eDEVIS_TypeLigne)
                .Lignes(j).Unite = objDetail.Unite_Libelle

                ' Both False arguments are passed for every reloaded line, after all values above
                ' are assigned.
                .TabCorp_AfficherLigne(j, False, False)
            Next

            'Affiche les TVA si forcées
            If .OptTVAForcer.Checked Then
                ' Only when a specific VAT is forced, and only after all lines are on the grid, is
                ' TVA_Forcer called, so it sees the complete body.
                Call frmModif.TVA_Forcer()
            End If

            '----------
            ' Tab Pied
            '----------
            ObjTVA = Nothing
            Dim objPied As clsDevis.sDevis_Pied

            ' Pas de sauvegarde (donc ici pied vide)

            .TabCorp.AutoSizeRows()
            'Affiche les titre

            objPied = New clsDevis.sDevis_Pied

            ' Both footer grids are cut back to their header row; each DETAILHT or DETAILTTC
            ' record then adds one row.
            .TabHT.Rows = 1
            .TabTTC.Rows = 1

            ' Each footer record is routed by its type string; these strings must match the ones
            ' the save step writes (TOTALHTBRUT, DETAILHT, TOTALHTNET, TOTALTVA, TOTALTTCBRUT,
            ' DETAILTTC, TOTALTTCNET), and any other type is ignored.
            For i = 1 To DevisEnCours.Devis_Pied.Count

                objPied = New clsDevis.sDevis_Pied
                objPied = CType(DevisEnCours.Devis_Pied(i), clsDevis.sDevis_Pied)

                Select Case objPied.Devis_Pied_Type
                    Case "TOTALHTBRUT"

                        ' si depassement de capacité la solution est : Mid(.Devis_Pied_Montant, 1, 50) Pas de pb de sauvegarde
                        .lblTot_HTBrut.Text = FormatNombre(objPied.Devis_Pied_Montant)


                    Case "DETAILHT"

                        .TabHT.Rows += 1
                        .TabHT(.TabHT.Rows - 1, 0) = objPied.Devis_Pied_Libelle
                        ' A zero percentage leaves the percentage cell empty, so fixed amounts
                        ' such as a lump sum show only a value.
                        If objPied.Devis_Pied_Pourcentage <> 0 Then
                            .TabHT(.TabHT.Rows - 1, 1) = FormatNombre(objPied.Devis_Pied_Pourcentage)
                        End If

                        ' Totals are written as formatted text; the save step turns that text back
                        ' into numbers with FormatNombreSQL or FaireNombre.
                        .TabHT(.TabHT.Rows - 1, 2) = FormatNombre(objPied.Devis_Pied_Montant)


                    Case "TOTALHTNET"
                        .lblTot_HTnet.Text = FormatNombre(objPied.Devis_Pied_Montant)

                    Case "TOTALTVA"
                        .lblTot_TVA.Text = FormatNombre(objPied.Devis_Pied_Montant)


                    Case "TOTALTTCBRUT"

                        .lblTot_TTCBrut.Text = FormatNombre(objPied.Devis_Pied_Montant)


                    Case "DETAILTTC"

                        'Affiche les détails TTC su tabttc
                        .TabTTC.Rows += 1
                        ' Same layout as the HT detail grid: label in column 0, optional
                        ' percentage in column 1, amount in column 2.
                        .TabTTC(.TabTTC.Rows - 1, 0) = objPied.Devis_Pied_Libelle
                        If objPied.Devis_Pied_Pourcentage <> 0 Then
                            .TabTTC(.TabTTC.Rows - 1, 1) = FormatNombre(objPied.Devis_Pied_Pourcentage)
                        End If
                        .TabTTC(.TabTTC.Rows - 1, 2) = FormatNombre(objPied.Devis_Pied_Montant)


                    Case "TOTALTTCNET"
                        .lblTot_TTCNet.Text = FormatNombre(objPied.Devis_Pied_Montant)

                End Select

            Next

            '-------------------------------------
            ' Affichage des différentes TVA
            '-------------------------------------
            .TabPIED_TVA.Rows = 1

            Dim objPiedTva As clsDevis.sDevis_TVA

            ' One row per VAT rate, holding base, rate and amount; as with the references, the row
            ' added in iteration i has index i.
            For i = 1 To DevisEnCours.Devis_TVA.Count

                objPiedTva = CType(DevisEnCours.Devis_TVA(i), clsDevis.sDevis_TVA)
                With .TabPIED_TVA
                    .Rows += 1
                    .Item(i, 0) = FormatNombre(objPiedTva.Devis_TVA_Base)
                    .Item(i, 1) = FormatNombre(objPiedTva.Devis_TVA_TxTva)
                    .Item(i, 2) = FormatNombre(objPiedTva.DEVIS_TVA_Montant)


                End With
            Next

        End With
        '-------
        ' Affiche
        '-------
        If frmModif.ShowDialog = DialogResult.OK Then

            ' Text fields read through TextSQL are placed directly inside quoted SQL literals
            ' below, while label texts are escaped here with Replace.
            Dim DEVIS_Num As String = frmModif.txtDEVIS_Num.TextSQL
            Dim DEVIS_Date As String = FormatDateSQL(frmModif.cldDEVIS_Date.Value)
            ' The quote option gives "0" and the order option "1", the reverse of the mapping used
            ' when the form was filled.
            Dim DEVIS_Type As String = CType(IIf(frmModif.OptTypeDevis.Checked, "0", "1"), String)
            ' A selection is always present here, because the fill step either found the stored
            ' mode or appended and selected it.
            Dim DEVIS_mREGLEMENT_ID As String = CType(frmModif.cmbDEVIS_Regl.SelectedItem, ClsItem).ID
            ' If() evaluates only the branch it returns, so the combo cast runs only when the
            ' forced option is checked.
            Dim TVA_ID As String = If(frmModif.OptTVADefaut.Checked = True, "-1", CType(frmModif.cmbDEVIS_TVA.SelectedItem, ClsItem).ID)
            Dim DEVIS_Remarque As String = frmModif.txtDEVIS_Remarque.TextSQL

            Dim Client_Id As String = frmModif.lblCLIENT_ID.Text
            Dim CLIENT_Nom As String = frmModif.txtDEVIS_Client_Nom.TextSQL
            Dim CLIENT_Adresse As String = frmModif.txtDEVIS_Client_Adresse.TextSQL
            ' Single quotes are doubled so the number can sit in a quoted literal; the designation
            ' built after saving undoes this doubling.
            Dim CLIENT_Num As String = Replace(frmModif.lblCLIENT_Num.Text, "'", "''")

            Dim COMMENTAIRE_Client As String = frmModif.txtDEVIS_Commentaire_Client.TextSQL
            Dim COMMENTAIRE_Perso As String = frmModif.txtDEVIS_Commentaire_Perso.TextSQL
            Dim Info_Legale As String = frmModif.txtDEVIS_Info_Legal.TextSQL

            ' Defaults to waiting when none of the three accord options is checked.
            Dim ACCORD As String = "0"
            Dim ACCORD_Date As String = FormatDateSQL(frmModif.cldACCORD_Date.Value)
            ' The unescaped number is kept apart because it is used only in the payment
            ' designation, never in SQL.
            Dim REFERENCE As String = frmModif.txtDEVIS_Num.Text
            ' Filled from the net total label just before the last footer insert and passed to
            ' InitReglement as the quote total.
            Dim DEVIS_TotalTTC As Decimal = 0

            '****************************
            Dim DEVIS_Libelle As String = frmModif.txtDEVIS_Libelle.TextSQL
            ' A Tag of -1 means no project type, in which case the button text is ignored and an
            ' empty name is stored.
            Dim PROJET_TYPE_ID As Integer = CType(frmModif.cmdPROJET_TYPE_ID.Tag, Integer)
            Dim PROJET_TYPE_Nom As String
            If PROJET_TYPE_ID = -1 Then
                PROJET_TYPE_Nom = ""
            Else
                PROJET_TYPE_Nom = Replace(frmModif.cmdPROJET_TYPE_ID.Text, "'", "''")
            End If


            If frmModif.optACCORD_Accepte.Checked = True Then
                ACCORD = "1"
            ElseIf frmModif.optACCORD_Attente.Checked = True Then
                ACCORD = "0"
            ElseIf frmModif.optAccord_Refuse.Checked = True Then
                ACCORD = "2"
            End If


            ' The wait cursor covers all the database writes and is put back to default only after
            ' they finish.
            frmModif.Cursor = Cursors.WaitCursor

            '------------------------------
            ' Enregistre le devis => table
            '------------------------------
            Dim objDtb As ClsDatabase
            ' One database object runs every statement of the save in turn by setting SQL and
            ' calling Execute, and is disposed once the payments are handled.
            objDtb = New ClsDatabase


            ' The # date delimiters and DELETE * syntax follow the Access/Jet SQL dialect; numeric
            ' columns such as DEVIS_Type, TVA_ID and CLIENT_ID are concatenated unquoted.
            objDtb.SQL = "UPDATE DEVIS SET " & _
             "DEVIS_Num='" & DEVIS_Num & "', DEVIS_Date=#" & DEVIS_Date & "#, DEVIS_Type=" & DEVIS_Type & ", " & _
             "DEVIS_mREGLEMENT_ID=" & DEVIS_mREGLEMENT_ID
            objDtb.SQL &= ", TVA_ID=" & TVA_ID & ", DEVIS_Remarque='" & DEVIS_Remarque & "', " & _
             "CLIENT_ID=" & Client_Id & ", CLIENT_Nom='" & CLIENT_Nom & "', CLIENT_Adresse='" & CLIENT_Adresse
            objDtb.SQL &= "', CLIENT_Num='" & CLIENT_Num & "', COMMENTAIRE_Client='" & COMMENTAIRE_Client & "', " & _
             "COMMENTAIRE_Perso='" & COMMENTAIRE_Perso & "', Info_Legale='" & Info_Legale
            objDtb.SQL &= "', ACCORD=" & ACCORD & ", ACCORD_Date=#" & ACCORD_Date & "#, DEVIS_Libelle='" & DEVIS_Libelle & "', " & _
             "PROJET_TYPE_ID=" & PROJET_TYPE_ID & ", PROJET_TYPE_Nom='" & PROJET_TYPE_Nom & "' "
            ' DEVIS_ID is concatenated unquoted, so it must be the numeric key that ChargeDevis
            ' loaded.
            objDtb.SQL &= "WHERE DEVIS_ID=" & DEVIS_ID

            objDtb.Execute()

            '-------------
            ' Enregistre les ref
            '--------------------
            'Efface toutes linfo (le + simple)
            objDtb.SQL = "DELETE * FROM DEVIS_REF WHERE DEVIS_ID=" & DEVIS_ID
            ' References, lines, footer and VAT rows are each rewritten in full: every old row of
            ' the quote is deleted, then the grid contents are inserted again.
            objDtb.Execute()

            Dim NumLigne As String,
                [Type] As String,
                [Lib] As String,
                Val As String

            frmModif.TabReference.BeginInit()
            ' Row 0 is the header, so rows 1 to Rows - 1 are saved, and the grid row index becomes
            ' DEVIS_REF_Ordre, which keeps the displayed order.
            For i = 1 To frmModif.TabReference.Rows - 1
                'Lecture dans le Tab ref
                NumLigne = CType(i, String)

                '*** Type
                [Type] = CType(frmModif.TabReference.Item(i, frmModif.Col_Reference_Type), String)
                '*** Libellé
                [Lib] = CType(frmModif.TabReference.Item(i, frmModif.Col_Reference_Libelle), String)
                ' Truncation happens before quotes are doubled, so the stored text keeps at most
                ' 50 characters; a 60-character label keeps its first 50.
                If Len([Lib]) > 0 Then [Lib] = Mid([Lib], 1, 50)
                [Lib] = Replace([Lib], "'", "''")
                '*** MEMO_Valeur
                Val = CType(frmModif.TabReference.Item(i, frmModif.Col_Reference_Valeur), String)

                If Len(Val) > 0 Then Val = Mid(Val, 1, 50)
                Val = Replace(Val, "'", "''")

                'Enregistrement dans table ref
                objDtb.SQL = "INSERT INTO DEVIS_REF " & _
                "(DEVIS_ID, DEVIS_REF_Ordre, DEVIS_REF_Type, DEVIS_REF_Libelle, DEVIS_REF_Valeur) "
                ' The reference type goes in unquoted as a number, while label and value are
                ' quoted.
                objDtb.SQL &= "VALUES (" & DEVIS_ID & "," & NumLigne & "," & [Type] & ",'" & [Lib]
                objDtb.SQL &= "','" & Val & "')"
                objDtb.Execute()
            Next
            frmModif.TabReference.EndInit()

            '------------------------------------------
            'Enregistre le corp => table  (DEVIS_DETAIL)
            '------------------------------------------
            'Efface toutes les lignes (le + simple)
            ObjTVA = New clsTVA
            objDtb.SQL = "DELETE * FROM DEVIS_DETAIL WHERE DEVIS_ID=" & DEVIS_ID
            objDtb.Execute()

            ' Variables
            Dim Police_Nom As String,
                Police_Taille As String,
                Police_Bold As String,
                Police_Italic As String,
                Police_Couleur As String,
                SousTotal As String

            For i = 1 To frmModif.TabCorp.Rows - 2

                With frmModif.Lignes(i)

                    Dim Corp_Type As String = CType(frmModif.Lignes(i).Type, String),
                        Corp_ART_ID As String = CType(frmModif.Lignes(i).ART_ID, String),
                        Corp_ART_Reference As String = Replace(frmModif.Lignes(i).ART_Num, "'", "''"),
                        Corp_ART_Libelle As String = Replace(frmModif.Lignes(i).ART_Nom, "'", "''"),
                        Corp_Qte As String = FormatNombreSQL(frmModif.Lignes(i).Qte),
                        Corp_Unite_Libelle As String = Replace(frmModif.Lignes(i).Unite, "'", "''"),
                        Corp_PuHT As String = FormatNombreSQL(frmModif.Lignes(i).PUHT),
                        Corp_PuTTC As String = FormatNombreSQL(frmModif.Lignes(i).PUTTC),
                        Corp_RemiseHT As String = FormatNombreSQL(frmModif.Lignes(i).RemiseHT),
                        Corp_RemiseTTC As String = FormatNombreSQL(frmModif.Lignes(i).RemiseTTC),
                        Corp_TxTVA As String = FormatNombreSQL(frmModif.Lignes(i).TxTVA),
                        Corp_MontantTVA As String = FormatNombreSQL(frmModif.Lignes(i).MontantTVA),
                        Corp_MontantHT As String = FormatNombreSQL(frmModif.Lignes(i).MontantHT),
                        Corp_MontantTTC As String = FormatNombreSQL(frmModif.Lignes(i).MontantTTC),
                        Corp_ColPerso As String = Replace(frmModif.Lignes(i).ColPerso, "'", "''"),
                        Corp_NumLigne As String = CType(frmModif.Lignes(i).NumLigne, String),
                        Corp_TxRemise As String = FormatNombreSQL(frmModif.Lignes(i).TxRemise)
                    ' The Font on each line is split back into the name, size and bold and italic
                    ' flags that the fill step rebuilt it from.
                    Police_Nom = Replace(frmModif.Lignes(i).Police.Name, "'", "''")
                    ' The Single size is cast to Integer, which rounds to the nearest even number
                    ' on a tie: 10.5 is saved as 10 and 11.5 as 12.
                    Police_Taille = CType(CType(frmModif.Lignes(i).Police.Size, Integer), String)
                    Police_Bold = CType(IIf(frmModif.Lignes(i).Police.Bold, "1", "0"), String)
                    Police_Italic = CType(IIf(frmModif.Lignes(i).Police.Italic, "1", "0"), String)
                    ' The colour is converted by GetDBFromColor and stored in a quoted column
                    ' named Police_Color, while the loader reads Police_Couleur from the detail.
                    Police_Couleur = GetDBFromColor(frmModif.Lignes(i).Police_Couleur)
                    SousTotal = CType(IIf(frmModif.Lignes(i).SousTotal, "1", "0"), String)

                    'Enregistre la ligne
                    objDtb.SQL = "INSERT INTO DEVIS_DETAIL " &
                    "(DEVIS_ID, NumLigne, Type, ART_ID, ART_Reference, "
                    objDtb.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
                    objDtb.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
                    ' The column list and VALUES list must stay in the same order: 24 columns,
                    ' with text columns quoted and numeric ones passed through FormatNombreSQL.
                    objDtb.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) VALUES (" & DEVIS_ID &
                                  "," & Corp_NumLigne
                    objDtb.SQL &= "," & Corp_Type & "," & Corp_ART_ID & ",'" & Corp_ART_Reference & "','" & Corp_ART_Libelle _
                                  & "',"
                    objDtb.SQL &= Corp_Qte & ",'" & Corp_Unite_Libelle & "'," & Corp_PuHT & "," & Corp_PuTTC & "," &
                                  Corp_RemiseHT
                    objDtb.SQL &= "," & Corp_RemiseTTC & "," & Corp_TxTVA & "," & Corp_MontantTVA & "," & Corp_MontantHT
                    objDtb.SQL &= "," & Corp_MontantTTC & ",'" & Corp_ColPerso & "'," & Corp_TxRemise & ",'" &
                                  Police_Nom
                    objDtb.SQL &= "'," & Police_Taille & "," & Police_Bold & "," & Police_Italic & ",'"
                    objDtb.SQL &= Police_Couleur & "'," & SousTotal & ")"
                    ' fin de la requete
                    objDtb.Execute()
                End With

            Next i

            '------------------------------------
            ' Enregistre le pied => table
            '------------------------------------
            ' Efface toutes les infos
            objDtb.SQL = "DELETE * FROM DEVIS_PIED WHERE DEVIS_ID=" & DEVIS_ID
            ' Footer rows are inserted in display order: HT gross, HT details, HT net, VAT total,
            ' TTC gross, TTC details, net to pay.
            objDtb.Execute()

            Dim PIED_Type As String,
                PIED_Libelle As String,
                PIED_Pourcentage As String,
                PIED_Montant As String

            '-----------------------------------
            ' Insere total HT brut
            PIED_Type = "TOTALHTBRUT"
            PIED_Libelle = "Total HT Brut"
            PIED_Pourcentage = "0"
            ' The label shows text formatted by FormatNombre, and FormatNombreSQL turns it back
            ' into a number literal for SQL.
            PIED_Montant = FormatNombreSQL(frmModif.lblTot_HTBrut.Text)

            objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
            objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
             PIED_Pourcentage
            objDtb.SQL &= "," & PIED_Montant & ")"
            objDtb.Execute()

            '-----------------------------------
            ' Insere détail HT(remise, port, etc)
            For i = 1 To frmModif.TabHT.Rows - 1

                PIED_Type = "DETAILHT"
                PIED_Libelle = CType(frmModif.TabHT.Item(i, 0), String)
                ' Footer labels are cut to 50 characters before quotes are doubled, as for the
                ' references.
                If Len(PIED_Libelle) > 50 Then PIED_Libelle = Mid(PIED_Libelle, 1, 50)
                PIED_Libelle = Replace(PIED_Libelle, "'", "''")
                ' Cell values are first turned into numbers by FaireNombre, so an empty percentage
                ' cell from a fixed amount goes through the same conversion.
                PIED_Pourcentage = FormatNombreSQL(FaireNombre(frmModif.TabHT.Item(i, 1)))
                PIED_Montant = FormatNombreSQL(FaireNombre(frmModif.TabHT.Item(i, 2)))

                objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
                objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
                 PIED_Pourcentage
                objDtb.SQL &= "," & PIED_Montant & ")"
                objDtb.Execute()
            Next

            ' Insere Total HT Net
            PIED_Type = "TOTALHTNET"
            PIED_Libelle = "Total HT Net"
            PIED_Pourcentage = "0"
            PIED_Montant = FormatNombreSQL(frmModif.lblTot_HTnet.Text)

            objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
            objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
             PIED_Pourcentage
            objDtb.SQL &= "," & PIED_Montant & ")"
            objDtb.Execute()

            ' Insere Total TVA
            PIED_Type = "TOTALTVA"

            ' Drops the last two characters of the VAT label before prefixing "Total"; a label
            ' reading "TVA :" would give "Total TVA".
            PIED_Libelle = "Total " & Mid(frmModif.lblTVA.Text, 1, Len(frmModif.lblTVA.Text) - 2)
            PIED_Pourcentage = "0"
            PIED_Montant = FormatNombreSQL(frmModif.lblTot_TVA.Text)

            objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
            objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
             PIED_Pourcentage
            objDtb.SQL &= "," & PIED_Montant & ")"
            objDtb.Execute()

            ' Insere Total TTC Brut
            PIED_Type = "TOTALTTCBRUT"

            ' The TTC gross and net rows get fixed labels rather than the text shown on the form.
            PIED_Libelle = "Total TTC"
            PIED_Pourcentage = "0"
            PIED_Montant = FormatNombreSQL(frmModif.lblTot_TTCBrut.Text)

            objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
            objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
             PIED_Pourcentage
            objDtb.SQL &= "," & PIED_Montant & ")"
            objDtb.Execute()


            ' insere le détail du TTC
            For i = 1 To frmModif.TabTTC.Rows - 1

                PIED_Type = "DETAILTTC"
                PIED_Libelle = CType(frmModif.TabTTC.Item(i, 0), String)
                If Len(PIED_Libelle) > 50 Then PIED_Libelle = Mid(PIED_Libelle, 1, 50)
                PIED_Libelle = Replace(PIED_Libelle, "'", "''")
                PIED_Pourcentage = FormatNombreSQL(FaireNombre(frmModif.TabTTC.Item(i, 1)))
                PIED_Montant = FormatNombreSQL(FaireNombre(frmModif.TabTTC.Item(i, 2)))

                objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
                objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
                 PIED_Pourcentage
                objDtb.SQL &= "," & PIED_Montant & ")"
                objDtb.Execute()
            Next

            ' insert le total TTC net
            PIED_Type = "TOTALTTCNET"
            PIED_Libelle = "Net à payer"
            PIED_Pourcentage = "0"
            PIED_Montant = FormatNombreSQL(frmModif.lblTot_TTCNet.Text)
            ' The net total is also kept as a number, because it is the amount given to the
            ' payment creation below.
            DEVIS_TotalTTC = FaireNombre(frmModif.lblTot_TTCNet.Text)

            objDtb.SQL = "INSERT INTO DEVIS_PIED (DEVIS_ID, DEVIS_PIED_Type, DEVIS_PIED_Libelle, DEVIS_PIED_Pourcentage, "
            objDtb.SQL &= "DEVIS_PIED_Montant) VALUES (" & DEVIS_ID & ",'" & PIED_Type & "','" & PIED_Libelle & "'," & _
             PIED_Pourcentage
            objDtb.SQL &= "," & PIED_Montant & ")"
            objDtb.Execute()


            '------------------------------------------
            ' Enregistre les TVA => table
            '------------------------------------------
            Dim PiedTVA_Base As String, PiedTVA_TxTva As String, PiedTVA_Montant As String

            ' Efface toutes les infos
            objDtb.SQL = "DELETE * FROM DEVIS_TVA WHERE DEVIS_ID=" & DEVIS_ID
            objDtb.Execute()

            frmModif.TabPIED_TVA.BeginInit()
            ' Row 0 is the header, so each later row gives one DEVIS_TVA record of base, rate and
            ' amount.
            For i = 1 To frmModif.TabPIED_TVA.Rows - 1

                PiedTVA_Base = FormatNombreSQL(frmModif.TabPIED_TVA.Item(i, 0))
                PiedTVA_TxTva = FormatNombreSQL(frmModif.TabPIED_TVA.Item(i, 1))
                PiedTVA_Montant = FormatNombreSQL(frmModif.TabPIED_TVA.Item(i, 2))

                objDtb.SQL = "INSERT INTO DEVIS_TVA " & _
                "(DEVIS_ID, DEVIS_TVA_Base, DEVIS_TVA_TxTVA, DEVIS_TVA_Montant) "
                objDtb.SQL &= "VALUES (" & DEVIS_ID & "," & PiedTVA_Base & "," & PiedTVA_TxTva & "," & PiedTVA_Montant & ")"
                objDtb.Execute()

            Next
            frmModif.TabPIED_TVA.EndInit()


            '----------------------------
            ' Si accord création de l'affaire
            '-----------------------------
            If frmModif.optACCORD_Accepte.Checked = True Then
                Dim Designation As String = ""

                ' With a number "D-12", client name "ABC" and client number stored as "C''1", the
                ' designation becomes "Devis D-12 - ABC (C'1)", because the quote doubling is
                ' undone here.
                Designation = "Devis " & REFERENCE & " - " & frmModif.txtDEVIS_Client_Nom.Text
                If CLIENT_Num <> "" Then Designation &= " (" & Replace(CLIENT_Num, "''", "'") & ")"

                ' The date passed is the quote date, not the accord date, and the amount is the
                ' net total read from the form.
                r.InitReglement(DEVIS_ID, clsRegl.eReglDet_Document_Type.CLT_Devis, frmModif.cldDEVIS_Date.Value, Designation, DEVIS_mREGLEMENT_ID, DEVIS_TotalTTC, Client_Id, clsRegl.eReglDet_Tiers_Type.Client)


            Else
                r.EffacerReglement(DEVIS_ID, clsRegl.eReglDet_Document_Type.CLT_Devis)
            End If

            ' On libere l'objet avant l'update
            ObjTVA = Nothing
            ' Disposed only after the payment step, which does not use this object.
            objDtb.Dispose()

            objDtb = Nothing

            frmModif.Cursor = Cursors.Default

            ' on raffraichit car des modifications ont pu etre faites
            Call ChargeDevis(DEVIS_ID)
            Call AfficheAction(DEVIS_ID)

            ' True is returned only on the OK path after every write has run.
            Modifier = True

        End If

        ' Reached on both paths, so the form is disposed whether or not the quote was saved.
        r = Nothing

        frmModif.Dispose()
        frmModif = Nothing

    End Function
#End Region

End Class
