' Turns a quote into an invoice by copying its header, reference fields, lines, footer and VAT
' rows into the invoice tables. It then offsets the footer by the deposit already paid on the
' quote, opens a payment schedule, applies configured default texts and adjusts stock. Supprimer
' deletes an invoice only when it has the highest FACT_ID and no recorded payments, reverses its
' stock effect and can roll back the automatic number counter. Both functions drive one
' ClsDatabase through set-SQL-then-Execute/Insert/Reader steps, collect per-article quantities in
' a sART_Stock_Variation array, and hand that array to STOCK_Ajuster only after the database
' object is disposed. A parameterless sub forwards e-commerce settings from configuration to an
' overload.
Partial Public Class clsFact

#Region "Transfert du devis en facture"
    ''' <summary>
    ''' Returns the new FACT_ID as text, or "0" when the quote id is rejected or the dialog is not
    ''' confirmed with OK.
    ''' </summary>
    Public Function TransfertDevis(ByVal Devis_ID As String) As String
        Dim oForm As frmFACT_Transfert
        Dim NewDoc_ID As String
        Dim NewDoc_Num As String
        Dim sComp As String
        Dim NewDoc_Date As Date
        Dim NewDoc_DateSQL As String
        Dim oDB As ClsDatabase
        Dim NewDoc_Type As String
        Dim oRegl As clsRegl
        Dim TTC As Decimal
        Dim TTC_SQL As String
        Dim NewReg_Montant As Decimal
        Dim NewReg_Libelle As String
        Dim bOkUpdateSaisieRapide As Boolean
        Dim tVar() As clsArt.sART_Stock_Variation
        Dim i As Integer
        Dim bArtFound As Boolean

        ' Rejects empty, zero and non-numeric ids before any dialog or database work, so Devis_ID
        ' is safe to concatenate as a number below.
        If Devis_ID = "" Or Devis_ID = "0" Or Not IsNumeric(Devis_ID) Then
            Return "0"
        End If

        oForm = New frmFACT_Transfert
        ' Preset so that a cancelled dialog falls through to the final assignment and returns "0".
        NewDoc_ID = "0"

        oForm.Init()
        oForm.Text = "Transférer un devis en facture"
        oForm.lblTitre.Text = "Transfert"

        If oForm.ShowDialog = DialogResult.OK Then

            NewDoc_Num = oForm.txtFACT_Num.Text
            sComp = ""
            NewDoc_Date = oForm.cldFACT_Date.Value
            NewDoc_DateSQL = FormatDateSQL(NewDoc_Date)

            oDB = New ClsDatabase

            ' The type is fixed at "0", so the IIf always selects CompoDocument.Facture when
            ' composing the number.
            NewDoc_Type = "0"
            NewDoc_Num = FormatCompoLibelle(NewDoc_Num, IIf(NewDoc_Type = "0", CompoDocument.Facture, CompoDocument.Avoir), oForm.cldFACT_Date.Value)

            ' A read-only number box means automatic numbering: the counter is read, raised by one
            ' and passed back to Souche_Incremente as the new value, and the #NUMAUTO# placeholder
            ' is replaced by the zero-padded result, e.g. last 41 gives 42 and "000042".
            If oForm.txtFACT_Num.ReadOnly = True Then
                Dim iNum As Integer
                iNum = (Souche_GetLast(eSouche.Fact) + 1)
                Souche_Incremente(iNum, eSouche.Fact)
                Dim sNum As String = "" & iNum
                NewDoc_Num = Replace(NewDoc_Num, "#NUMAUTO#", sNum.PadLeft(6, "0"c))
            End If

            ' Single quotes are doubled for the SQL literal; sComp goes into FACT_Num and the NUM
            ' reference field, while the unescaped NewDoc_Num is used later in the payment label.
            sComp = Replace(NewDoc_Num, "'", "''")


            ' The header is built in one INSERT ... SELECT from the quote row, overriding only
            ' number, date (as a #...# literal) and type.
            oDB.SQL = "INSERT INTO FACT (FACT_Num, FACT_Date, FACT_Type, FACT_mREGLEMENT_ID, TVA_ID, FACT_Remarque, "
            oDB.SQL &= "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom) "
            oDB.SQL &= "SELECT '" & sComp & "' AS FACT_Num , #" & NewDoc_DateSQL & "# AS FACT_Date, " & NewDoc_Type & " AS FACT_Type, "
            oDB.SQL &= "DEVIS_mREGLEMENT_ID AS FACT_mREGLEMENT_ID, TVA_ID, DEVIS_Remarque AS FACT_Remarque, "
            oDB.SQL &= "CLIENT_ID, CLIENT_Nom, CLIENT_Adresse, CLIENT_Num, Commentaire_Client, Commentaire_Perso, Info_Legale, PROJET_TYPE_ID, PROJET_TYPE_Nom "
            oDB.SQL &= "FROM DEVIS WHERE DEVIS_ID=" & Devis_ID

            ' Insert returns the generated FACT_ID, which keys every child row inserted below.
            NewDoc_ID = oDB.Insert("FACT_ID", "FACT")

            ' Copie données générales
            oDB.SQL = "INSERT INTO FACT_REF (FACT_ID, FACT_REF_Ordre, FACT_REF_Type, FACT_REF_Libelle, FACT_REF_Valeur) "
            oDB.SQL &= "SELECT " & NewDoc_ID & " AS FACT_ID, DEVIS_REF_Ordre AS FACT_REF_Ordre, DEVIS_REF_Type AS FACT_REF_Type, "
            oDB.SQL &= "DEVIS_REF_Libelle AS FACT_REF_Libelle, DEVIS_REF_Valeur AS FACT_REF_Valeur "
            oDB.SQL &= "FROM DEVIS_REF WHERE DEVIS_ID=" & Devis_ID
            oDB.Execute()

            ' The copied reference fields still hold the quote's values, so the date, year, month,
            ' quarter, semester and number entries are overwritten from the invoice date and
            ' number; types absent from the copy are simply not updated.
            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & FormatDate(NewDoc_Date) & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.Date2
            oDB.Execute()

            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & FormatAnnee(NewDoc_Date) & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.Annee
            oDB.Execute()

            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & FormatMois(NewDoc_Date) & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.Mois
            oDB.Execute()

            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & FormatTrimestre(NewDoc_Date) & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.Trimestre
            oDB.Execute()

            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & FormatSemestreLong(NewDoc_Date) & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.Semestre
            oDB.Execute()

            oDB.SQL = "UPDATE FACT_REF SET FACT_Ref_Valeur='" & sComp & "' "
            oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID & " "
            oDB.SQL &= "AND FACT_Ref_Type=" & eDocRef.NUM
            oDB.Execute()

            ' #############################
            ' Copie des produits
            ' #############################
            oDB.SQL = "INSERT INTO FACT_DETAIL (FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
            oDB.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
            oDB.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
            oDB.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal) "
            oDB.SQL &= "SELECT " & NewDoc_ID & " AS FACT_ID, NumLigne, Type, ART_ID, ART_Reference, "
            oDB.SQL &= "ART_Libelle, Qte, Unite_Libelle, PuHT, PuTTC, RemiseHT, RemiseTTC, TxTVA, "
            oDB.SQL &= "MontantTVA, MontantHT, MontantTTC, ColPerso, TxRemise, Police_Nom, Police_Taille, "
            oDB.SQL &= "Police_Bold, Police_Italic, Police_Color, IsSousTotal FROM DEVIS_DETAIL WHERE "
            oDB.SQL &= "DEVIS_ID=" & Devis_ID
            oDB.Execute()

            ' Ajout de l'acompte
            oRegl = New clsRegl
            ' The sum of payments recorded against the quote is negated, e.g. 300 paid becomes
            ' -300, and formatted as an SQL number for the statements below.
            NewReg_Montant = oRegl.SommeReglement(Devis_ID, clsRegl.eReglDet_Document_Type.CLT_Devis, True) * -1
            NewReg_Libelle = FormatNombreSQL(NewReg_Montant)

            oDB.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            ' The deposit appears as its own DETAILTTC footer row holding the negative amount.
            oDB.SQL &= "FACT_PIED_Montant) VALUES (" & NewDoc_ID & ",'DETAILTTC','Acompte',0," & NewReg_Libelle & ")"
            oDB.Execute()

            ' Copie données pied
            oDB.SQL = "INSERT INTO FACT_PIED (FACT_ID, FACT_PIED_Type, FACT_PIED_Libelle, FACT_PIED_Pourcentage, "
            oDB.SQL &= "FACT_PIED_Montant) SELECT " & NewDoc_ID & " AS FACT_ID, DEVIS_PIED_Type AS FACT_PIED_Type, "
            oDB.SQL &= "DEVIS_PIED_Libelle AS FACT_PIED_Libelle, DEVIS_PIED_Pourcentage AS FACT_PIED_Pourcentage, "
            oDB.SQL &= "DEVIS_PIED_Montant AS FACT_PIED_Montant FROM DEVIS_PIED WHERE DEVIS_ID=" & Devis_ID
            oDB.Execute()

            ' Runs after the footer copy because the TOTALTTCNET row comes from the quote; e.g.
            ' 1200 + (-300) leaves 900 to pay. With no such row nothing changes.
            oDB.SQL = "UPDATE FACT_PIED SET FACT_PIED_Montant=FACT_PIED_Montant+" & NewReg_Libelle
            oDB.SQL &= " WHERE FACT_ID=" & NewDoc_ID & " AND FACT_PIED_Type='TOTALTTCNET'"
            oDB.Execute()

            ' Copie données TVA
            oDB.SQL = "INSERT INTO FACT_TVA (FACT_ID, FACT_TVA_Base, FACT_TVA_TxTVA, FACT_TVA_Montant) "
            oDB.SQL &= "SELECT " & NewDoc_ID & " AS FACT_ID, DEVIS_TVA_Base AS FACT_TVA_Base, "
            oDB.SQL &= "DEVIS_TVA_TxTVA AS FACT_TVA_TxTVA, "
            oDB.SQL &= "DEVIS_TVA_Montant AS FACT_TVA_Montant "
            oDB.SQL &= "FROM DEVIS_TVA WHERE DEVIS_ID=" & Devis_ID
            oDB.Execute()

            ' Créer une ligne d'historique de création
            AjouterHistorique_Fact(NewDoc_ID, "Transfert d'un devis en facture", oDB)

            ' *******************************************
            '          GESTION DES REGLEMENTS 
            ' *******************************************
            oDB.SQL = "SELECT CLIENT_ID, CLIENT_Num, CLIENT_Nom, FACT_mREGLEMENT_ID, FACT_PIED.FACT_PIED_Montant FROM FACT, FACT_PIED WHERE FACT.FACT_ID=FACT_PIED.FACT_ID AND FACT_PIED.FACT_PIED_Type='TOTALTTCNET' AND FACT.FACT_ID=" & NewDoc_ID
            oDB.Reader()

            TTC = 0
            If oDB.Reader_Next Then
                ' Subtracting the negative deposit restores the gross total, e.g. 900 - (-300) =
                ' 1200, and that gross figure is what InitReglement receives.
                TTC = oDB.Read("FACT_PIED_Montant") - NewReg_Montant

                ' Label format is "Facture <number> - <client name>", with " (<client number>)"
                ' appended only when the client number is not empty.
                TTC_SQL = "Facture " & NewDoc_Num & " - " & oDB.Read("Client_Nom")

                If oDB.Read("Client_Num") <> "" Then
                    TTC_SQL &= " (" & oDB.Read("Client_Num") & ")"
                End If

                oRegl.InitReglement(NewDoc_ID, clsRegl.eReglDet_Document_Type.CLT_Facture, NewDoc_Date, TTC_SQL, oDB.Read("FACT_mREGLEMENT_ID"), TTC, oDB.Read("CLIENT_ID"), clsRegl.eReglDet_Tiers_Type.Client)
            End If

            oRegl = Nothing
            oDB.Reader_Close()


            ' *******************************************
            '        AJOUT DES INFOS AUTOMATIQUES 
            '          (Config Factures/Commentaire et Legal)
            ' *******************************************
            bOkUpdateSaisieRapide = False
            oDB.SQL = "UPDATE FACT SET FACT_DATE=FACT_DATE"
            If ModDatabase.GetConfigValeur("TRANSFERT_COMMENTAIRE") = "1" Then
                bOkUpdateSaisieRapide = True
                oDB.SQL &= ", Commentaire_Client='" & Replace(ModDatabase.GetConfigValeur("CONF_DEFAUT_FACTURE_COMMENTAIRE"), "'", "''") & "' "
            End If
            If ModDatabase.GetConfigValeur("TRANSFERT_LEGAL") = "1" Then
                bOkUpdateSaisieRapide = True
                oDB.SQL &= ", Info_Legale='" & Replace(ModDatabase.GetConfigValeur("CONF_DEFAUT_FACTURE_LEGAL"), "'", "''") & "' "
            End If
            If ModDatabase.GetConfigValeur("TRANSFERT_REMARQUE") = "1" Then
                bOkUpdateSaisieRapide = True
                oDB.SQL &= ", FACT_Remarque='" & Replace(ModDatabase.GetConfigValeur("CONF_DEFAUT_FACTURE_REMARQUE"), "'", "''") & "' "
            End If
            If bOkUpdateSaisieRapide = True Then
                oDB.SQL &= "WHERE FACT_ID=" & NewDoc_ID
                oDB.Execute()
            End If

            ' Unlike the options above, the default invoice label is always written, even when the
            ' configured value is empty.
            oDB.SQL = "UPDATE FACT SET FACT_Libelle='" & Replace(ModDatabase.GetConfigValeur("FACT_LIBELLE_DEFAUT"), "'", "''") & "' WHERE FACT_ID=" & NewDoc_ID
            oDB.Execute()


            ' *******************************************
            '        MAJ DU STOCK GLOBALE (TOUS ENTREPOTS)
            ' *******************************************
            ReDim tVar(-1)
            i = 0
            bArtFound = False

            oDB.SQL = "SELECT ART_ID, QTE FROM FACT_DETAIL WHERE ART_ID>0 AND FACT_ID=" & NewDoc_ID
            oDB.Reader()
            While oDB.Reader_Next
                bArtFound = False

                For i = 0 To tVar.Length - 1
                    If oDB.Read("ART_ID") = tVar(i).ART_ID Then
                        tVar(i).Qte_Final += oDB.Read("QTE")
                        bArtFound = True
                    End If
                Next

                If bArtFound = False Then
                    ReDim Preserve tVar(tVar.Length)
                    tVar(tVar.Length - 1).ART_ID = oDB.Read("ART_ID")
                    tVar(tVar.Length - 1).Qte_Final = oDB.Read("QTE")
                    tVar(tVar.Length - 1).Qte_Initiale = 0
                End If
            End While
            oDB.Reader_Close()

            ' The database object is released before the stock adjustment, which is done through a
            ' separate clsArt instance.
            oDB.Dispose()
            oDB = Nothing

            Dim monArt As New clsArt
            monArt.STOCK_Ajuster(tVar, True)
            monArt = Nothing
        End If

        TransfertDevis = NewDoc_ID

    End Function
