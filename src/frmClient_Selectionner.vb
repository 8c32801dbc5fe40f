Imports System.Data.OleDb
Imports System

''' <summary>
''' A client-picking dialog. Pressing Enter in the search box or clicking the search button builds a
''' query and calls ChargeTableau, which fills the TabClient grid. The query keeps rows whose
''' CLIENT_ACTIF is 0 and whose name, postcode, city, address, phone or mail contains the typed
''' text. The caller reads the outcome from DialogResult: OK after a data row is chosen, Cancel, or
''' Retry from the cmdTous button. ChargeTableau is public, so a caller can also fill the grid with
''' its own query.
''' </summary>
Public Class frmClient_Selectionner

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdSelectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner.Click, TabClient.DoubleClick
        ' Grid row 0 is the header, so nothing is chosen and the dialog stays open until a data
        ' row is selected.
        If TabClient.Row < 1 Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdTous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTous.Click
        Me.DialogResult = Windows.Forms.DialogResult.Retry
    End Sub


    Private Sub txtCLIENT_Rechercher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCLIENT_Rechercher.KeyDown
        ' Enter reuses the search button's handler and passes the text box as sender.
        If e.KeyCode = Keys.Enter Then cmdCLIENT_Rechercher_Click(sender)
    End Sub

    Private Sub cmdCLIENT_Rechercher_Click(ByVal sender As Object) Handles cmdCLIENT_Rechercher.Click
        ' An empty search leaves the current grid contents untouched.
        If txtCLIENT_Rechercher.Text = "" Then Exit Sub

        Dim SQL = "SELECT CLIENT_ID, CLIENT_Num, CLIENT_NOM, CLIENT_VILLE, CLIENT_MAIL, CLIENT_TEL FROM CLIENT "
        SQL = SQL + "WHERE CLIENT_ACTIF=0 "
        ' The text goes between % signs in every LIKE, so it may match anywhere in each column.
        SQL = SQL + "AND (CLIENT_Nom LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%' OR "
        SQL = SQL + "CLIENT_CP LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%' OR "
        SQL = SQL + "CLIENT_Ville LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%' OR "
        SQL = SQL + "CLIENT_Adresse LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%' OR "
        SQL = SQL + "CLIENT_Tel LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%' OR "
        SQL = SQL + "CLIENT_Mail LIKE '%" & txtCLIENT_Rechercher.TextSQL & "%') "
        SQL = SQL + "ORDER BY CLIENT_Num"
        ChargeTableau(SQL)
    End Sub
    Public Sub ChargeTableau(ByVal SQL As String)

        Dim db As ClsDatabase = New ClsDatabase("")
        Dim Row As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        db.SQL = SQL
        ' Going back to one row clears the previous results but keeps the header.
        TabClient.Rows = 1
        db.Reader()

        While db.Reader_Next
            Row += 1
            ' The grid grows before each write so the index exists; for example, three records
            ' leave Rows at 4.
            TabClient.Rows = Row + 1
            TabClient(Row, 0) = db.Read("CLIENT_ID")
            TabClient(Row, 1) = db.Read("CLIENT_Num")
            TabClient(Row, 2) = db.Read("CLIENT_Nom")
            TabClient(Row, 3) = db.Read("CLIENT_Ville")
        End While
        db.Reader_Close()
        TabClient.EndInit()

        db.Dispose()
        db = Nothing
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmClient_Selectionner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub cmdCLIENT_Rechercher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCLIENT_Rechercher.Load

    End Sub

    Private Sub cmdSelectionner_Load(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelectionner.Load

    End Sub

    Private Sub txtCLIENT_Rechercher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCLIENT_Rechercher.TextChanged

    End Sub

End Class
