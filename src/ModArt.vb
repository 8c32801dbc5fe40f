Public Module ModArt

    ''' <summary>
    ''' Libellés des caractéristiques d'articles ; clsArt y ajoute ceux qu'il enregistre.
    ''' </summary>
    Public CollectionART_CARACT As New Collection

End Module
