' Lets the user edit the list of measurement units stored in the UNITE table, using the TabUnite
' grid. Column 0 holds the database ID, or "0" for a row not yet saved. Column 1 marks the default
' unit with a picture and a Chr(160) character. Column 2 holds the label. Load fills the grid, and
' the add, delete and default buttons change only the grid. CmdModifier writes the whole grid back
' to the database in one pass.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Public Class frmUnite_Gestion
    Private Sub CmdReferenceAjouter_Click(ByVal sender As System.Object) Handles CmdReferenceAjouter.Click
        ' The new ID "0" is what tells CmdModifier to INSERT this row rather than UPDATE it.
        ' Opening the label cell for editing right away lets the user type the name at once.
        TabUnite.Rows += 1
        TabUnite(TabUnite.Rows - 1, 0) = "0"
        TabUnite(TabUnite.Rows - 1, 1) = ""
        TabUnite(TabUnite.Rows - 1, 2) = ""
        TabUnite.Row = TabUnite.Rows - 1
        TabUnite.Col = 2
        TabUnite.EditCell()

    End Sub

    Private Sub CmdReferenceSupprimer_Click(ByVal sender As System.Object) Handles CmdReferenceSupprimer.Click
        Dim Ligne As Integer

        ' Row 0 is the header row, so a row index below 1 means no data row is selected.
        If TabUnite.Row < 1 Then Exit Sub
        ' The default unit is recognised by the Chr(160) text in column 1, not by its picture, so
        ' both must be kept in step.
        If TabUnite.Item(TabUnite.Row, 1) = Chr(160) Then
            MsgBox("Vous ne pouvez pas supprimer l'unité par défaut !", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Etes-vous sûr de vouloir supprimer cette unité ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        TabUnite.Col = 0
        TabUnite.ColSel = TabUnite.Cols - 1
        Ligne = TabUnite.Row
        ' This removes the row from the grid only. The database row is deleted later by
        ' CmdModifier, because its ID no longer appears in the grid.
        TabUnite.RemoveItem(Ligne)

    End Sub

    Private Sub frmConf_Taxe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Db As ClsDatabase

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


        Dim deft As String = ""
        Db = New ClsDatabase(deft)
        Db.SQL = "SELECT * FROM UNITE ORDER BY UNITE_Libelle"
        Db.Reader()
        Do While Db.Reader_Next()
            TabUnite.Rows += 1
            TabUnite(TabUnite.Rows - 1, 0) = Db.Read("UNITE_ID")
            ' The row for the default unit gets both the image and the Chr(160) marker, and every
            ' other row gets neither. This matches what cmdTVA_Defaut and CmdModifier test.
            If Db.Read("UNITE_Defaut") = "1" Then
                TabUnite.Cell(CellPropertySettings.flexcpPicture, TabUnite.Rows - 1, 1, TabUnite.Rows - 1, 1) = ImageList.Images(0)
                TabUnite.Item(TabUnite.Rows - 1, 1) = Chr(160)
            Else
                TabUnite.Cell(CellPropertySettings.flexcpPicture, TabUnite.Rows - 1, 1, TabUnite.Rows - 1, 1) = Nothing
                TabUnite.Item(TabUnite.Rows - 1, 1) = ""
            End If
            TabUnite(TabUnite.Rows - 1, 2) = Db.Read("UNITE_Libelle")
        Loop
        Db.Reader_Close()
        Db.Dispose()
        Db = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdTVA_Defaut_Click(ByVal sender As System.Object) Handles cmdTVA_Defaut.Click
        Dim Ligne As Integer

        Ligne = TabUnite.Row

        If Ligne < 1 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        TabUnite.BeginInit()
        ' All rows from 1 down are cleared first, so that exactly one row carries the default
        ' marker afterwards.
        TabUnite.Cell(CellPropertySettings.flexcpPicture, 1, 1, TabUnite.Rows - 1, 1) = Nothing
        TabUnite.Cell(CellPropertySettings.flexcpText, 1, 1, TabUnite.Rows - 1, 1) = ""
        TabUnite.Cell(CellPropertySettings.flexcpPicture, Ligne, 1, Ligne, 1) = ImageList.Images(0)
        TabUnite.Cell(CellPropertySettings.flexcpText, Ligne, 1, Ligne, 1) = Chr(160)
        TabUnite.EndInit()
        TabUnite.Refresh()
        ' Setting the row again puts the selection back on the chosen unit after the grid is
        ' refreshed.
        TabUnite.Row = Ligne
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load

    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Dim Db As ClsDatabase
        Dim i As Integer
        Dim Colonne0, Colonne1, Colonne2 As String
        Dim SQL As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


        Dim deft As String = ""
        Db = New ClsDatabase(deft)

        '====> On vérifie que les unités ont bien une description
        For i = 1 To TabUnite.Rows - 1
            ' A blank label stops the save before any SQL runs, so the database is left unchanged
            ' and the empty cell is opened for editing.
            If TabUnite.Item(i, 2) = "" Then
                MsgBox("Vous devez saisir une unité !", MsgBoxStyle.Information)
                TabUnite.Row = i
                TabUnite.Col = 2
                TabUnite.EditCell()
                Db.Dispose()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next

        '----> Suppression des anciennes valeurs
        SQL = "DELETE * FROM UNITE WHERE UNITE_ID<>0"
        ' This keeps every ID still in the grid. For example, grid IDs 3, 0 and 7 give "DELETE *
        ' FROM UNITE WHERE UNITE_ID<>0 AND UNITE_ID<>3 AND UNITE_ID<>7". Rows removed from the
        ' grid therefore disappear from the table.
        For i = 1 To TabUnite.Rows - 1
            If TabUnite.Item(i, 0) <> "0" Then SQL = SQL & " AND UNITE_ID<>" & IdentifiantUnite(TabUnite.Item(i, 0))
        Next
        Db.SQL = SQL
        Db.Execute()

        '----> Insertion des unités
        For i = 1 To TabUnite.Rows - 1

            '----> Détermine s'il s'agit d'un insert ou d'un update
            Colonne0 = TabUnite.Item(i, 0)
            ' Each single quote is doubled so that the label can sit inside the quoted SQL
            ' literal, for example l'unité becomes l''unité.
            Colonne2 = Replace(TabUnite.Item(i, 2), "'", "''", 1)
            ' The SQL value 1 or 0 comes from the Chr(160) marker kept in column 1.
            If TabUnite.Item(i, 1) = Chr(160) Then Colonne1 = "1" Else Colonne1 = "0"
            If Colonne0 = "0" Then
                '>>>----> Insert
                Db.SQL = "INSERT INTO UNITE (UNITE_Libelle, UNITE_Defaut) VALUES ('" & Colonne2 & "'," & Colonne1 & ")"
            Else
                '>>>----> Update
                Db.SQL = "UPDATE UNITE SET UNITE_Libelle='" & Colonne2 & "', UNITE_Defaut=" & Colonne1 & " WHERE UNITE_ID=" & IdentifiantUnite(Colonne0)
            End If
            Db.Execute()
        Next

        Db.Dispose()
        Db = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' OK is returned only after every statement has run. Cancel returns Cancel without writing
        ' anything.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Shared Function IdentifiantUnite(ByVal Valeur As Object) As String
        ' The cell value is parsed strictly as an integer, so " 12 " becomes "12", and text that
        ' is not numeric throws instead of reaching the SQL.
        Dim Id As Long = Long.Parse(CStr(Valeur).Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)
        Return Id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub Tabunite_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabUnite.AfterEdit

        If e.Col = 2 Then
            ' "<Ajouter>" is refused as a label. The cell is emptied, which the save check will
            ' then catch.
            If CStr(TabUnite(e.Row, e.Col)) = "<Ajouter>" Then
                MsgBox("Cette unité comporte un mot réservé !", MsgBoxStyle.OkOnly)
                TabUnite(e.Row, e.Col) = ""
                Exit Sub
            End If
            ' Labels longer than 50 characters are cut down to their first 50.
            If Len(CStr(TabUnite(e.Row, e.Col))) > 50 Then TabUnite(e.Row, e.Col) = Mid(TabUnite(e.Row, e.Col), 1, 50)
        End If

    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub
    Private Sub cmdImprimer_Click(ByVal sender As System.Object) Handles cmdImprimer.Click
        Dim Expor As New clsFlexExport
        Expor.Tableau = Me.TabUnite
        Expor.Titre = "Liste des unités"
        ' The default-marker column is hidden only while the list is printed, and then shown
        ' again.
        Me.TabUnite.ColHidden(1) = True
        Expor.Imprimer()
        Me.TabUnite.ColHidden(1) = False
        Expor = Nothing
    End Sub

    Private Sub cmdExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Load

    End Sub
    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim Expor As New clsFlexExport
        Expor.Tableau = Me.TabUnite
        Dim Largeur As Integer = Expor.Tableau.ColWidth(1)
        ' For Excel export, column 1 also gets zero width as well as being hidden. Its original
        ' width is saved in Largeur and put back afterwards.
        Expor.Tableau.ColWidth(1) = 0
        Expor.Titre = "Liste des unités"
        Me.TabUnite.ColHidden(1) = True
        Expor.Excel()
        Expor.Tableau.ColWidth(1) = Largeur
        Me.TabUnite.ColHidden(1) = False
        Expor = Nothing
    End Sub

    Private Sub cmdPdf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPdf.Load

    End Sub
    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click
        Dim Expor As New clsFlexExport
        Expor.Tableau = Me.TabUnite
        Dim Largeur As Integer = Expor.Tableau.ColWidth(1)
        ' This mirrors the Excel export: column 1 is given zero width and hidden while the PDF is
        ' produced, and both are then restored.
        Expor.Tableau.ColWidth(1) = 0
        Expor.Titre = "Liste des unités"
        Me.TabUnite.ColHidden(1) = True
        Expor.Pdf()
        Expor.Tableau.ColWidth(1) = Largeur
        Me.TabUnite.ColHidden(1) = False
        Expor = Nothing
    End Sub

    Private Sub TabUnite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUnite.Click

    End Sub
End Class
