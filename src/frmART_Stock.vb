' Lists stocked articles (ART_IsStock=1, ART_ACTIF=0) in the TabArt grid, each with its stock
' value, plus a grand total, and exports that grid to print, Excel or PDF. Init fills the filter
' combo, then calls Actualiser, which builds one query from the selected filter, fills the grid
' row by row and writes the summed value to lblSTOCK_Valeur. The export handlers read that label
' back as the value column's total, so they reflect the last refresh. Adding a stock entry on the
' selected row reloads the grid when its dialog returns OK.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Public Class frmART_Stock
    ''' <summary>
    ''' Column indexes shared by the fill loop, the exports and the stock entry handler; they must
    ''' match the grid's column layout.
    ''' </summary>
    Public Col_ART_ID As Integer = 0
    Public Col_ART_Reference As Integer = 1
    Public Col_ART_Nom As Integer = 2
    Public Col_ART_Stock_Alerte As Integer = 3
    Public Col_ART_Stock As Integer = 4
    Public Col_ART_Stock_Valeur As Integer = 5
    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        Actualiser()
    End Sub

    Private Sub Actualiser()
        ' Keeping one row leaves only the header, so each refresh replaces earlier data rows.
        TabArt.Rows = 1
        Dim SQL As String = ""
        Dim DB As New ClsDatabase(SQL)
        Dim Index As Integer
        Me.Cursor = Cursors.WaitCursor

        Dim Stock_Valeur As Decimal = 0
        ' PU_HT is the quantity-weighted average purchase price: entries of 10 at 2 and 30 at 4
        ' give (20 + 120) / 40 = 3.5. An article with no entries still appears through the LEFT
        ' JOIN, but its PU_HT is NULL.
        DB.SQL &= "SELECT ART.ART_ID, ART_Libelle, ART_Reference, ART_Stock, ART_Stock_Alerte, ART_IsStock_Alerte, SUM(ART_Stock_Entree_Prix_Achat_HT * ART_STOCK_ENTREE_Qte) / SUM(ART_STOCK_ENTREE_Qte) AS PU_HT "
        DB.SQL &= "FROM ART "
        DB.SQL &= "LEFT JOIN ART_STOCK_ENTREE ON (ART.ART_ID=ART_STOCK_ENTREE.ART_ID) "

        DB.SQL &= "WHERE ART_IsStock=1 "
        DB.SQL &= "AND ART_ACTIF=0 "
        ' Filter 0 adds no condition, 1 keeps articles whose alert is on and whose stock is at or
        ' below the alert level, and 2 keeps stock of zero or less.
        Select Case DirectCast(cmbFiltre.SelectedItem, ClsItem).ID
            Case 1
                DB.SQL &= "AND ART_IsStock_Alerte=1 "
                DB.SQL &= "AND ART_Stock_Alerte>=ART_Stock "
            Case 2
                DB.SQL &= "AND ART_Stock<=0 "
        End Select
        ' Every non-aggregated column is grouped so that each article gets its own average price.
        DB.SQL &= "GROUP BY ART.ART_ID, ART_Libelle, ART_Reference, ART_Stock, ART_Stock_Alerte, ART_IsStock_Alerte "
        DB.SQL &= "ORDER BY ART_Reference "
        DB.Reader()
        With TabArt
            .BeginInit()
            Do While DB.Reader_Next
                ' The current row count, read before adding a row, is the index of the new last
                ' row.
                Index = .Rows : .Rows += 1
                .Item(Index, Col_ART_ID) = DB.Read("ART_ID")
                .Item(Index, Col_ART_Reference) = DB.Read("ART_Reference")
                .Item(Index, Col_ART_Nom) = DB.Read("ART_Libelle")
                ' The alert cell stays empty when the article has no alert enabled.
                If DB.Read("ART_IsStock_Alerte") = 1 Then .Item(Index, Col_ART_Stock_Alerte) = DB.Read("ART_Stock_Alerte")
                .Item(Index, Col_ART_Stock) = DB.Read("ART_Stock")
                Try
                    If Not IsDBNull(DB.dbRead("PU_HT")) Then
                        ' The row value is stock times average price, e.g. 12 × 3.5 = 42, and the
                        ' same cell value is added to the total. A NULL price or any exception
                        ' gives 0 and leaves the total unchanged.
                        .Item(Index, Col_ART_Stock_Valeur) = FaireNombre(DB.Read("ART_Stock") * DB.Read("PU_HT"))
                        Stock_Valeur += .Item(Index, Col_ART_Stock_Valeur)

                    Else
                        .Item(Index, Col_ART_Stock_Valeur) = 0
                    End If
                Catch ex As Exception
                    .Item(Index, Col_ART_Stock_Valeur) = 0
                End Try
            Loop
            DB.Reader_Close()
            .EndInit()
            .AutoSizeCols(30)
            lblSTOCK_Valeur.Text = FormatNombre(Stock_Valeur)
        End With
        Me.Cursor = Cursors.Default
        DB.Dispose()
        DB = Nothing
    End Sub

    Public Sub Init(Optional SelectedIndex As Integer = 1)
        cmbFiltre.ValueMember = "ID"
        cmbFiltre.DisplayMember = "Libelle"
        cmbFiltre.Items.Add(New ClsItem("0", "Tous les articles"))
        cmbFiltre.Items.Add(New ClsItem("1", "Articles en stock alerte"))
        cmbFiltre.Items.Add(New ClsItem("2", "Article qui ne sont plus en stock"))
        cmbFiltre.SelectedIndex = SelectedIndex
        Actualiser()
    End Sub

    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click
        Dim EX As New clsFlexExport
        EX.Tableau = TabArt
        EX.Titre = "Stock en cours"
        EX.SousTitre = "Paramètre : " & DirectCast(cmbFiltre.SelectedItem, ClsItem).Libelle
        ' The total is parsed back from the formatted label, not recomputed from the grid.
        EX.Col_Total(Col_ART_Stock_Valeur) = FaireNombre(lblSTOCK_Valeur.Text)
        EX.Imprimer()
        EX = Nothing
    End Sub

    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        Dim EX As New clsFlexExport
        EX.Tableau = TabArt
        EX.Titre = "Stock en cours"
        EX.SousTitre = "Paramètre : " & DirectCast(cmbFiltre.SelectedItem, ClsItem).Libelle
        EX.Col_Total(Col_ART_Stock_Valeur) = FaireNombre(lblSTOCK_Valeur.Text)
        EX.Excel()
        EX = Nothing
    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        Dim EX As New clsFlexExport
        EX.Tableau = TabArt
        EX.Titre = "Stock en cours"
        EX.SousTitre = "Paramètre : " & DirectCast(cmbFiltre.SelectedItem, ClsItem).Libelle
        EX.Col_Total(Col_ART_Stock_Valeur) = FaireNombre(lblSTOCK_Valeur.Text)
        EX.Pdf()
        EX = Nothing
    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdCaract_Ajouter_Click(sender As Object) Handles cmdCaract_Ajouter.Click
        ' A row below 1 is the header or no selection, so there is no article to add stock to.
        If TabArt.Row < 1 Then Exit Sub

        Dim ART As New clsArt
        Dim ART_ID As String = TabArt.Item(TabArt.Row, Col_ART_ID)
        ' Only a confirmed entry triggers a refresh, so the stock and value shown include the new
        ' entry.
        If ART.ART_Stock_Entree_Ajouter(ART_ID).DialogResult = Windows.Forms.DialogResult.OK Then
            Actualiser()
        End If

        ART = Nothing
    End Sub

    Private Sub frmART_Stock_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdImprimerCA_Click(sender As Object)

    End Sub
End Class
