''' <summary>
''' Lists the stock entries of one article between two dates in the TabArt grid, shows their average
''' purchase price, and lets the user add, edit or delete entries or export the list. The chosen
''' article's ID lives in cmdART.Tag and its label in cmdART.Text, and every handler reads it from
''' there. Actualiser is the single place that rebuilds the grid and the average label. The add,
''' edit and delete handlers call it again only when their dialog or action reports success.
''' </summary>
Public Class frmART_Stock_Entree_Gestion
    ''' <summary>
    ''' Column indexes in TabArt, used both when filling rows and by the export and edit handlers to
    ''' find the ID and price columns.
    ''' </summary>
    Public Col_ART_Stock_Entree_ID As Integer = 0
    Public Col_ART_Stock_Entree_Date As Integer = 1
    Public Col_ART_Stock_Entree_Nom As Integer = 2
    Public Col_ART_Stock_Qte As Integer = 3
    Public Col_ART_Stock_Entree_Prix_Achat_HT As Integer = 4


    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        Me.Actualiser()
    End Sub

    Private Sub Actualiser()

        Dim Req As ClsDatabase
        Dim i As Integer
        Dim SDebut, SFin As String

        ' Keeping only the header row and resetting the label to zero means a rejected filter
        ' below still leaves an empty grid and a zero average.
        Me.TabArt.Rows = 1
        Me.lblPRIX_Moyen.Text = FormatNombre(0)


        ' Exits when the start date is after the end date or no article is chosen (Tag "0").
        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub
        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub
        If cmdART.Tag = "0" Then Exit Sub


        Dim V_PRIX_HT As Decimal
        Req = New ClsDatabase("")

        Me.Cursor = Cursors.WaitCursor

        SDebut = FormatDateSQL(Me.cldDateDebut.Value)
        SFin = FormatDateSQL(Me.cldDateFin.Value)

        V_PRIX_HT = 0


        Req.SQL = "SELECT * "
        Req.SQL = Req.SQL + "FROM ART_STOCK_ENTREE "
        ' Dates pass through FormatDateSQL inside # delimiters, and the article ID is concatenated
        ' straight from cmdART.Tag.
        Req.SQL = Req.SQL + "WHERE ART_STOCK_ENTREE_Date BETWEEN #" & SDebut & "# AND #" & SFin & "# "
        Req.SQL = Req.SQL & ("AND ART_ID=" & cmdART.Tag & " ")
        Req.SQL = Req.SQL + "ORDER BY ART_STOCK_ENTREE_Date"


        Req.Reader()
        Me.TabArt.BeginInit()
        Do While Req.Reader_Next
            ' i is taken before the increment, so it is the index of the newly added row; the
            ' first record lands in row 1, under the header.
            i = Me.TabArt.Rows
            Me.TabArt.Rows += 1

            Me.TabArt.Item(i, Col_ART_Stock_Entree_ID) = Req.Read("ART_STOCK_ENTREE_ID")
            Me.TabArt.Item(i, Col_ART_Stock_Entree_Date) = Req.Read("ART_STOCK_ENTREE_Date")
            Me.TabArt.Item(i, Col_ART_Stock_Entree_Nom) = Req.Read("ART_Stock_Entree_Nom")
            Me.TabArt.Item(i, Col_ART_Stock_Entree_Prix_Achat_HT) = Req.Read("ART_Stock_Entree_Prix_Achat_HT")
            Me.TabArt.Item(i, Col_ART_Stock_Qte) = Req.Read("ART_STOCK_ENTREE_Qte")

            ' Sums the purchase price per entry, not multiplied by quantity.
            V_PRIX_HT = V_PRIX_HT + Req.Read("ART_Stock_Entree_Prix_Achat_HT")
        Loop

        Req.Reader_Close()
        Me.TabArt.EndInit()
        Me.TabArt.AutoSizeCols(30)

        ' The average is the sum divided by the data rows (Rows minus the header); prices 10 and
        ' 20 give 15. The guard avoids dividing by zero when nothing matched.
        If TabArt.Rows > 1 Then Me.lblPRIX_Moyen.Text = FormatNombre(V_PRIX_HT / (TabArt.Rows - 1))

        Me.Cursor = Cursors.Default

        Req.Dispose()
        Req = Nothing

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DateTemp As Date

        ' The default range is the current calendar month: the first day, then plus one month
        ' minus one day gives the last day, e.g. the 30th in a 30-day month.
        Me.cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        DateTemp = New Date(Now.Year, Now.Month, 1)
        DateTemp = DateAdd(DateInterval.Month, 1, DateTemp)
        DateTemp = DateAdd(DateInterval.Day, -1, DateTemp)
        Me.cldDateFin.Value = DateTemp


        ' Opens the article picker before the first load; if it is cancelled the Tag is unchanged
        ' and Actualiser may stop at its Tag check.
        cmdART_LinkClicked(sender, New System.Windows.Forms.LinkLabelLinkClickedEventArgs(Nothing))

        Me.Actualiser()
    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The export receives the grid, a title and a subtitle with the range and article. The price
    ''' column's total is the average read back from the label through FaireNombre. The Excel and
    ''' Pdf handlers differ only in their final call.
    ''' </summary>
    Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click
        Dim F As clsFlexExport


        F = New clsFlexExport
        F.Tableau = Me.TabArt
        F.Titre = "Liste des entrées de stock"
        F.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value) & vbCrLf
        F.SousTitre += "Article " & Me.cmdART.Text
        F.Col_Total(Me.Col_ART_Stock_Entree_Prix_Achat_HT) = FaireNombre(Me.lblPRIX_Moyen.Text)
        F.Imprimer()
        F = Nothing

    End Sub


    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim F As clsFlexExport


        F = New clsFlexExport
        F.Tableau = Me.TabArt
        F.Titre = "Liste des entrées de stock"
        F.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value) & vbCrLf
        F.SousTitre += "Article " & Me.cmdART.Text
        F.Col_Total(Me.Col_ART_Stock_Entree_Prix_Achat_HT) = FaireNombre(Me.lblPRIX_Moyen.Text)
        F.Excel()
        F = Nothing

    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim F As clsFlexExport


        F = New clsFlexExport
        F.Tableau = Me.TabArt
        F.Titre = "Liste des entrées de stock"
        F.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value) & vbCrLf
        F.SousTitre += "Article " & Me.cmdART.Text
        F.Col_Total(Me.Col_ART_Stock_Entree_Prix_Achat_HT) = FaireNombre(Me.lblPRIX_Moyen.Text)
        F.Pdf()
        F = Nothing

    End Sub


    Private Sub cmdCaract_Ajouter_Click(ByVal sender As Object) Handles cmdCaract_Ajouter.Click
        Dim A As clsArt
        Dim F As clsArt.sART_Stock_Entree

        A = New clsArt

        ' With no article chosen, the user must pick one first; cancelling aborts the addition.
        If Me.cmdART.Tag = "" Or Me.cmdART.Tag = "0" Then
            If A.Selectionner(True) Then
                Me.cmdART.Tag = A.Art.Art_ID
                Me.cmdART.Text = A.Art.Art_Reference & " : " & A.Art.Art_Libelle
            Else
                Exit Sub
            End If
        End If

        F = A.ART_Stock_Entree_Ajouter(CStr(Me.cmdART.Tag))
        ' The grid is refreshed only when the entry dialog closes with OK.
        If F.DialogResult = Windows.Forms.DialogResult.OK Then Me.Actualiser()

        A = Nothing
    End Sub

    Private Sub cmdCaract_Modifier_Click(ByVal sender As Object) Handles cmdCaract_Modifier.Click
        Dim A As clsArt
        Dim F As clsArt.sART_Stock_Entree


        ' Row below 1 means the header or no selection. The entry ID is read from the selected
        ' row's ID column.
        If Me.TabArt.Row < 1 Then Exit Sub

        A = New clsArt
        F = A.ART_Stock_Entree_Modifier(CStr(Me.TabArt.Item(Me.TabArt.Row, Me.Col_ART_Stock_Entree_ID)))
        If F.DialogResult = Windows.Forms.DialogResult.OK Then Me.Actualiser()


        A = Nothing
    End Sub

    Private Sub cmdCaract_Supprimer_Click(ByVal sender As Object) Handles cmdCaract_Supprimer.Click
        Dim A As clsArt

        If Me.TabArt.Row < 1 Then Exit Sub

        A = New clsArt
        ' The grid is refreshed only when the deletion returns True.
        If A.ART_Stock_Entree_Supprimer(CStr(Me.TabArt.Item(Me.TabArt.Row, Me.Col_ART_Stock_Entree_ID)), True) Then Me.Actualiser()
        A = Nothing
    End Sub

    Private Sub TabArt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabArt.DoubleClick
        ' Double-clicking a row goes through the same path as the Modifier button.
        cmdCaract_Modifier_Click(sender)
    End Sub

    Private Sub cmdART_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdART.LinkClicked
        Dim A As clsArt

        A = New clsArt
        ' Tag and Text change only on a successful selection; otherwise the previous article stays
        ' in place.
        If A.Selectionner(True) Then
            Me.cmdART.Tag = A.Art.Art_ID
            Me.cmdART.Text = A.Art.Art_Reference & " : " & A.Art.Art_Libelle
        End If

        A = Nothing
    End Sub

End Class
