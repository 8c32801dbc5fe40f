' Lets the user maintain the CLIENT_TYPE table through the TabCLIENT_TYPE grid. The grid is loaded
' from the database on form load. Row 0 is the header row. Each data row holds the record ID in
' column 0 ("0" for rows not yet saved), the default marker in column 1 (an image plus Chr(160)
' text), the label in column 2 and the ID again in column 3. Adding, removing, relabelling and
' choosing the default only change the grid. CmdModifier_Click validates the rows, deletes the
' records no longer listed, then inserts or updates every row and closes the form with OK. The
' print, Excel and PDF buttons hide the marker column while clsFlexExport runs.
#Region "Imports"
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic

#End Region


Public Class frmCLIENT_TYPE_Gestion

#Region "Déclaration des variables"


#End Region

#Region "Private Sub"
    ''' <summary>
    ''' Ajouter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub CmdReferenceAjouter_Click(ByVal sender As Object) Handles CmdReferenceAjouter.Click
        ' The new row gets ID "0", which CmdModifier_Click treats as an INSERT. The cursor is then
        ' placed in the label column and editing starts at once.
        TabCLIENT_TYPE.Rows += 1
        TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 0) = "0"
        TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 1) = ""
        TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 2) = ""
        TabCLIENT_TYPE.Row = TabCLIENT_TYPE.Rows - 1
        TabCLIENT_TYPE.Col = 2
        TabCLIENT_TYPE.EditCell()
    End Sub

    ''' <summary>
    ''' Supprimer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub CmdReferenceSupprimer_Click(ByVal sender As Object) Handles CmdReferenceSupprimer.Click
        ' Row 0 is the header, so a value below 1 means no data row is selected.
        If TabCLIENT_TYPE.Row < 1 Then Return
        ' The default row is recognised by the Chr(160) text in column 1, not by its picture.
        If TabCLIENT_TYPE(TabCLIENT_TYPE.Row, 1) = Chr(160) Then
            MsgBox("Vous ne pouvez pas supprimer le type de client par défaut !", MsgBoxStyle.Critical)
            Exit Sub
        Else
            If MsgBox("Etes-vous sûr de vouloir supprimer ce type de client ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The whole row is selected before RemoveItem. The database record remains until the
            ' save builds its DELETE without this ID.
            TabCLIENT_TYPE.Col = 0
            TabCLIENT_TYPE.ColSel = TabCLIENT_TYPE.Cols - 1

            Dim lntR As Integer = TabCLIENT_TYPE.Row
            TabCLIENT_TYPE.RemoveItem(lntR)
        End If
    End Sub

    Private Sub frmConf_Taxe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        '-------------------> Ouverture de la base client
        Dim lclsDBClient As clsDatabase
        Dim lstrCode As String = ""
        ' The connection is opened with an empty code string, as in CmdModifier_Click.
        lclsDBClient = New clsDatabase(lstrCode)

        '-------------------> Chargement des types de clients trouvés
        lclsDBClient.SQL = "SELECT * FROM CLIENT_TYPE ORDER BY CLIENT_TYPE_Libelle"
        lclsDBClient.Reader()
        Do While lclsDBClient.Reader_Next
            ' The grid is appended to one row per record, in label order, below any rows already
            ' present.
            TabCLIENT_TYPE.Rows += 1
            TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 0) = lclsDBClient.Read("CLIENT_TYPE_ID")

            '-------------------> Vérifier si c'est le type de client par défaut
            If lclsDBClient.Read("CLIENT_TYPE_Defaut") = "1" Then
                ' The default record gets picture 0 of ImageList and the Chr(160) text that the
                ' delete guard and the save test.
                TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpPicture, TabCLIENT_TYPE.Rows - 1, 1, TabCLIENT_TYPE.Rows - 1, 1) = ImageList.Images(0)
                TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 1) = Chr(160)
            Else
                TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpPicture, TabCLIENT_TYPE.Rows - 1, 1, TabCLIENT_TYPE.Rows - 1, 1) = Nothing
                TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 1) = ""
            End If

            TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 2) = lclsDBClient.Read("CLIENT_TYPE_Libelle")
            ' Column 3 receives the same ID as column 0.
            TabCLIENT_TYPE(TabCLIENT_TYPE.Rows - 1, 3) = lclsDBClient.Read("CLIENT_TYPE_ID")
        Loop
        ' The reader is closed before Dispose releases the connection.
        lclsDBClient.Reader_Close()

        '-------------------> Destruction de la datasource
        lclsDBClient.Dispose()
        lclsDBClient = Nothing

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdTVA_Defaut_Click(ByVal sender As Object) Handles cmdTVA_Defaut.Click
        If TabCLIENT_TYPE.Row < 1 Then Return
        Cursor = Cursors.WaitCursor

        Dim lintR As Integer
        lintR = TabCLIENT_TYPE.Row
        TabCLIENT_TYPE.BeginInit()
        ' The picture and text are cleared in column 1 for every data row before the selected row
        ' is marked. As a result, at most one row carries the default when the save runs.
        TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpPicture, 1, 1, TabCLIENT_TYPE.Rows - 1, 1) = Nothing
        TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpText, 1, 1, TabCLIENT_TYPE.Rows - 1, 1) = ""
        TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpPicture, lintR, 1, lintR, 1) = ImageList.Images(0)
        TabCLIENT_TYPE.Cell(CellPropertySettings.flexcpText, lintR, 1, lintR, 1) = Chr(160)
        TabCLIENT_TYPE.EndInit()
        TabCLIENT_TYPE.Refresh()

        ' The selected row is set again after the batched BeginInit/EndInit update.
        TabCLIENT_TYPE.Row = lintR

        Cursor = Cursors.Default
    End Sub

    Private Sub CmdReferenceSupprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Load

    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        ' The form closes with Cancel and nothing is written, so all grid changes are lost.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub CmdModifier_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdModifier.Click
        Cursor = Cursors.WaitCursor

        Dim lintLigne As Integer
        Dim lstrCode As String = ""
        Dim lclsDB As New clsDatabase(lstrCode)
        Dim lstrSQL As String
        Dim lstrTypeID As String
        Dim lstrTypeLibelle As String
        Dim lstrDefault As String

        '-------------------> Vérifier les données
        For lintLigne = 1 To TabCLIENT_TYPE.Rows - 1
            ' An empty label stops the whole save before any SQL runs. The offending cell is
            ' opened for editing and the connection is released.
            If TabCLIENT_TYPE(lintLigne, 2) = "" Then
                MsgBox("Vous devez saisir un type de client !", MsgBoxStyle.Information)
                TabCLIENT_TYPE.Row = lintLigne
                TabCLIENT_TYPE.Col = 2

                TabCLIENT_TYPE.EditCell()

                lclsDB.Dispose()
                lclsDB = Nothing
                Cursor = Cursors.Default
                Exit Sub
            End If
        Next lintLigne

        '-------------------> Suppression de tous les enregistrements inexistants
        lstrSQL = "DELETE * " & _
                  "FROM CLIENT_TYPE " & _
                  "WHERE CLIENT_TYPE_ID<>0"

        ' Every stored ID still in the grid is excluded from the delete. For example, with IDs 3,
        ' 0 and 7 the statement becomes "… WHERE CLIENT_TYPE_ID<>0 AND CLIENT_TYPE_ID<>3 AND
        ' CLIENT_TYPE_ID<>7". Rows with ID 0 add nothing.
        For lintLigne = 1 To TabCLIENT_TYPE.Rows - 1
            If TabCLIENT_TYPE(lintLigne, 0) <> "0" Then

                lstrSQL = lstrSQL & " AND CLIENT_TYPE_ID<>" & Val(CStr(TabCLIENT_TYPE(lintLigne, 0)))
            End If
        Next lintLigne

        ' The DELETE must run before the inserts. Otherwise the newly inserted records, whose IDs
        ' are absent from the exclusion list, would be deleted with the removed ones.
        lclsDB.SQL = lstrSQL
        lclsDB.Execute()

        '-------------------> Mise à jour de tous les enregistrements
        For lintLigne = 1 To TabCLIENT_TYPE.Rows - 1
            lstrTypeID = TabCLIENT_TYPE(lintLigne, 0)
            ' Single quotes are doubled so the label fits inside the quoted SQL literal. For
            ' example, l'agence becomes l''agence.
            lstrTypeLibelle = Replace(TabCLIENT_TYPE(lintLigne, 2), "'", "''")

            ' Chr(160) in column 1 is saved as CLIENT_TYPE_Defaut=1, and any other text is saved
            ' as 0.
            If TabCLIENT_TYPE(lintLigne, 1) = Chr(160) Then
                lstrDefault = "1"
            Else
                lstrDefault = "0"
            End If

            ' An ID of "0" marks a row added in this session and produces an INSERT. Any other ID
            ' updates the existing record.
            If lstrTypeID = "0" Then
                lclsDB.SQL = "INSERT INTO CLIENT_TYPE " & _
                             "(CLIENT_TYPE_Libelle, CLIENT_TYPE_Defaut) " & _
                             "VALUES ('" & lstrTypeLibelle & "'," & lstrDefault & ")"
            Else
                lclsDB.SQL = "UPDATE CLIENT_TYPE " & _
                             "SET CLIENT_TYPE_Libelle='" & lstrTypeLibelle & "', " & _
                             "CLIENT_TYPE_Defaut=" & lstrDefault & " " & _
                             "WHERE CLIENT_TYPE_ID=" & Val(lstrTypeID)
            End If

            lclsDB.Execute()
        Next lintLigne

        '-------------------> Destruction de la datasource
        lclsDB.Dispose()
        lclsDB = Nothing

        Cursor = Cursors.Default
        ' OK is returned only after every row has been written.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub TabCLIENT_TYPE_AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs) Handles TabCLIENT_TYPE.AfterEdit
        If e.Col = 2 Then
            ' Labels longer than 50 characters are truncated after editing. For example, a
            ' 60-character entry keeps its first 50.
            If Len(TabCLIENT_TYPE(e.Row, e.Col)) > 50 Then
                TabCLIENT_TYPE(e.Row, e.Col) = Mid(TabCLIENT_TYPE(e.Row, e.Col), 1, 50)
            End If
        End If
    End Sub

    Private Sub cmdImprimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimer.Load

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click
        Dim lobjFlexExport As New clsFlexExport
        lobjFlexExport.Tableau = TabCLIENT_TYPE
        lobjFlexExport.Titre = "Liste des types de clients"

        ' The marker column is hidden only while printing and is shown again afterwards.
        TabCLIENT_TYPE.ColHidden(1) = True

        lobjFlexExport.Imprimer()
        TabCLIENT_TYPE.ColHidden(1) = False

        lobjFlexExport = Nothing
    End Sub

    Private Sub cmdExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Load

    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim lobjFlexExport As New clsFlexExport
        ' The current width of column 1 is saved so it can be restored after it is set to 0 for
        ' the export.
        Dim lintLargeur As Integer = TabCLIENT_TYPE.ColWidth(1)
        lobjFlexExport.Tableau = TabCLIENT_TYPE
        lobjFlexExport.Tableau.ColWidth(1) = 0
        lobjFlexExport.Titre = "Liste des types de clients"

        TabCLIENT_TYPE.ColHidden(1) = True

        lobjFlexExport.Excel()
        TabCLIENT_TYPE.ColHidden(1) = False
        TabCLIENT_TYPE.ColWidth(1) = lintLargeur

        lobjFlexExport = Nothing
    End Sub

    Private Sub cmdPdf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPdf.Load

    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim lobjFlexExport As New clsFlexExport
        Dim lintLargeur As Integer = TabCLIENT_TYPE.ColWidth(1)
        lobjFlexExport.Tableau = TabCLIENT_TYPE
        lobjFlexExport.Tableau.ColWidth(1) = 0
        lobjFlexExport.Titre = "Liste des types de clients"

        TabCLIENT_TYPE.ColHidden(1) = True

        lobjFlexExport.Pdf()
        ' The column is made visible again and its saved width is restored, so the grid returns to
        ' its state before the export.
        TabCLIENT_TYPE.ColHidden(1) = False
        TabCLIENT_TYPE.ColWidth(1) = lintLargeur

        lobjFlexExport = Nothing
    End Sub

    ''' <summary>
    ''' Ajouter chargement
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdReferenceAjouter_Load(sender As Object, e As EventArgs) Handles CmdReferenceAjouter.Load

    End Sub
#End Region
End Class
