' Loads one invoice, chosen by its id, into the shared FactureEnCours. It reads the header row
' first, then the detail lines, footer entries, references and VAT breakdown, each from its own
' table filtered by the same id. A single ClsDatabase object runs all five queries in turn, and
' each reader is closed before the next SQL text is set. The four collections are always replaced
' with new empty ones, so an invoice with no rows in a table ends up with an empty collection
' there.
Imports ClassComboVariables.ModCombo

Partial Public Class clsFact

    Public Sub ChargeFact(FACT_ID As String)

        Dim Erreur As String = ""
        Dim DB As New ClsDatabase(Erreur)

        Dim IdFacture As Long
        ' If FACT_ID is not a number, TryParse leaves IdFacture at 0, so "abc" queries FACT_ID=0.
        ' Only the parsed Long is concatenated into the SQL text.
        Long.TryParse(FACT_ID, IdFacture)

        DB.SQL = "SELECT * FROM FACT WHERE FACT_ID=" & IdFacture
        DB.Reader()
        ' If no header row matches, the header fields are cleared so nothing of the invoice
        ' loaded before remains.
        If DB.Reader_Next Then
            With FactureEnCours
                .Client_Adresse = DB.Read("CLIENT_ADRESSE")
                .Client_Id = DB.Read("CLIENT_ID")
                .Client_Nom = DB.Read("CLIENT_NOM")
                .Commentaire_Client = DB.Read("COMMENTAIRE_CLIENT")
                .Commentaire_Perso = DB.Read("COMMENTAIRE_PERSO")
                .Fact_Date = DB.Read("FACT_DATE")
                .Fact_ID = DB.Read("FACT_ID")
                .Fact_Num = DB.Read("FACT_Num")
                .Fact_Remarque = DB.Read("FACT_Remarque")
                .TVA_ID = DB.Read("TVA_ID")
                .Fact_Type = DB.Read("FACT_Type")
                .Info_Legale = DB.Read("Info_Legale")
                .mREGLEMENT_ID = DB.Read("FACT_mREGLEMENT_ID")
                .Client_Num = DB.Read("CLIENT_Num")
                .FACT_Libelle = DB.Read("FACT_Libelle")
                .PROJET_TYPE_ID = DB.Read("PROJET_TYPE_ID")
                ' A PROJET_TYPE_ID of -1 stands for no project type. The label then comes from the
                ' "Aucun" combo variable in masculine form, not from the stored name.
                If .PROJET_TYPE_ID = -1 Then
                    .PROJET_TYPE_Nom = GetCombo_Variable_Libelle(eCombo_Variables.Aucun, eCombo_Genres.Masculin)
                Else
                    .PROJET_TYPE_Nom = DB.Read("PROJET_TYPE_Nom")
                End If
            End With
        Else
            FactureEnCours = New sFact
        End If
        DB.Reader_Close()

        'Recuperation des TVA
        FactureEnCours.Fact_TVA = New Collection
        FactureEnCours.Fact_Ref = New Collection
        FactureEnCours.Fact_Pied = New Collection
        FactureEnCours.Fact_Detail = New Collection

        ' Ordering by NumLigne makes the collection order follow the invoice line numbers.
        DB.SQL = "SELECT * FROM FACT_DETAIL WHERE FACT_ID=" & IdFacture & " ORDER BY NumLigne"
        DB.Reader()
        Dim Fact_Detail As New sFact_Detail
        While DB.Reader_Next
            With Fact_Detail
                .ART_ID = DB.Read("ART_ID")
                .ART_Libelle = DB.Read("ART_Libelle")
                .ART_Reference = DB.Read("ART_Reference")
                .ColPerso = DB.Read("ColPerso")
                .Fact_Detail_ID = DB.Read("FACT_DETAIL_ID")
                .IsSousTotal = DB.Read("IsSousTotal")
                .MontantHT = DB.Read("MontantHT")
                .MontantTTC = DB.Read("MontantTTC")
                .MontantTVA = DB.Read("MontantTVA")
                .NumLigne = DB.Read("NumLigne")
                .Police_Bold = DB.Read("Police_Bold")
                ' The colour is stored in a database form, and GetColorFromBD converts it back to
                ' a colour before it is assigned.
                .Police_Couleur = GetColorFromBD(DB.Read("Police_Color"))
                .Police_Italic = DB.Read("Police_Italic")
                .Police_Nom = DB.Read("Police_Nom")
                .Police_Taille = DB.Read("Police_Taille")
                .PuHT = DB.Read("PuHT")
                .PuTTC = DB.Read("PuTTC")
                .Qte = DB.Read("Qte")
                .RemiseHT = DB.Read("RemiseHT")
                .RemiseTTC = DB.Read("RemiseTTC")
                .txRemise = DB.Read("txRemise")
                .TxTVA = DB.Read("TxTVA")
                .Type = DB.Read("Type")
                .Unite_Libelle = DB.Read("Unite_Libelle")
                FactureEnCours.Fact_Detail.Add(Fact_Detail)
            End With
            Fact_Detail = Nothing
        End While
        DB.Reader_Close()

        DB.SQL = "SELECT * FROM FACT_PIED WHERE FACT_ID=" & IdFacture & " ORDER BY FACT_PIED_ID"
        DB.Reader()
        Dim Fact_Pied As New sFact_Pied
        While DB.Reader_Next
            With Fact_Pied
                .Fact_Pied_Id = DB.Read("FACT_PIED_ID")
                .Fact_Pied_Libelle = DB.Read("FACT_PIED_Libelle")
                ' Footer amounts and percentages are converted to Decimal with CDec so money
                ' values are held in exact decimal form.
                .Fact_Pied_Montant = CDec(DB.Read("FACT_PIED_Montant"))
                .Fact_Pied_Pourcentage = CDec(DB.Read("FACT_PIED_Pourcentage"))
                .Fact_Pied_Type = DB.Read("FACT_PIED_Type")
                FactureEnCours.Fact_Pied.Add(Fact_Pied)
            End With
            Fact_Pied = Nothing
        End While
        DB.Reader_Close()

        ' Ordering by FACT_REF_Ordre keeps the references in their stored display order, not in
        ' the order of their ids.
        DB.SQL = "SELECT * FROM FACT_REF WHERE FACT_ID=" & IdFacture & " ORDER BY FACT_REF_Ordre"
        DB.Reader()
        Dim Fact_Ref As New sFact_Reference
        While DB.Reader_Next
            With Fact_Ref
                .Fact_Ref_Id = DB.Read("FACT_Ref_ID")
                .Fact_Ref_Libelle = DB.Read("FACT_Ref_Libelle")
                .Fact_Ref_Ordre = DB.Read("FACT_Ref_Ordre")
                .Fact_Ref_Type = DB.Read("FACT_Ref_Type")
                .Fact_Ref_Valeur = DB.Read("FACT_Ref_Valeur")
                FactureEnCours.Fact_Ref.Add(Fact_Ref)
            End With
            Fact_Ref = Nothing
        End While
        DB.Reader_Close()

        ' VAT rows come back sorted by rate, so a 5.5 rate is added to the collection before a 20
        ' rate.
        DB.SQL = "SELECT * FROM FACT_TVA WHERE FACT_ID=" & IdFacture & " ORDER BY FACT_TVA_TxTVA"
        DB.Reader()
        Dim Fact_Tva As New sFact_Tva
        While DB.Reader_Next
            With Fact_Tva
                .Fact_TVA_Base = CDec(DB.Read("FACT_TVA_Base"))
                .Fact_TVA_ID = DB.Read("FACT_TVA_ID")
                .FACT_TVA_Montant = CDec(DB.Read("FACT_TVA_Montant"))
                .Fact_TVA_TxTva = CDec(DB.Read("FACT_TVA_TxTVA"))
                FactureEnCours.Fact_TVA.Add(Fact_Tva)
            End With
            Fact_Tva = Nothing
        End While
        DB.Reader_Close()

        ' Dispose runs only after the last reader is closed, once all four collections are filled.
        DB.Dispose()
        DB = Nothing
    End Sub


End Class
