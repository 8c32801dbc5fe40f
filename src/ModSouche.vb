''' <summary>
''' Keeps numbering counters for five record kinds in the CONFIG table, each stored under "SOUCHE_"
''' followed by the label from Souche_GetLibelle. Souche_GetLast reads a counter and
''' Souche_Incremente writes one.
''' </summary>
Module ModSouche

    Public Enum eSouche
        Fact = 1
        Devis = 2
        Art = 3
        Frs = 4
        Client = 5
    End Enum

    Public Function Souche_GetLast(ByVal Type As eSouche) As Integer
        Dim DB As New ClsDatabase()
        ' 0 is returned when no CONFIG row exists for the counter.
        Souche_GetLast = 0
        DB.SQL = "SELECT VALEUR FROM CONFIG WHERE NOM='SOUCHE_" & Souche_GetLibelle(Type) & "'"
        DB.Reader()
        If DB.Reader_Next = True Then
            Souche_GetLast = DB.Read(0)
        End If
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
    End Function

    Public Function Souche_Incremente(ByVal NewValue As Integer, ByVal Type As eSouche) As Integer
        ' The value is stored exactly as given, trimmed as text. The caller computes the next
        ' number, and this function does not add to it.
        SetConfigValeur("SOUCHE_" & Souche_GetLibelle(Type), Trim(NewValue))
    End Function

    Public Function Souche_GetLibelle(ByVal Type As eSouche) As String
        Select Case Type
            Case eSouche.Art
                Return "ART"
            Case eSouche.Client
                Return "CLIENT"
            Case eSouche.Devis
                Return "DEVIS"
            Case eSouche.Fact
                Return "FACT"
            Case eSouche.Frs
                Return "FRS"
            Case Else
                Return ""
        End Select
    End Function

End Module
