''' <summary>
''' Choix particuliers ajoutés aux listes (Tous, Aucun) : leur identifiant et leur libellé.
''' </summary>
Public Module ModCombo

    ''' <summary>
    ''' Identifiants négatifs, qui ne peuvent pas être ceux d'une ligne (COUNTER). -1 est la valeur
    ''' enregistrée pour "aucun type de projet".
    ''' </summary>
    Public Enum eCombo_Variables
        Tous = -2
        Aucun = -1
    End Enum

    Public Enum eCombo_Genres
        Masculin
        Feminin
    End Enum

    ''' <summary>
    ''' Libellé accordé au genre de ce qui est listé : "Tous"/"Toutes", "Aucun"/"Aucune".
    ''' </summary>
    Public Function GetCombo_Variable_Libelle(ByVal Variable As eCombo_Variables, ByVal Genre As eCombo_Genres) As String
        Select Case Variable
            Case eCombo_Variables.Tous
                If Genre = eCombo_Genres.Feminin Then Return "Toutes"
                Return "Tous"
            Case eCombo_Variables.Aucun
                If Genre = eCombo_Genres.Feminin Then Return "Aucune"
                Return "Aucun"
        End Select
        Return ""
    End Function

End Module
