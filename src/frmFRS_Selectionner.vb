' Lets the user pick a supplier from a grid and reports the choice through DialogResult. Typing
' text and pressing Enter or the search button builds a query, and ChargeTableau runs it and fills
' TabFRS. Double-clicking the grid or pressing Select gives OK only once a data row is current, so
' the caller can then read that row. The "all" button returns Retry and Cancel returns Cancel.
Imports C1.Win.C1FlexGrid

Public Class frmFRS_Selectionner

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdSelectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner.Click, TabFRS.DoubleClick
        ' Row 0 is the header, so a value below 1 means no supplier row is current and the dialog
        ' stays open.
        If TabFRS.Row < 1 Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdTous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTous.Click
        ' Retry is used only so the caller can tell this button apart from OK and Cancel.
        DialogResult = Windows.Forms.DialogResult.Retry
    End Sub

    Private Sub txtFRS_Rechercher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFRS_Rechercher.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter starts the same search as the button.
            cmdFRS_Rechercher_Click(sender)
        End If
    End Sub

    'liste seulement les fournisseurs concernés
    Private Sub cmdFRS_Rechercher_Click(ByVal sender As Object) Handles cmdFRS_Rechercher.Click
        Dim SQL As String
        ' Empty search text leaves the grid as it was.
        If txtFRS_Rechercher.Text = "" Then Exit Sub

        SQL = "SELECT FRS_ID, FRS_Num, FRS_NOM, FRS_VILLE, FRS_MAIL, FRS_TEL FROM FRS "
        ' Only rows whose FRS_ACTIF equals 0 are listed, and the text may match any of the six
        ' columns.
        SQL = SQL & "WHERE FRS_ACTIF=0 "
        SQL = SQL & "AND (FRS_Nom LIKE '%" & txtFRS_Rechercher.TextSQL & "%' OR "
        SQL = SQL & "FRS_CP LIKE '%" & txtFRS_Rechercher.TextSQL & "%' OR "
        SQL = SQL & "FRS_Ville LIKE '%" & txtFRS_Rechercher.TextSQL & "%' OR "
        SQL = SQL & "FRS_Adresse LIKE '%" & txtFRS_Rechercher.TextSQL & "%' OR "
        SQL = SQL & "FRS_Tel LIKE '%" & txtFRS_Rechercher.TextSQL & "%' OR "
        SQL = SQL & "FRS_Mail LIKE '%" & txtFRS_Rechercher.TextSQL & "%') "
        SQL = SQL & "ORDER BY FRS_Num"

        ChargeTableau(SQL)
    End Sub

    ''' <summary>
    ''' Public, so callers may pass their own query, but it must return FRS_ID, FRS_Num, FRS_Nom and
    ''' FRS_Ville.
    ''' </summary>
    Public Sub ChargeTableau(ByVal SQL As String)
        Dim Bdd As ClsDatabase
        Dim xLigne As Integer
        Dim a_DB_CHEMIN As String = ""

        Bdd = New ClsDatabase(a_DB_CHEMIN)
        xLigne = 0
        Cursor = Cursors.WaitCursor

        Bdd.SQL = SQL

        'Alimente le tableau (TabFRS)
        TabFRS.Rows = 1

        Try
            Bdd.Reader()
            Do While Bdd.Reader_Next()
                xLigne += 1
                ' The grid grows one row per record, so the third record sets xLigne to 3 and Rows
                ' to 4.
                TabFRS.Rows = xLigne + 1
                TabFRS(xLigne, 0) = Bdd.Read("FRS_ID")
                TabFRS(xLigne, 1) = Bdd.Read("FRS_Num")
                TabFRS(xLigne, 2) = Bdd.Read("FRS_Nom")
                TabFRS(xLigne, 3) = Bdd.Read("FRS_Ville")
            Loop
        Finally
            ' The nested Try still disposes the connection and restores the cursor if closing the
            ' reader throws.
            Try
                Bdd.Reader_Close()
            Finally
                Bdd.Dispose()
                Bdd = Nothing
                Cursor = Cursors.Default
            End Try
        End Try

        TabFRS.EndInit()
    End Sub

    Private Sub frmFRS_Selectionner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub cmdFRS_Rechercher22_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdSelectionner_Load(sender As Object, e As System.EventArgs) Handles cmdSelectionner.Load

    End Sub

End Class
