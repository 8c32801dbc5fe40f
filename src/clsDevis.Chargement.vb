' Loads one quote from the database into the shared DevisEnCours. The DEVIS header row is read
' first, then the detail lines, footer entries, references and VAT breakdown, each from its own
' table and filtered by the same quote id. A single ClsDatabase object runs the five queries in
' turn. Each reader is closed before the next query is set, and the object is disposed at the end.
' The four child collections are always rebuilt empty before they are filled, so they only hold
' rows of the quote just requested.
Imports PrileTor.ClsDatabase
Imports PrileTor.ModDatabase
Imports PrileTor.ModCombo
Partial Public Class clsDevis

    Public Sub ChargeDevis(ByVal DEVIS_ID As String)
        Dim mSCR As String = ""
        Dim mdb As ClsDatabase = New ClsDatabase(mSCR)
        ' Val keeps only the leading number of the text and yields 0 when there is none, so "42"
        ' gives "42", "42abc" gives "42" and "abc" gives "0". The invariant culture writes a
        ' decimal point rather than a comma, so only a plain number is pasted into every query
        ' below.
        Dim IdDevis As String = Val(DEVIS_ID).ToString(Globalization.CultureInfo.InvariantCulture)

        mdb.SQL = "SELECT * FROM DEVIS WHERE DEVIS_ID=" & IdDevis
        mdb.Reader()
        ' When no row matches, the header fields are cleared, so nothing of the quote loaded before
        ' remains; the collections below are replaced with empty ones.
        If mdb.Reader_Next Then
            With DevisEnCours
                .Client_Adresse = mdb.Read("CLIENT_ADRESSE")
                .Client_Id = mdb.Read("CLIENT_ID")
                .Client_Nom = mdb.Read("CLIENT_NOM")
                .Commentaire_Client = mdb.Read("COMMENTAIRE_CLIENT")
                .Commentaire_Perso = mdb.Read("COMMENTAIRE_PERSO")
                .Devis_Date = mdb.Read("DEVIS_DATE")
                .Devis_ID = mdb.Read("DEVIS_ID")
                .Devis_Num = mdb.Read("DEVIS_Num")
                .Devis_Remarque = mdb.Read("DEVIS_Remarque")
                .TVA_ID = mdb.Read("TVA_ID")
                .Devis_Type = mdb.Read("DEVIS_Type")
                .Info_Legale = mdb.Read("Info_Legale")
                .mREGLEMENT_ID = mdb.Read("DEVIS_mREGLEMENT_ID")
                .Client_Num = mdb.Read("CLIENT_Num")
                .Accord = mdb.Read("ACCORD")
                .Accord_Date = mdb.Read("ACCORD_Date")
                .DEVIS_Libelle = mdb.Read("DEVIS_Libelle")
                .PROJET_TYPE_ID = mdb.Read("PROJET_TYPE_ID")

                ' When the project type id is -1, the name comes from the combo label for
                ' eCombo_Variables.Aucun in masculine form instead of the PROJET_TYPE_Nom column.
                If .PROJET_TYPE_ID = -1 Then
                    .PROJET_TYPE_Nom = GetCombo_Variable_Libelle(eCombo_Variables.Aucun, eCombo_Genres.Masculin)
                Else
                    .PROJET_TYPE_Nom = mdb.Read("PROJET_TYPE_Nom")
                End If

            End With
        Else
            DevisEnCours = New sDevis
        End If
        mdb.Reader_Close()

        ' The collections are replaced after the header branch has run in either case, so a
        ' missing quote still ends with four empty collections.
        DevisEnCours.Devis_TVA = New Collection
        DevisEnCours.Devis_Ref = New Collection
        DevisEnCours.Devis_Pied = New Collection
        DevisEnCours.Devis_Detail = New Collection


        Dim Pied As clsDevis.sDevis_Pied = Nothing
        Dim Ref As clsDevis.sDevis_Reference = Nothing
        Dim DevisTVA As clsDevis.sDevis_TVA = Nothing
        Dim Detail As clsDevis.sDevis_Detail = Nothing

        ' Rows come back ordered by NumLigne and Collection.Add appends, so Devis_Detail keeps the
        ' line order of the quote. The footer, reference and VAT queries below work the same way
        ' with their own sort columns.
        mdb.SQL = "SELECT * FROM DEVIS_DETAIL WHERE DEVIS_ID=" & IdDevis & " ORDER BY NumLigne"
        mdb.Reader()
        While mdb.Reader_Next
            With Detail
                .ART_ID = mdb.Read("ART_ID")
                .ART_Libelle = mdb.Read("ART_Libelle")
                .ART_Reference = mdb.Read("ART_Reference")
                .ColPerso = mdb.Read("ColPerso")
                .Devis_Detail_ID = mdb.Read("DEVIS_DETAIL_ID")
                .IsSousTotal = mdb.Read("IsSousTotal")
                .MontantHT = mdb.Read("MontantHT")
                .MontantTTC = mdb.Read("MontantTTC")
                .MontantTVA = mdb.Read("MontantTVA")
                .NumLigne = mdb.Read("NumLigne")
                .Police_Bold = mdb.Read("Police_Bold")
                ' The stored Police_Color value goes through GetColorFromBD before assignment,
                ' unlike the other columns, which are assigned as read.
                .Police_Couleur = GetColorFromBD(mdb.Read("Police_Color"))
                .Police_Italic = mdb.Read("Police_Italic")
                .Police_Nom = mdb.Read("Police_Nom")
                .Police_Taille = mdb.Read("Police_Taille")
                .PuHT = mdb.Read("PuHT")
                .PuTTC = mdb.Read("PuTTC")
                .Qte = mdb.Read("Qte")
                .RemiseHT = mdb.Read("RemiseHT")
                .RemiseTTC = mdb.Read("RemiseTTC")
                .txRemise = mdb.Read("txRemise")
                .TxTVA = mdb.Read("TxTVA")
                .Type = mdb.Read("Type")
                .Unite_Libelle = mdb.Read("Unite_Libelle")

                DevisEnCours.Devis_Detail.Add(Detail)
            End With
            ' Detail is reset to Nothing after being added, so the next row is filled into a
            ' cleared variable.
            Detail = Nothing
        End While
        mdb.Reader_Close()
        mdb.SQL = "SELECT * FROM DEVIS_PIED WHERE DEVIS_ID=" & IdDevis & " ORDER BY DEVIS_PIED_ID"
        mdb.Reader()
        While mdb.Reader_Next
            With Pied
                .Devis_Pied_Id = mdb.Read("DEVIS_PIED_ID")
                .Devis_Pied_Libelle = mdb.Read("DEVIS_PIED_Libelle")
                .Devis_Pied_Montant = mdb.Read("DEVIS_PIED_Montant")
                .Devis_Pied_Pourcentage = mdb.Read("DEVIS_PIED_Pourcentage")
                .Devis_Pied_Type = mdb.Read("DEVIS_PIED_Type")

                DevisEnCours.Devis_Pied.Add(Pied)
            End With
            Pied = Nothing
        End While
        mdb.Reader_Close()

        mdb.SQL = "SELECT * FROM DEVIS_REF WHERE DEVIS_ID=" & IdDevis & " ORDER BY DEVIS_REF_Ordre"
        mdb.Reader()
        While mdb.Reader_Next
            With Ref
                .Devis_Ref_Id = mdb.Read("DEVIS_Ref_ID")
                .Devis_Ref_Libelle = mdb.Read("DEVIS_Ref_Libelle")
                .Devis_Ref_Ordre = mdb.Read("DEVIS_Ref_Ordre")
                .Devis_Ref_Type = mdb.Read("DEVIS_Ref_Type")
                .Devis_Ref_Valeur = mdb.Read("DEVIS_Ref_Valeur")

                DevisEnCours.Devis_Ref.Add(Ref)
            End With
            Ref = Nothing
        End While
        mdb.Reader_Close()

        ' Sorting by DEVIS_TVA_TxTVA leaves Devis_TVA in ascending order of VAT rate.
        mdb.SQL = "SELECT * FROM DEVIS_TVA WHERE DEVIS_ID=" & IdDevis & " ORDER BY DEVIS_TVA_TxTVA"
        mdb.Reader()
        While mdb.Reader_Next
            With DevisTVA
                .Devis_TVA_Base = mdb.Read("DEVIS_TVA_Base")
                .Devis_TVA_ID = mdb.Read("DEVIS_TVA_ID")
                .DEVIS_TVA_Montant = mdb.Read("DEVIS_TVA_Montant")
                .Devis_TVA_TxTva = mdb.Read("DEVIS_TVA_TxTVA")

                DevisEnCours.Devis_TVA.Add(DevisTVA)
            End With
            DevisTVA = Nothing
        End While
        mdb.Reader_Close()

        ' Dispose runs only after the last reader is closed; mdb is then set to Nothing and must
        ' not be used again in this method.
        mdb.Dispose()
        mdb = Nothing
    End Sub


End Class