#End Region

#Region "Suppression d'une facture"
    ''' <summary>
    ''' Returns True only after the invoice rows, payments and stock have all been processed; every
    ''' refusal or cancellation returns False with nothing deleted.
    ''' </summary>
    Public Function Supprimer(ByVal FACT_ID As String) As Boolean
        Dim oDB As ClsDatabase
        Dim oRegl As clsRegl
        Dim tVar() As clsArt.sART_Stock_Variation
        Dim i As Integer
        Dim bArtFound As Boolean
        Dim NumFact As Integer
        Dim oArt As clsArt

        ' Same id guard as the transfer; FACT_ID is concatenated directly into the SQL below.
        If FACT_ID = "" Or FACT_ID = "0" Or Not IsNumeric(FACT_ID) Then
            Supprimer = False
            Exit Function
        End If

        oRegl = New clsRegl

        ' Editable ?
        If oRegl.IsEditable(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture) = False Then
            MsgBox("Vous ne pouvez pas supprimer cette facture car elle correspond à des règlements déja effectués !")
            oRegl = Nothing
            Supprimer = False
            Exit Function
        End If


        oDB = New ClsDatabase

        ' Only the invoice with the highest FACT_ID may be deleted; an empty FACT table also
        ' refuses deletion.
        oDB.SQL = "SELECT MAX(FACT_ID) FROM FACT"
        oDB.Reader()
        If oDB.Reader_Next = True Then
            If Val(FACT_ID) <> oDB.Read(0) Then
                MsgBox("Vous ne pouvez supprimer que la dernière facture émise !")

                oDB.Dispose()
                oDB = Nothing

                oRegl = Nothing

                Supprimer = False
                Exit Function
            End If
        Else
            oDB.Reader_Close()
            oDB.Dispose()
            oDB = Nothing
            oRegl = Nothing
            Supprimer = False
            Exit Function
        End If

        oDB.Reader_Close()

        ' The invoice number is fetched while the row still exists, because the counter check
        ' after deletion needs it.
        Dim sNumFact As String = GetFact_Num(FACT_ID)

        ' Declining the confirmation leaves everything untouched.
        If MsgBox("Etes-vous sûr de vouloir supprimer cette facture ?", MsgBoxStyle.YesNo, "Supprimer une facture") = MsgBoxResult.No Then

            oDB.Dispose()
            oDB = Nothing

            oRegl = Nothing

            Supprimer = False
            Exit Function
        End If

        ' *************************************************************
        '       MISE A JOUR DU STOCK == SI L'ARTICLE LIE EXISTE
        ' *************************************************************
        ' Variables tableau de sauvegarde des variations de stock et init
        ReDim tVar(-1)
        i = 0
        bArtFound = False

        oDB.SQL = "SELECT ART_ID, QTE FROM FACT_DETAIL WHERE ART_ID>0 AND FACT_ID=" & FACT_ID
        oDB.Reader()
        While oDB.Reader_Next
            bArtFound = False

            ' Un même article peut apparaître sur plusieurs lignes
            For i = 0 To tVar.Length - 1
                If oDB.Read("ART_ID") = tVar(i).ART_ID Then
                    tVar(i).Qte_Initiale += oDB.Read("QTE")
                    bArtFound = True
                End If
            Next

            If bArtFound = False Then
                ReDim Preserve tVar(tVar.Length)
                tVar(tVar.Length - 1).ART_ID = oDB.Read("ART_ID")
                tVar(tVar.Length - 1).Qte_Initiale = oDB.Read("QTE")
                tVar(tVar.Length - 1).Qte_Final = 0
            End If
        End While
        oDB.Reader_Close()

        ' Créer une ligne d'historique de suppression
        AjouterHistorique_Fact(FACT_ID, "Suppression d'une facture", oDB)

        ' Child tables are cleared before the FACT header; the DELETE * form is the Access syntax
        ' used by this database.
        oDB.SQL = "DELETE * FROM FACT_REF WHERE FACT_ID=" & FACT_ID
        oDB.Execute()
        oDB.SQL = "DELETE * FROM FACT_DETAIL WHERE FACT_ID=" & FACT_ID
        oDB.Execute()
        oDB.SQL = "DELETE * FROM FACT_PIED WHERE FACT_ID=" & FACT_ID
        oDB.Execute()
        oDB.SQL = "DELETE * FROM FACT_TVA WHERE FACT_ID=" & FACT_ID
        oDB.Execute()
        oDB.SQL = "DELETE * FROM FACT WHERE FACT_ID=" & FACT_ID
        oDB.Execute()

        ' Removes the payment schedule that the transfer created through InitReglement.
        oRegl.EffacerReglement(FACT_ID, clsRegl.eReglDet_Document_Type.CLT_Facture)

        ' The counter is set back by one (e.g. 42 becomes 41) so the next automatic number reuses
        ' the freed one. This happens only if the deleted invoice carries the last automatic number.
        NumFact = Souche_GetLast(eSouche.Fact)
        ' The test is a substring search for the six-digit padded counter, e.g. counter 42 matches
        ' any number containing "000042", mirroring the #NUMAUTO# padding used when numbering.
        If InStr(sNumFact, ("" & NumFact).PadLeft(6, "0"c)) > 0 Then
            Souche_Incremente(NumFact - 1, eSouche.Fact)
        End If

        oDB.Dispose()
        oDB = Nothing

        oRegl = Nothing

        ' Stock is adjusted last, after the database object is disposed, as in the transfer.
        oArt = New clsArt
        oArt.STOCK_Ajuster(tVar, True)
        oArt = Nothing

        Supprimer = True
    End Function
#End Region

#Region "ECOMMERCE"
    ''' <summary>
    ''' Reads the feed URL, the return flag (converted with IntToBool) and the return URL from
    ''' configuration and calls the four-argument overload with True as its last argument.
    ''' </summary>
    Public Sub Ecommerce_Synchroniser()
        Ecommerce_Synchroniser(ModDatabase.GetConfigValeur("CONF_ECOMMERCE_URL_XML"), ModBool.IntToBool(ModDatabase.GetConfigValeur("CONF_ECOMMERCE_RETOUR")), ModDatabase.GetConfigValeur("CONF_ECOMMERCE_RETOUR_URL"), True)
    End Sub
#End Region

End Class
