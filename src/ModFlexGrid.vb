' Moves a grid's current row to the first row whose cell in a given column equals an ID.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid.Classic

Friend Module ModFlexgrid

    Public Sub FlexGrid_Selectionner(ByVal Tab As C1FlexGridClassic, ByVal Colonne As Integer, ByVal ID As Integer)
        Dim I As Integer
        ' Row 0 is skipped. If no row matches, the current row stays as it was.
        For I = 1 To Tab.Rows - 1
            If Tab(I, Colonne) = ID Then
                Tab.Row = I
                Exit For
            End If
        Next

    End Sub
End Module
