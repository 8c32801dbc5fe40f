' Edits the list of banks in a three-column grid: column 0 holds the database ID, column 1 holds
' the default-bank marker and column 2 holds the label. On load, only active rows are read into
' the grid. The add, delete and set-default buttons change only the grid. The save button checks
' every label, marks removed banks as inactive, then inserts new rows and updates existing ones
' before closing with OK. The marker is the text Chr(160) together with a picture, and the print,
' Excel and PDF exports hide that marker column.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid.Classic

Public Class frmBANQUE_Gestion
    Inherits System.Windows.Forms.Form

    Private Sub CmdReferenceAjouter_Click(ByVal sender As Object) Handles CmdReferenceAjouter.Click
        'On ajoute une banque
        TabBANQUE.Rows += 1
        ' ID "0" marks a row that is not yet in the database, and the save handler turns it into
        ' an INSERT.
        TabBANQUE.Item(TabBANQUE.Rows - 1, 0) = "0"
        TabBANQUE.Item(TabBANQUE.Rows - 1, 1) = ""
        TabBANQUE.Item(TabBANQUE.Rows - 1, 2) = ""

        ' Moves to the label cell of the new row and opens the editor, so the user can type the
        ' name at once.
        TabBANQUE.Row = TabBANQUE.Rows - 1
        TabBANQUE.Col = 2

        TabBANQUE.EditCell()
    End Sub

    Private Sub CmdReferenceSupprimer_Click(ByVal sender As Object) Handles CmdReferenceSupprimer.Click
        'On supprime une banque
        If TabBANQUE.Row < 1 Then Exit Sub

        ' Only the default row carries Chr(160) in column 1, so this check stops the default bank
        ' from being deleted.
        If TabBANQUE.Item(TabBANQUE.Row, 1) = Chr(160) Then
            MsgBox("Vous ne pouvez pas supprimer la banque par défaut !", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Etes-vous sûr de vouloir supprimer cette banque ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        TabBANQUE.Col = 0
        TabBANQUE.ColSel = TabBANQUE.Cols - 1
        Dim i As Integer = TabBANQUE.Row
        ' The row is removed from the grid only; on save its ID no longer appears in the keep
        ' list, so the bank is marked inactive rather than deleted.
        TabBANQUE.RemoveItem(i)
    End Sub

    Private Sub frmConf_Taxe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim sInit As String = ""
        Dim DB As New PrileTor.ClsDatabase(sInit)
        ' BANQUE_Actif=0 means active, so banks marked inactive by an earlier save never reappear.
        DB.SQL = "SELECT * FROM BANQUE WHERE BANQUE_Actif=0 ORDER BY BANQUE_Libelle"
        DB.Reader()
        While DB.Reader_Next
            TabBANQUE.Rows += 1
            TabBANQUE.Item(TabBANQUE.Rows - 1, 0) = DB.Read("BANQUE_ID")
            ' The default bank gets both the picture and the Chr(160) text; the other handlers
            ' test only the text.
            If DB.Read("BANQUE_Defaut") = "1" Then
                TabBANQUE.Cell(CellPropertySettings.flexcpPicture, TabBANQUE.Rows - 1, 1, TabBANQUE.Rows - 1, 1) = ImageList.Images(0)
                TabBANQUE.Item(TabBANQUE.Rows - 1, 1) = Chr(160)
            Else
                TabBANQUE.Cell(CellPropertySettings.flexcpPicture, TabBANQUE.Rows - 1, 1, TabBANQUE.Rows - 1, 1) = Nothing
                TabBANQUE.Item(TabBANQUE.Rows - 1, 1) = ""
            End If
            TabBANQUE.Item(TabBANQUE.Rows - 1, 2) = DB.Read("BANQUE_Libelle")
        End While
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdTVA_Defaut_Click(ByVal sender As Object) Handles cmdTVA_Defaut.Click
        If TabBANQUE.Row < 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim Ligne As Integer = TabBANQUE.Row
        TabBANQUE.BeginInit()

        ' Clears the marker on every data row from row 1 to the last, then sets it on the selected
        ' row, so exactly one row ends up marked.
        TabBANQUE.Cell(CellPropertySettings.flexcpPicture, 1, 1, TabBANQUE.Rows - 1, 1) = Nothing
        TabBANQUE.Cell(CellPropertySettings.flexcpText, 1, 1, TabBANQUE.Rows - 1, 1) = ""

        TabBANQUE.Cell(CellPropertySettings.flexcpPicture, Ligne, 1, Ligne, 1) = ImageList.Images(0)
        TabBANQUE.Cell(CellPropertySettings.flexcpText, Ligne, 1, Ligne, 1) = Chr(160)

        ' EndInit closes the batch of changes opened by BeginInit, and the row selection is
        ' restored after the refresh.
        TabBANQUE.EndInit()
        TabBANQUE.Refresh()
        TabBANQUE.Row = Ligne

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load

    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        ' Closes with Cancel and writes nothing, so all grid edits are discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Me.Cursor = Cursors.WaitCursor
        Dim sInit As String = ""
        Dim DB As New PrileTor.ClsDatabase(sInit)

        Dim i As Integer

        'Verification
        For i = 1 To TabBANQUE.Rows - 1
            If TabBANQUE.Item(i, 2) = "" Then
                Me.Cursor = Cursors.Default
                MsgBox("Vous devez saisir une banque !", vbApplicationModal + vbInformation + vbApplicationModal)
                TabBANQUE.Row = i
                TabBANQUE.Col = 2
                TabBANQUE.EditCell()
                DB.Dispose()
                DB = Nothing
                Exit Sub
            End If
        Next

        'Suppression logique
        Dim sSupprIds As String = "UPDATE BANQUE SET BANQUE_Actif=1 WHERE BANQUE_ID<>0"
        ' Builds a single UPDATE that marks every bank inactive except ID 0 and each numeric ID
        ' still in the grid. For example, grid IDs 3, 0 and 7 give "WHERE BANQUE_ID<>0 AND
        ' BANQUE_ID<>3 AND BANQUE_ID<>7"; the new row "0" adds no condition.
        For i = 1 To TabBANQUE.Rows - 1
            Dim lGardeID As Long
            If TabBANQUE.Item(i, 0) <> "0" AndAlso Long.TryParse(CStr(TabBANQUE.Item(i, 0)), lGardeID) Then sSupprIds &= " AND BANQUE_ID<>" & lGardeID.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        DB.SQL = sSupprIds
        ' This runs before the inserts; otherwise the newly inserted rows would be missing from
        ' the keep list and would be marked inactive too.
        DB.Execute()

        'Insertion et mise à jour
        For i = 1 To TabBANQUE.Rows - 1
            Dim ID As String = TabBANQUE.Item(i, 0)
            Dim lID As Long
            ' Doubling each apostrophe lets the label sit inside a quoted SQL literal, so
            ' "L'Union" becomes 'L''Union'.
            Dim sLib As String = Replace(TabBANQUE.Item(i, 2), "'", "''")
            Dim sDefaut As String
            If TabBANQUE.Item(i, 1) = Chr(160) Then
                sDefaut = "1"
            Else
                sDefaut = "0"
            End If
            ' ID "0" inserts an active row, a numeric ID updates that row, and any other ID is
            ' skipped without running a statement.
            If ID = "0" Then
                DB.SQL = "INSERT INTO BANQUE (BANQUE_Libelle, BANQUE_Defaut, BANQUE_Actif) VALUES ('" & sLib & "'," & sDefaut & ",0)"
            ElseIf Long.TryParse(ID, lID) Then
                DB.SQL = "UPDATE BANQUE SET BANQUE_Libelle='" & sLib & "', BANQUE_Defaut=" & sDefaut & " WHERE BANQUE_ID=" & lID.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Else
                Continue For
            End If
            DB.Execute()
        Next
        DB.Dispose()
        DB = Nothing
        Me.Cursor = Cursors.Default
        ' OK is returned only after every statement has run.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TabBANQUE_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabBANQUE.AfterEdit
        If e.Col = 2 Then
            ' The label "<Ajouter>" is refused and the cell is emptied, so the save check will
            ' then demand a name.
            If CStr(TabBANQUE.Item(e.Row, e.Col)) = "<Ajouter>" Then
                MsgBox("Cette banque comporte un mot réservé !")
                TabBANQUE.Item(e.Row, e.Col) = ""
                Exit Sub
            End If
            ' Labels are cut to 50 characters; a 60-character name keeps its first 50.
            If Len(CStr(TabBANQUE.Item(e.Row, e.Col))) > 50 Then TabBANQUE.Item(e.Row, e.Col) = Mid(TabBANQUE.Item(e.Row, e.Col), 1, 50)
        End If
    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click
        Dim Export As New PrileTor.clsFlexExport
        Export.Tableau = TabBANQUE
        Export.Titre = "Liste des banques"
        ' Column 1 is hidden while printing so the default marker is left out, then shown again.
        TabBANQUE.ColHidden(1) = True
        Export.Imprimer()
        TabBANQUE.ColHidden(1) = False
        Export = Nothing
    End Sub

    Private Sub cmdExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Load

    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim Export As New PrileTor.clsFlexExport
        Export.Tableau = TabBANQUE
        ' The marker column width is saved and set to 0, and the column is hidden for the export;
        ' both are restored afterwards so the grid looks unchanged.
        Dim iLargeur As Integer = TabBANQUE.ColWidth(1)
        Export.Tableau.ColWidth(1) = 0
        Export.Titre = "Liste des banques"
        TabBANQUE.ColHidden(1) = True
        Export.Excel()
        TabBANQUE.ColHidden(1) = False
        TabBANQUE.ColWidth(1) = iLargeur
        Export = Nothing
    End Sub

    Private Sub cmdPdf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPdf.Load

    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim Export As New PrileTor.clsFlexExport
        Export.Tableau = TabBANQUE
        ' Same hide-and-restore steps as the Excel export, here around the PDF output.
        Dim iLargeur As Integer = TabBANQUE.ColWidth(1)
        Export.Tableau.ColWidth(1) = 0
        Export.Titre = "Liste des banques"
        TabBANQUE.ColHidden(1) = True
        Export.Pdf()
        TabBANQUE.ColHidden(1) = False
        TabBANQUE.ColWidth(1) = iLargeur
        Export = Nothing
    End Sub

    Private Sub TabBANQUE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBANQUE.Click
    End Sub

    Private Sub CmdReferenceAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceAjouter.Load

    End Sub
End Class
