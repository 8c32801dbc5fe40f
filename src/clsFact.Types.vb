' Holds the partial class's XML-reading helpers, its enumeration of line kinds and the structures
' it uses for data and printing. The two helpers look up the first element with a given tag name
' anywhere below an element and return its text, or an empty string when either the element or the
' tag is missing. The public structures describe a document header that carries collections of
' detail lines, footer entries, references and VAT rows. The private structures hold the text and
' measurements used for printed columns, totals and VAT rows.
Imports System.Data.SqlClient
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1Chart
Imports C1.C1Pdf
Imports PrileTor.Declaration
Imports System.Drawing.Printing
Imports System.Xml

Partial Public Class clsFact

#Region "Fonction et Sub Privées"

#Region "Fonction et Sub Privées - Récup de valeurs XML"

    ''' <summary>
    ''' Searches all descendants of Element, not only its direct children, and keeps at most Taille
    ''' characters from position 1 using Mid. For example, the text "ABCDEF" with Taille 3 gives
    ''' "ABC", and a shorter text is returned whole. A negative Taille makes Mid throw.
    ''' </summary>
    Private Function GetXMLValeur(Element As XmlElement, Noeud As String, Taille As Integer) As String

        If Not IsNothing(Element) Then
            If Not IsNothing(Element.GetElementsByTagName(Noeud)) Then
                ' The XmlNodeList indexer returns Nothing when the list is empty, so this check is
                ' what turns a missing tag into the "" result.
                If Not IsNothing(Element.GetElementsByTagName(Noeud)(0)) Then
                    Return Mid(Element.GetElementsByTagName(Noeud)(0).InnerText, 1, Taille)
                End If
            End If
        End If
        Return ""

    End Function

    ''' <summary>
    ''' Uses the same lookup as GetXMLValeur but does not truncate. InnerText joins all descendant
    ''' text, CDATA sections included.
    ''' </summary>
    Private Function GetXML_CdataValeur(Element As XmlElement, Noeud As String) As String

        If Not IsNothing(Element) Then
            If Not IsNothing(Element.GetElementsByTagName(Noeud)) Then
                If Not IsNothing(Element.GetElementsByTagName(Noeud)(0)) Then
                    Return Element.GetElementsByTagName(Noeud)(0).InnerText
                End If
            End If
        End If
        Return ""

    End Function



#End Region

#End Region

#Region "Enumeration"

    ''' <summary>
    ''' Being Private, this enum is visible across every part of clsFact but nowhere outside it.
    ''' </summary>
    Private Enum eFact_TypeLigne As Integer
        Texte = 0
        Article = 1
        Image = 2
    End Enum

#End Region

#Region "Structure"

    ''' <summary>
    ''' Because this is a value type, assigning an sFact copies its fields. The four Collection
    ''' fields are references, though, so both copies share the same collections, and each field
    ''' stays Nothing until a collection is assigned to it.
    ''' </summary>
    Public Structure sFact
        Public Fact_ID As String
        Public Fact_Num As String
        Public Fact_Date As Date
        Public FACT_Libelle As String
        Public Fact_Type As Integer
        Public mREGLEMENT_ID As String
        Public TVA_ID As String
        Public Fact_Remarque As String
        Public Client_Id As String
        Public Client_Nom As String
        Public Client_Adresse As String
        Public Client_Num As String
        Public Commentaire_Client As String
        Public Commentaire_Perso As String
        Public Info_Legale As String
        Public Fact_Detail As Microsoft.VisualBasic.Collection
        Public Fact_Pied As Microsoft.VisualBasic.Collection
        Public Fact_Ref As Microsoft.VisualBasic.Collection
        Public Fact_TVA As Microsoft.VisualBasic.Collection
        Public PROJET_TYPE_ID As Integer
        Public PROJET_TYPE_Nom As String
    End Structure

    Public Structure sFact_Detail
        Public Fact_Detail_ID As String
        Public NumLigne As Integer
        Public Type As Integer
        Public IsSousTotal As Integer
        Public ART_ID As String
        Public ART_Reference As String
        Public ART_Libelle As String
        Public Qte As Decimal
        Public Unite_Libelle As String
        Public PuHT As Decimal
        Public PuTTC As Decimal
        Public RemiseHT As Decimal
        Public RemiseTTC As Decimal
        Public TxTVA As Decimal
        Public MontantTVA As Decimal
        Public MontantHT As Decimal
        Public MontantTTC As Decimal
        Public ColPerso As String
        Public txRemise As Decimal

        Public Police_Nom As String
        Public Police_Taille As Integer
        Public Police_Bold As Integer
        Public Police_Italic As Integer
        Public Police_Couleur As Color
    End Structure

    Public Structure sFact_Pied
        Public Fact_Pied_Id As String
        Public Fact_Pied_Type As String
        Public Fact_Pied_Libelle As String
        Public Fact_Pied_Pourcentage As Decimal
        Public Fact_Pied_Montant As Decimal
    End Structure

    Public Structure sFact_Reference
        Public Fact_Ref_Id As String
        Public Fact_Ref_Ordre As Integer
        Public Fact_Ref_Type As Integer
        Public Fact_Ref_Libelle As String
        Public Fact_Ref_Valeur As String
    End Structure

    Public Structure sFact_TVA
        Public Fact_TVA_ID As String
        Public Fact_TVA_Base As Decimal
        Public Fact_TVA_TxTva As Decimal
        Public FACT_TVA_Montant As Decimal
    End Structure

    ''' <summary>
    ''' Taille_Pourcent is a Decimal percentage, while the width and both X positions are Single
    ''' values kept next to it for output.
    ''' </summary>
    Private Structure sPrint_Colonne
        Public Libelle As String
        Public Type As Declaration.eTabCorp_TypeColonne
        Public Taille_Pourcent As Decimal
        Public Largeur_Print As Single
        Public X1_Print As Single
        Public X2_Print As Single
        Public Alignement As Declaration.eAlignement
    End Structure

    ''' <summary>
    ''' Libelle and Montant hold text that is already formatted, so any arithmetic on amounts has to
    ''' happen before values are stored here.
    ''' </summary>
    Private Structure sPrint_TOT
        Public Type As String
        Public Libelle As String
        Public Montant As String

        Public HauteurLibelle As Single
        Public HauteurMontant As Single
        Public Hauteur As Single
    End Structure

    ''' <summary>
    ''' Base, rate and amount are all stored as strings, while Hauteur stays numeric.
    ''' </summary>
    Private Structure sPrint_TVA
        Public BaseHT As String
        Public Taux As String
        Public Montant As String
        Public Hauteur As Single
    End Structure

#End Region

End Class
