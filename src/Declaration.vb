''' <summary>
''' Holds constants shared across the program: an enum of three alignments, fixed zero-based column
''' indexes 0 to 6 for the article table, and an enum of column kinds numbered 1 to 15, where Hidden
''' is -1.
''' </summary>
Module Declaration

#Region "TABART"

    Public Enum eAlignement
        Gauche = 1
        Droite = 2
        Center = 3
    End Enum

	Public Const Col_Art_ID As Integer = 0
	Public Const Col_Art_Reference As Integer = 1
	Public Const Col_Art_ReferenceFRS As Integer = 2
	Public Const Col_Art_Libelle As Integer = 3
	Public Const Col_Art_Unite As Integer = 4
	Public Const Col_Art_Prix As Integer = 5
	Public Const Col_Art_PrixTTC As Integer = 6
#End Region

    Public Enum eTabCorp_TypeColonne
        Hidden = -1
        NumLigne = 1
        ART_Num = 2
        ART_Nom = 3
        Qte = 4
        Unite = 5
        PuHT = 6
        PuTTC = 7
        RemiseHT = 8
        RemiseTTC = 9
        TxTVA = 10
        MontantTVA = 11
        MontantHT = 12
        MontantTTC = 13
        ColPerso = 14
        TxRemise = 15
    End Enum

End Module
