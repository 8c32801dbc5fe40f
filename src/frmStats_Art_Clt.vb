''' <summary>
''' Lists, for one chosen article and date range, the clients who bought it, with the total quantity
''' sold across all of them. Picking an article through the cmdART link stores its ID in the link's
''' Tag. Actualiser then queries invoices and invoice lines, writes one grid row per client and sums
''' the quantities into lblQte. Column visibility is read from config.xml on Load, and the grid's
''' right-click menu toggles it and saves it back. The print, Excel and PDF buttons pass the grid
''' and a subtitle built from the current dates, article and total to clsFlexExport.
''' </summary>
Public Class frmStats_Art_Clt

    ''' <summary>
    ''' Column indexes in TabClient. Setting Rows to 1 keeps only row 0, so data rows start at index
    ''' 1.
    ''' </summary>
    Private Const Col_Client_ID = 0
    Private Const Col_Client_Num = 1
    Private Const Col_Client_Nom = 2
    Private Const Col_Client_Ville = 3
    Private Const Col_Client_Mail = 4
    Private Const Col_Client_Tel = 5

    ''' <summary>
    ''' The grid is refreshed only here, not when the dates or the article change.
    ''' </summary>
    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        Actualiser()
    End Sub

    Private Sub Actualiser()
        Dim I As Integer
        Dim SQL_Date1 As String, SQL_Date2 As String
        Dim Qte As Decimal

        ' Clearing comes before the checks, so invalid input leaves an empty grid and a zero total
        ' rather than stale results.
        TabClient.Rows = 1
        lblQte.Text = FormatNombre(0)

        ' A reversed date range, or a Tag of "0" for the article, ends here with the grid already
        ' cleared.
        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub
        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub
        If cmdART.Tag = "0" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim SQL As String = ""
        ' The database object starts with an empty query; the real statement is built through
        ' DB.SQL below.
        Dim DB As New ClsDatabase(SQL)

        SQL_Date1 = FormatDateSQL(cldDateDebut.Value)
        SQL_Date2 = FormatDateSQL(cldDateFin.Value)
        Qte = 0

        ' Grouping by client gives one row per client, and QTE_VENDUE is that client's sum for the
        ' article. For example, invoices of 3 and 5 units for one client give a single row with 8.
        DB.SQL = "SELECT FACT.CLIENT_ID, FACT.CLIENT_Nom, FACT.CLIENT_Num, CLIENT_Mail, CLIENT_Tel, CLIENT_Ville, SUM(QTE) AS QTE_VENDUE "
        DB.SQL += "FROM CLIENT, FACT, FACT_Detail "
        DB.SQL += "WHERE FACT.CLIENT_ID=CLIENT.CLIENT_ID "
        DB.SQL += "AND FACT_Detail.FACT_ID=FACT.FACT_ID "
        ' Tag holds the Art_ID set by cmdART_LinkClicked and is concatenated into the query text.
        DB.SQL += "AND FACT_Detail.ART_ID=" & cmdART.Tag & " "
        ' BETWEEN includes both end dates. FormatDateSQL output is wrapped in # delimiters here.
        DB.SQL += "AND FACT_DATE BETWEEN #" & SQL_Date1 & "# AND #" & SQL_Date2 & "# "
        DB.SQL += "GROUP BY FACT.CLIENT_ID,FACT.CLIENT_Nom,FACT.CLIENT_Num,CLIENT_Mail, CLIENT_Tel, CLIENT_Ville"

        DB.Reader()

        TabClient.BeginInit()
        Do While DB.Reader_Next = True
            ' Each record grows the grid by one row and fills the new last row.
            I = TabClient.Rows
            TabClient.Rows = I + 1
            TabClient(I, Col_Client_ID) = DB.Read("CLIENT_ID")
            TabClient(I, Col_Client_Num) = DB.Read("CLIENT_Num")
            TabClient(I, Col_Client_Nom) = DB.Read("CLIENT_Nom")
            TabClient(I, Col_Client_Ville) = DB.Read("CLIENT_Ville")
            TabClient(I, Col_Client_Mail) = DB.Read("CLIENT_Mail")
            TabClient(I, Col_Client_Tel) = DB.Read("CLIENT_Tel")
            ' This is the grand total over all clients. For example, clients with 8 and 2 units
            ' give 10 in lblQte.
            Qte += DB.Read("QTE_VENDUE")
        Loop

        ' The reader is closed before the grid init ends and before DB is disposed.
        DB.Reader_Close()
        TabClient.EndInit()
        TabClient.Refresh()

        DB.Dispose()
        DB = Nothing

        lblQte.Text = FormatNombre(Qte)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmStats_Evolution_CA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DateFin As Date

        ' The default range is the current month: from the first day to the day before the first
        ' of next month. In February of a non-leap year, March 1 minus one day gives February 28.
        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        DateFin = New Date(Now.Year, Now.Month, 1)
        DateFin = DateAdd(DateInterval.Month, 1, DateFin)
        DateFin = DateAdd(DateInterval.Day, -1, DateFin)
        cldDateFin.Value = DateFin

        lblQte.Text = FormatNombre(0)

        'On récupère l'affichage des colonnes dans le fichier config.xml
        Dim ConfigXML As New ClsConfigXML
        ' A column is shown and its menu item checked only when the stored value is exactly "1".
        ' Any other value hides the column and unchecks the item.
        If ConfigXML.GetValue("COL_CLIENT", "Col_Client_Num") = "1" Then TabClient.ColHidden(Col_Client_Num) = False : mnuCLIENT_Num.Checked = True Else TabClient.ColHidden(Col_Client_Num) = True : mnuCLIENT_Num.Checked = False
        If ConfigXML.GetValue("COL_CLIENT", "Col_Client_Nom") = "1" Then TabClient.ColHidden(Col_Client_Nom) = False : mnuCLIENT_Nom.Checked = True Else TabClient.ColHidden(Col_Client_Nom) = True : mnuCLIENT_Nom.Checked = False
        If ConfigXML.GetValue("COL_CLIENT", "Col_Client_Ville") = "1" Then TabClient.ColHidden(Col_Client_Ville) = False : mnuCLIENT_Ville.Checked = True Else TabClient.ColHidden(Col_Client_Ville) = True : mnuCLIENT_Ville.Checked = False
        If ConfigXML.GetValue("COL_CLIENT", "Col_Client_Mail") = "1" Then TabClient.ColHidden(Col_Client_Mail) = False : mnuCLIENT_Mail.Checked = True Else TabClient.ColHidden(Col_Client_Mail) = True : mnuCLIENT_Mail.Checked = False
        If ConfigXML.GetValue("COL_CLIENT", "Col_Client_Tel") = "1" Then TabClient.ColHidden(Col_Client_Tel) = False : mnuCLIENT_Tel.Checked = True Else TabClient.ColHidden(Col_Client_Tel) = True : mnuCLIENT_Tel.Checked = False
        ConfigXML = Nothing

        ' Columns are resized after visibility is set, so hidden columns are settled first.
        TabClient.AutoSizeCols(30)
    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The export title and subtitle use the current date pickers but the lblQte text from the last
    ''' refresh. They can disagree if the dates changed without a refresh.
    ''' </summary>
    Private Sub cmdImprimerCA_Click(ByVal sender As System.Object) Handles cmdImprimerCA.Click
        Dim Flex As New clsFlexExport
        Flex.Tableau = TabClient
        Flex.Titre = Me.Text
        Flex.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Flex.SousTitre += vbNewLine & "Article : " & cmdART.Text
        Flex.SousTitre += vbNewLine & "Quantité vendue : " & lblQte.Text

        Flex.Imprimer()
        Flex = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim Flex As New clsFlexExport
        Flex.Tableau = TabClient
        Flex.Titre = Me.Text
        Flex.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Flex.SousTitre += vbNewLine & "Article : " & cmdART.Text
        Flex.SousTitre += vbNewLine & "Quantité vendue : " & lblQte.Text
        Flex.Excel()
        Flex = Nothing
    End Sub


    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click
        Dim Flex As New clsFlexExport
        Flex.Tableau = TabClient
        Flex.Titre = Me.Text
        Flex.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Flex.SousTitre += vbNewLine & "Article : " & cmdART.Text
        Flex.SousTitre += vbNewLine & "Quantité vendue : " & lblQte.Text
        Flex.Pdf()
        Flex = Nothing
    End Sub

    ''' <summary>
    ''' A single handler serves all five menu items. It flips Checked itself, then chooses the
    ''' column by the item's Text, so those texts must match the strings below exactly.
    ''' </summary>
    Private Sub mnuCLIENT_Num_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCLIENT_Num.Click, mnuCLIENT_Nom.Click, mnuCLIENT_Ville.Click, mnuCLIENT_Mail.Click, mnuCLIENT_Tel.Click
        Dim Item As System.Windows.Forms.MenuItem = CType(sender, System.Windows.Forms.MenuItem)
        Dim ConfigXML As New ClsConfigXML
        If Item.Checked = False Then
            Item.Checked = True
        Else
            Item.Checked = False
        End If

        ' An item whose text matches none of these strings only toggles its check mark. Neither
        ' the grid nor the config changes.
        If Item.Text = "Numéro" Then
            TabClient.ColHidden(Col_Client_Num) = IIf(Item.Checked = True, False, True)
            ' The setting is saved at once, so the next Load restores this visibility.
            ConfigXML.SetValue("COL_CLIENT", "Col_Client_Num", IIf(Item.Checked = True, "1", "0"))
        ElseIf Item.Text = "Nom" Then
            TabClient.ColHidden(Col_Client_Nom) = IIf(Item.Checked = True, False, True)
            ConfigXML.SetValue("COL_CLIENT", "Col_Client_Nom", IIf(Item.Checked = True, "1", "0"))
        ElseIf Item.Text = "Ville" Then
            TabClient.ColHidden(Col_Client_Ville) = IIf(Item.Checked = True, False, True)
            ConfigXML.SetValue("COL_CLIENT", "Col_Client_Ville", IIf(Item.Checked = True, "1", "0"))
        ElseIf Item.Text = "E-Mail" Then
            TabClient.ColHidden(Col_Client_Mail) = IIf(Item.Checked = True, False, True)
            ConfigXML.SetValue("COL_CLIENT", "Col_Client_Mail", IIf(Item.Checked = True, "1", "0"))
        ElseIf Item.Text = "Téléphone" Then
            TabClient.ColHidden(Col_Client_Tel) = IIf(Item.Checked = True, False, True)
            ConfigXML.SetValue("COL_CLIENT", "Col_Client_Tel", IIf(Item.Checked = True, "1", "0"))
        End If
        TabClient.AutoSizeCols(30)
        ConfigXML = Nothing
    End Sub

    Private Sub TabClient_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabClient.MouseUp
        ' Only a right click opens the column menu, placed at the mouse position within the grid.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mnuCLIENT_Col.Show(sender, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub

    Private Sub cmdART_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdART.LinkClicked
        Dim Art As New clsArt

        ' Tag and Text change only when the selection succeeds, so cancelling keeps the previous
        ' article. The grid stays as it was until Actualiser runs.
        If Art.Selectionner(False) = True Then
            cmdART.Tag = Art.Art.Art_ID
            cmdART.Text = Art.Art.Art_Reference & " : " & Art.Art.Art_Libelle
        End If
        Art = Nothing
    End Sub
End Class
