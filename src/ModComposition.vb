''' <summary>
''' Translates between the French labels shown for reference and line-header choices and their
''' integer codes, and expands #...# placeholder tokens in label templates. FormatCompoLibelle fills
''' in the document-type word and the date parts. FormatFACT_Commentaire_Libelle and
''' FormatDEVIS_Commentaire_Libelle first run it on an invoice or a quote, then fill the total
''' tokens from that document's footer lines. They read the currency wording from the configuration
''' cache in ModDatabase. Within each overload pair, one function is the inverse of the other, so a
''' label and its code must be changed in both together.
''' </summary>
Module ModComposition

#Region "ENUM"
    ''' <summary>
    ''' Values 0 to 3 are the only ones FormatCompoLibelle branches on. A record type outside them
    ''' is cast without error, matches no branch, and leaves the #Doc# tokens in the text.
    ''' </summary>
    Public Enum CompoDocument
        Facture = 0
        Devis = 1
        Avoir = 2
        Commande = 3

    End Enum
    ''' <summary>
    ''' Codes start at 1 and go up by one, so Projet_Type is 11. This leaves 0 free as the no-match
    ''' result of GetCompoReference.
    ''' </summary>
    Public Enum eCompoReference
        Doc_Num = 1
        Doc_Date
        Clt_Num
        Texte
        TVAIntra
        Doc_Mois
        Doc_Trimestre
        Doc_Annee
        Doc_Semestre
        Uniquement_Libelle
        Projet_Type
    End Enum
#End Region

    ''' <summary>
    ''' Maps a label to its code by exact string comparison, accents included. An unknown label
    ''' returns Nothing, which as an Integer is 0.
    ''' </summary>
    Public Function GetCompoReference(ByVal Libelle As String) As Integer
        Select Case Libelle
            Case "Numéro du document"
                Return eCompoReference.Doc_Num
            Case "Date du document"
                Return eCompoReference.Doc_Date
            Case "Numéro du client"
                Return eCompoReference.Clt_Num
            Case "Texte"
                Return eCompoReference.Texte
            Case "TVA Intra du client"
                Return eCompoReference.TVAIntra
            Case "Mois du document"
                Return eCompoReference.Doc_Mois
            Case "Trimestre du document"
                Return eCompoReference.Doc_Trimestre
            Case "Année du document"
                Return eCompoReference.Doc_Annee
            Case "Semestre du document"
                Return eCompoReference.Doc_Semestre
            Case "Uniquement le libellé"
                Return eCompoReference.Uniquement_Libelle
            Case "Type de projet"
                Return eCompoReference.Projet_Type
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Inverse of the overload above. A code outside 1 to 11 gives an empty string, so the 0
    ''' returned for an unknown label turns back into "".
    ''' </summary>
    Public Function GetCompoReference(ByVal Type As Integer) As String
        Select Case Type
            Case eCompoReference.Doc_Num
                Return "Numéro du document"
            Case eCompoReference.Doc_Date
                Return "Date du document"
            Case eCompoReference.Clt_Num
                Return "Numéro du client"
            Case eCompoReference.Texte
                Return "Texte"
            Case eCompoReference.TVAIntra
                Return "TVA Intra du client"
            Case eCompoReference.Doc_Mois
                Return "Mois du document"
            Case eCompoReference.Doc_Trimestre
                Return "Trimestre du document"
            Case eCompoReference.Doc_Annee
                Return "Année du document"
            Case eCompoReference.Doc_Semestre
                Return "Semestre du document"
            Case eCompoReference.Uniquement_Libelle
                Return "Uniquement le libellé"
            Case eCompoReference.Projet_Type
                Return "Type de projet"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Header labels map to fixed codes 1 to 15 with no enum behind them, so these numbers and the
    ''' reverse overload below must be edited together. An unrecognised label gives 0.
    ''' </summary>
    Public Function GetCompoEntete(ByVal Libelle As String) As Integer
        Select Case Libelle
            Case "Numéro de ligne"
                Return 1
            Case "Référence de l'article"
                Return 2
            Case "Désignation de l'article"
                Return 3
            Case "Quantité"
                Return 4
            Case "Unité de l'article"
                Return 5
            Case "Prix unitaire HT"
                Return 6
            Case "Prix unitaire TTC"
                Return 7
            Case "Remise HT"
                Return 8
            Case "Remise TTC"
                Return 9
            Case "Taux de TVA"
                Return 10
            Case "Montant de TVA"
                Return 11
            Case "Montant HT"
                Return 12
            Case "Montant TTC"
                Return 13
            Case "Colonne personnalisée"
                Return 14
            Case "Taux de remise"
                Return 15
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Reverse of the lookup above. Any code outside 1 to 15 yields an empty string.
    ''' </summary>
    Public Function GetCompoEntete(ByVal Type As Integer) As String
        Select Case Type
            Case 1
                Return "Numéro de ligne"
            Case 2
                Return "Référence de l'article"
            Case 3
                Return "Désignation de l'article"
            Case 4
                Return "Quantité"
            Case 5
                Return "Unité de l'article"
            Case 6
                Return "Prix unitaire HT"
            Case 7
                Return "Prix unitaire TTC"
            Case 8
                Return "Remise HT"
            Case 9
                Return "Remise TTC"
            Case 10
                Return "Taux de TVA"
            Case 11
                Return "Montant de TVA"
            Case 12
                Return "Montant HT"
            Case 13
                Return "Montant TTC"
            Case 14
                Return "Colonne personnalisée"
            Case 15
                Return "Taux de remise"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds the result in the function-name variable, one Replace after another. Every token is
    ''' closed by # on both sides, so #MOIS# never matches inside #MOISLONG# and the order of the
    ''' calls does not matter. For example, "#Doc# #MOIS#/#ANNEE#" for a Devis in the third month
    ''' gives "Devis 03/" followed by the four-digit year.
    ''' </summary>
    Public Function FormatCompoLibelle(ByVal Libelle As String, ByVal TypeDocument As CompoDocument, ByVal DateDocument As Date) As String
        FormatCompoLibelle = Libelle

        ' Only one branch runs. #Doc#, #DOC# and #doc# each receive the capitalised, upper-case or
        ' lower-case form of the document word.
        If TypeDocument = CompoDocument.Avoir Then
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#Doc#", "Avoir")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#DOC#", "AVOIR")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#doc#", "avoir")
        ElseIf TypeDocument = CompoDocument.Commande Then
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#Doc#", "Commande")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#DOC#", "COMMANDE")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#doc#", "commande")
        ElseIf TypeDocument = CompoDocument.Devis Then
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#Doc#", "Devis")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#DOC#", "DEVIS")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#doc#", "devis")
        ElseIf TypeDocument = CompoDocument.Facture Then
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#Doc#", "Facture")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#DOC#", "FACTURE")
            FormatCompoLibelle = Replace(FormatCompoLibelle, "#doc#", "facture")
        End If

        ' Date tokens are expanded whatever the document type. The dd and MM formats pad to two
        ' digits. The long month, quarter and half-year texts come from FormatMois,
        ' FormatTrimestre, FormatSemestre and FormatSemestreLong.
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#JOUR#", Format(DateDocument, "dd"))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#MOIS#", Format(DateDocument, "MM"))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#MOISLONG#", FormatMois(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#TRIMESTRE#", FormatTrimestre(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#SEMESTRE#", FormatSemestre(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#SEMESTRELONG#", FormatSemestreLong(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#ANNEE#", Format(DateDocument, "yyyy"))

        ' Lower-case aliases for the day, month, long month, quarter and year tokens, giving the
        ' same values as their upper-case forms.
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#jour#", Format(DateDocument, "dd"))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#mois#", Format(DateDocument, "MM"))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#moislong#", FormatMois(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#trimestre#", FormatTrimestre(DateDocument))
        FormatCompoLibelle = Replace(FormatCompoLibelle, "#annee#", Format(DateDocument, "yyyy"))

    End Function

    ''' <summary>
    ''' Expands a comment template for an invoice. Document and date tokens go first through
    ''' FormatCompoLibelle, then the four total tokens and their _LETTRE spelled-out forms. The
    ''' currency and cents words are read once before the loop and are empty strings when the
    ''' configuration cache lacks them.
    ''' </summary>
    Public Function FormatFACT_Commentaire_Libelle(ByVal Texte As String, ByVal FACT As clsFact.sFact) As String
        Dim i As Integer
        Dim TAXE_Monnaie As String = ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE")
        Dim TAXE_Monnaie_Centime As String = ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE_CENTIME")

        Texte = FormatCompoLibelle(Texte, CType(FACT.Fact_Type, CompoDocument), FACT.Fact_Date)

        With FACT
            Dim _Fact_Pied As clsFact.sFact_Pied
            ' Footer lines are read by 1-based index. When two lines share a type, the first one
            ' fills the token, because later Replace calls no longer find it. A total with no
            ' footer line leaves its tokens untouched.
            For i = 1 To .Fact_Pied.Count
                _Fact_Pied = CType(.Fact_Pied(i), clsFact.sFact_Pied)
                If _Fact_Pied.Fact_Pied_Type = "TOTALHTBRUT" Then
                    Texte = Replace(Texte, "#TOTALHTBRUT#", FormatNombre(_Fact_Pied.Fact_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALHTBRUT_LETTRE#", NombreToLettre(_Fact_Pied.Fact_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Fact_Pied.Fact_Pied_Type = "TOTALHTNET" Then
                    Texte = Replace(Texte, "#TOTALHTNET#", FormatNombre(_Fact_Pied.Fact_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALHTNET_LETTRE#", NombreToLettre(_Fact_Pied.Fact_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Fact_Pied.Fact_Pied_Type = "TOTALTTCBRUT" Then
                    Texte = Replace(Texte, "#TOTALTTCBRUT#", FormatNombre(_Fact_Pied.Fact_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALTTCBRUT_LETTRE#", NombreToLettre(_Fact_Pied.Fact_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Fact_Pied.Fact_Pied_Type = "TOTALTTCNET" Then
                    Texte = Replace(Texte, "#TOTALTTCNET#", FormatNombre(_Fact_Pied.Fact_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALTTCNET_LETTRE#", NombreToLettre(_Fact_Pied.Fact_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
            Next
        End With

        Return Texte
    End Function
    ''' <summary>
    ''' Same expansion as FormatFACT_Commentaire_Libelle, driven by a quote's type, date and footer
    ''' lines. A token added to one should be added to the other.
    ''' </summary>
    Public Function FormatDEVIS_Commentaire_Libelle(ByVal Texte As String, ByVal DEVIS As clsDevis.sDevis) As String
        Dim i As Integer
        Dim TAXE_Monnaie As String = ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE")
        Dim TAXE_Monnaie_Centime As String = ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE_CENTIME")

        Texte = FormatCompoLibelle(Texte, CType(DEVIS.Devis_Type, CompoDocument), DEVIS.Devis_Date)

        With DEVIS
            Dim _Devis_Pied As clsDevis.sDevis_Pied
            For i = 1 To .Devis_Pied.Count
                _Devis_Pied = CType(.Devis_Pied(i), clsDevis.sDevis_Pied)
                If _Devis_Pied.Devis_Pied_Type = "TOTALHTBRUT" Then
                    Texte = Replace(Texte, "#TOTALHTBRUT#", FormatNombre(_Devis_Pied.Devis_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALHTBRUT_LETTRE#", NombreToLettre(_Devis_Pied.Devis_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Devis_Pied.Devis_Pied_Type = "TOTALHTNET" Then
                    Texte = Replace(Texte, "#TOTALHTNET#", FormatNombre(_Devis_Pied.Devis_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALHTNET_LETTRE#", NombreToLettre(_Devis_Pied.Devis_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Devis_Pied.Devis_Pied_Type = "TOTALTTCBRUT" Then
                    Texte = Replace(Texte, "#TOTALTTCBRUT#", FormatNombre(_Devis_Pied.Devis_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALTTCBRUT_LETTRE#", NombreToLettre(_Devis_Pied.Devis_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
                If _Devis_Pied.Devis_Pied_Type = "TOTALTTCNET" Then
                    Texte = Replace(Texte, "#TOTALTTCNET#", FormatNombre(_Devis_Pied.Devis_Pied_Montant))
                    Texte = Replace(Texte, "#TOTALTTCNET_LETTRE#", NombreToLettre(_Devis_Pied.Devis_Pied_Montant, TAXE_Monnaie, TAXE_Monnaie_Centime))
                End If
            Next
        End With

        Return Texte
    End Function

End Module
