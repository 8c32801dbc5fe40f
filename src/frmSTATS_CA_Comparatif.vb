' Builds a month-by-month comparison of sales against charges for a chosen period and the same
' months one year earlier, shown both in the TabCA grid and in the Chart control. Actualiser
' drives everything: it normalises the two date pickers to whole months and creates one sData slot
' per month. It then runs four grouped SQL queries (sales and charges, period N and N-1) that fill
' those slots by matching dates. Finally it writes the grid rows, a total row and the chart
' series. The remaining handlers pass the grid or the chart to shared export helpers.
Option Explicit On

Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

Public Class frmSTATS_CA_Comparatif
    ''' <summary>
    ''' One month slot; the N fields hold that month's amounts, the N1 fields hold the same calendar
    ''' month one year earlier.
    ''' </summary>
    Private Structure sData
        Dim Libelle As String
        Dim Libelle_Chart As String
        Dim Date_Reference As Date
        Dim Charge_N As Decimal
        Dim Charge_N1 As Decimal
        Dim Produit_N As Decimal
        Dim Produit_N1 As Decimal
    End Structure

    ''' <summary>
    ''' Column indices into TabCA, with each N-1 column placed just before its N counterpart;
    ''' Actualiser writes cells through these, so reordering grid columns means changing them here.
    ''' </summary>
    Private ColLibelle As Integer = 0
    Private ColProduit_N1 As Integer = 1
    Private ColProduit_N As Integer = 2
    Private ColCharge_N1 As Integer = 3
    Private ColCharge_N As Integer = 4
    Private ColResultat_N1 As Integer = 5
    Private ColResultat_N As Integer = 6
    Private ColEcart As Integer = 7

    Private Sub frmSTATS_CA_Comparatif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cldDATE_Debut.Value = New Date(Now.Year(), 1, 1)
        ' The end picker is set to 1 December; Actualiser stretches it to the last day of that
        ' month before querying, so the default covers January to December of the current year.
        cldDATE_Fin.Value = New Date(Now.Year(), 12, 1)

        Actualiser()
    End Sub

    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        Actualiser()
    End Sub

    Private Sub Actualiser()
        Dim sReq As String
        Dim sSQL As String
        Dim DateTEMP As Date

        Dim i As Integer
        Dim iRow As Integer
        Dim j As Integer
        Dim ValMax As Decimal
        Dim ValMin As Decimal

        Dim Total As sData

        Dim Datas() As sData

        ' Clearing happens before validation, so an invalid range leaves an empty grid and chart
        ' instead of stale figures.
        TabCA.Rows = 1
        Chart.ChartArea.AxisX.ValueLabels.Clear()
        Chart.ChartGroups(0).ChartData(0).PointData.Clear()
        Chart.ChartGroups(0).ChartData(1).PointData.Clear()
        Chart.ChartGroups(1).ChartData(0).PointData.Clear()
        Chart.ChartGroups(1).ChartData(1).PointData.Clear()

        If cldDATE_Debut.Value > cldDATE_Fin.Value Then
            Exit Sub
        End If
        ' Months are counted inclusively, e.g. January 2023 to December 2024 gives DateDiff 23,
        ' plus 1, so 24 periods.
        If DateDiff(DateInterval.Month, cldDATE_Debut.Value, cldDATE_Fin.Value) + 1 > 65 Then
            MsgBox("Vous ne pouvez pas afficher plus de 65 périodes")
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Snap the range to whole months, e.g. an end of 15 March becomes 1 March, then 1 April,
        ' then minus one day, 31 March, so BETWEEN covers the whole last month.
        cldDATE_Debut.Value = New Date(cldDATE_Debut.Value.Year(), cldDATE_Debut.Value.Month(), 1) 'Premier jour du mois
        cldDATE_Fin.Value = New Date(cldDATE_Fin.Value.Year(), cldDATE_Fin.Value.Month(), 1) 'Premier jour du mois
        cldDATE_Fin.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, cldDATE_Fin.Value)) 'Dernier Jour du mois

        'Déclaration de la classe Database pour effectuer la requete SQL
        Dim dbs As ClsDatabase = New ClsDatabase("")

        'Déclaration des variables generales
        sSQL = ""
        sReq = ""
        DateTEMP = Now() 'Initialisation

        'Déclaration des variable d'index
        i = 0
        iRow = 0
        j = 0

        ReDim Datas(-1)
        ValMax = 0
        ValMin = 0
        Total = New sData()


        ' The upper bound is the month difference, so the array length equals the inclusive month
        ' count checked above.
        ReDim Datas(DateDiff(DateInterval.Month, cldDATE_Debut.Value, cldDATE_Fin.Value))

        For j = 0 To Datas.Length - 1
            ' Each slot's reference is the first day of a month, which is what the query rows
            ' rebuild with their constant day 1, so the equality test in the read loops can match.
            Datas(j).Date_Reference = DateAdd(DateInterval.Month, j, cldDATE_Debut.Value)

            ' The grid label is the month name followed by "previous year/current year", e.g.
            ' March 2024 gives the month name then " 2023/2024".
            Datas(j).Libelle = Capitalise_Simple(Format(Datas(j).Date_Reference, "MMMM"))
            Datas(j).Libelle += " " + CStr(Datas(j).Date_Reference.Year() - 1)
            Datas(j).Libelle += "/" + CStr(Datas(j).Date_Reference.Year())

            ' The chart label is the abbreviated month over a second line such as "23/24", kept
            ' short for the X axis.
            Datas(j).Libelle_Chart = Format(Datas(j).Date_Reference, "MMM")
            Datas(j).Libelle_Chart += vbCrLf + Format(DateAdd(DateInterval.Year, -1, Datas(j).Date_Reference), "yy")
            Datas(j).Libelle_Chart += "/" + Format(Datas(j).Date_Reference, "yy")
        Next

        'Chiffre d'affaires de la période
        sSQL = FormatDateSQL(cldDATE_Debut.Value)
        sReq = FormatDateSQL(cldDATE_Fin.Value)

        ' Sales are summed from invoice footer lines of type TOTALHTNET, grouped by month and
        ' year; the constant 1 supplies the day so each row can be turned back into a
        ' first-of-month date.
        dbs.SQL = "SELECT SUM(FACT_PIED_Montant) AS FACT_PIED_Montant, (1) AS FACT_DATE_Day, MONTH(FACT_Date) AS FACT_DATE_Month, YEAR(FACT_Date) AS FACT_DATE_Year "
        dbs.SQL = dbs.SQL & "FROM FACT, FACT_PIED "
        dbs.SQL = dbs.SQL & "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        dbs.SQL = dbs.SQL & "AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
        dbs.SQL = dbs.SQL & "AND FACT_DATE BETWEEN #" + sSQL + "# AND #" & sReq & "# "
        dbs.SQL = dbs.SQL & "GROUP BY MONTH(FACT_Date), YEAR(FACT_Date) "

        dbs.Reader()

        ' Each row is placed by a linear search over the slots; a month with no invoices never
        ' returns a row and keeps its zero, and a null sum also leaves zero.
        While dbs.Reader_Next
            DateTEMP = New Date(CInt(dbs.Read("FACT_DATE_Year")), CInt(dbs.Read("FACT_DATE_Month")), CInt(dbs.Read("FACT_DATE_Day")))

            For j = 0 To Datas.Length - 1
                If Datas(j).Date_Reference = DateTEMP Then
                    If Not IsDBNull(dbs.dbRead.Item("FACT_PIED_Montant")) Then
                        Datas(j).Produit_N = CDec(dbs.dbRead("FACT_PIED_Montant"))
                    End If
                    Exit For
                End If
            Next
        End While
        dbs.Reader_Close()

        'Charges de la période (montant HT)
        dbs.SQL = "SELECT SUM(BaseHT) AS BaseHT, (1) AS FRS_FACT_Date_Day, MONTH(FRS_FACT_Date) AS FRS_FACT_Date_Month, YEAR(FRS_FACT_Date) AS FRS_FACT_Date_Year "
        dbs.SQL = dbs.SQL & "FROM FRS_FACT, FRS_FACT_Det "
        dbs.SQL = dbs.SQL & "WHERE FRS_FACT_Det.FRS_FACT_ID=FRS_FACT.FRS_FACT_ID "
        dbs.SQL = dbs.SQL & "AND FRS_FACT_Date BETWEEN #" + sSQL + "# AND #" & sReq & "# "
        dbs.SQL = dbs.SQL & "GROUP BY MONTH(FRS_FACT_Date), YEAR(FRS_FACT_Date) "

        dbs.Reader()

        While dbs.Reader_Next
            DateTEMP = New Date(CInt(dbs.Read("FRS_FACT_Date_Year")), CInt(dbs.Read("FRS_FACT_Date_Month")), CInt(dbs.Read("FRS_FACT_Date_Day")))

            For j = 0 To Datas.Length - 1
                If Datas(j).Date_Reference = DateTEMP Then
                    If Not IsDBNull(dbs.dbRead.Item("BaseHT")) Then
                        Datas(j).Charge_N = CDec(dbs.dbRead("BaseHT"))
                    End If
                    Exit For
                End If
            Next
        End While
        dbs.Reader_Close()

        'Chiffre d'affaires de la période N-1
        sSQL = FormatDateSQL(DateAdd(DateInterval.Year, -1, cldDATE_Debut.Value))
        sReq = FormatDateSQL(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(cldDATE_Fin.Value.Year() - 1, cldDATE_Fin.Value.Month(), 1))))

        dbs.SQL = "SELECT SUM(FACT_PIED_Montant) AS FACT_PIED_Montant, (1) AS FACT_DATE_Day, MONTH(FACT_Date) AS FACT_DATE_Month, YEAR(FACT_Date) AS FACT_DATE_Year "
        dbs.SQL = dbs.SQL & "FROM FACT, FACT_PIED "
        dbs.SQL = dbs.SQL & "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        dbs.SQL = dbs.SQL & "AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
        dbs.SQL = dbs.SQL & "AND FACT_DATE BETWEEN #" + sSQL + "# AND #" & sReq & "# "
        dbs.SQL = dbs.SQL & "GROUP BY MONTH(FACT_Date), YEAR(FACT_Date) "

        dbs.Reader()

        While dbs.Reader_Next
            ' One year is added to the row's year so a prior-year month lands in the slot of its
            ' current-year counterpart, e.g. a March 2023 row matches the March 2024 slot.
            DateTEMP = New Date(CInt(dbs.Read("FACT_DATE_Year") + 1), CInt(dbs.Read("FACT_DATE_Month")), CInt(dbs.Read("FACT_DATE_Day")))

            For j = 0 To Datas.Length - 1
                If Datas(j).Date_Reference = DateTEMP Then
                    If Not IsDBNull(dbs.dbRead("FACT_PIED_Montant")) Then
                        Datas(j).Produit_N1 = CDec(dbs.dbRead("FACT_PIED_Montant"))
                    End If
                    Exit For
                End If
            Next
        End While
        dbs.Reader_Close()

        'Charges de la période N-1
        dbs.SQL = "SELECT SUM(BaseHT) AS BaseHT, (1) AS FRS_FACT_Date_Day, MONTH(FRS_FACT_Date) AS FRS_FACT_Date_Month, YEAR(FRS_FACT_Date) AS FRS_FACT_Date_Year "
        dbs.SQL = dbs.SQL & "FROM FRS_FACT, FRS_FACT_Det "
        dbs.SQL = dbs.SQL & "WHERE FRS_FACT_Det.FRS_FACT_ID=FRS_FACT.FRS_FACT_ID "
        dbs.SQL = dbs.SQL & "AND FRS_FACT_Date BETWEEN #" + sSQL + "# AND #" & sReq & "# "
        dbs.SQL = dbs.SQL & "GROUP BY MONTH(FRS_FACT_Date), YEAR(FRS_FACT_Date) "

        dbs.Reader()

        While dbs.Reader_Next
            DateTEMP = New Date(CInt(dbs.Read("FRS_FACT_Date_Year") + 1), CInt(dbs.Read("FRS_FACT_Date_Month")), CInt(dbs.Read("FRS_FACT_Date_Day")))

            For j = 0 To Datas.Length - 1
                If Datas(j).Date_Reference = DateTEMP Then
                    If Not IsDBNull(dbs.dbRead.Item("BaseHT")) Then
                        Datas(j).Charge_N1 = CDec(dbs.dbRead("BaseHT"))
                    End If
                    Exit For
                End If
            Next
        End While
        dbs.Reader_Close()

        'Affichage
        TabCA.BeginUpdate()
        TabCA.Rows = 1
        iRow = 0
        For j = 0 To Datas.Length - 1
            ' The new row's index is taken before Rows is incremented, so it points at the row
            ' just added.
            iRow = TabCA.Rows
            TabCA.Rows += 1
            TabCA(iRow, ColLibelle) = Datas(j).Libelle
            TabCA(iRow, ColProduit_N1) = Datas(j).Produit_N1
            TabCA(iRow, ColProduit_N) = Datas(j).Produit_N
            TabCA(iRow, ColCharge_N1) = Datas(j).Charge_N1
            TabCA(iRow, ColCharge_N) = Datas(j).Charge_N
            ' Result is sales minus charges and the gap is result N minus result N-1, e.g.
            ' 1000-400=600 against 800-500=300 gives a gap of 300.
            TabCA(iRow, ColResultat_N1) = CDec(Datas(j).Produit_N1) - CDec(Datas(j).Charge_N1)
            TabCA(iRow, ColResultat_N) = CDec(Datas(j).Produit_N) - CDec(Datas(j).Charge_N)
            TabCA(iRow, ColEcart) = TabCA(iRow, ColResultat_N) - TabCA(iRow, ColResultat_N1)

            ' ValMin and ValMax start at 0, so the Y range always includes zero; the minimum drops
            ' below zero only when a negative amount appears.
            If Datas(j).Produit_N < ValMin Then ValMin = Datas(j).Produit_N
            If Datas(j).Produit_N1 < ValMin Then ValMin = Datas(j).Produit_N1
            If Datas(j).Charge_N < ValMin Then ValMin = Datas(j).Charge_N
            If Datas(j).Charge_N1 < ValMin Then ValMin = Datas(j).Charge_N1

            If Datas(j).Produit_N > ValMax Then ValMax = Datas(j).Produit_N
            If Datas(j).Produit_N1 > ValMax Then ValMax = Datas(j).Produit_N1
            If Datas(j).Charge_N > ValMax Then ValMax = Datas(j).Charge_N
            If Datas(j).Charge_N1 > ValMax Then ValMax = Datas(j).Charge_N1

            Total.Produit_N1 += Datas(j).Produit_N1
            Total.Produit_N += Datas(j).Produit_N
            Total.Charge_N1 += Datas(j).Charge_N1
            Total.Charge_N += Datas(j).Charge_N
        Next

        ' Adds 5% headroom above the highest bar, e.g. a peak of 20000 gives an axis maximum of
        ' 21000.
        ValMax *= 1.05

        ' Both Y axes get the same scale so the current-year and prior-year chart groups are drawn
        ' comparably.
        Chart.ChartArea.AxisY.SetMinMax(ValMin, ValMax)
        Chart.ChartArea.AxisY2.SetMinMax(ValMin, ValMax)

        ' X positions are the slot indices labelled with Libelle_Chart; group 1 carries the
        ' current year and group 0 the prior year, each with charges as series 0 and sales as
        ' series 1.
        For j = 0 To Datas.Length - 1
            Chart.ChartArea.AxisX.ValueLabels.Add(j, Datas(j).Libelle_Chart)
            Chart.ChartGroups(1).ChartData(0).PointData.Add(New PointF(CSng(j), CSng(Datas(j).Charge_N)))
            Chart.ChartGroups(1).ChartData(1).PointData.Add(New PointF(CSng(j), CSng(Datas(j).Produit_N)))

            Chart.ChartGroups(0).ChartData(0).PointData.Add(New PointF(CSng(j), CSng(Datas(j).Charge_N1)))
            Chart.ChartGroups(0).ChartData(1).PointData.Add(New PointF(CSng(j), CSng(Datas(j).Produit_N1)))
        Next

        'LIGNE DE TOTAL------------------------------------
        iRow = TabCA.Rows
        TabCA.Rows += 1

        TabCA(iRow, ColLibelle) = "Total"
        TabCA(iRow, ColProduit_N1) = Total.Produit_N1
        TabCA(iRow, ColProduit_N) = Total.Produit_N
        TabCA(iRow, ColCharge_N1) = Total.Charge_N1
        TabCA(iRow, ColCharge_N) = Total.Charge_N
        TabCA(iRow, ColResultat_N1) = CDec(Total.Produit_N1) - CDec(Total.Charge_N1)
        TabCA(iRow, ColResultat_N) = CDec(Total.Produit_N) - CDec(Total.Charge_N)
        TabCA(iRow, ColEcart) = TabCA(iRow, ColResultat_N) - TabCA(iRow, ColResultat_N1)

        For i = 0 To TabCA.Cols - 1
            TabCA.SetCellStyle(iRow, i, "TOTAL")
        Next

        TabCA.EndUpdate()

        TabCA.AutoSizeCols()
        TabCA.AutoSizeRows()

        ' The end picker is set back to the first of its month for display; the next refresh
        ' stretches it to the month's end again.
        cldDATE_Debut.Value = New Date(cldDATE_Debut.Value.Year(), cldDATE_Debut.Value.Month(), 1) 'Premier jour du mois
        cldDATE_Fin.Value = New Date(cldDATE_Fin.Value.Year(), cldDATE_Fin.Value.Month(), 1) 'Premier jour du mois

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The database object is only created after both early exits, so it is disposed here on
        ' the normal path.
        dbs.Dispose()
        dbs = Nothing
    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

#Region "Export Impression..."
    ''' <summary>
    ''' Prints the grid as currently filled, titled with the form caption and subtitled with the
    ''' month range from the pickers.
    ''' </summary>
    Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click
        'Déclaration de l'objet export
        Dim oFlexGridExport As clsFlexExport = New clsFlexExport()

        'Definit les propiétés de l'objet export
        oFlexGridExport.Tableau = TabCA
        oFlexGridExport.Titre = Me.Text
        oFlexGridExport.SousTitre = "De " + FormatMois(cldDATE_Debut.Value) + " à " + FormatMois(cldDATE_Fin.Value)

        oFlexGridExport.Imprimer()

        'Libère la mémoire
        oFlexGridExport = Nothing
    End Sub

    ''' <summary>
    ''' Same setup as printing, but sent to the Excel export.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        'Déclaration de l'objet export
        Dim oFlexGridExport As clsFlexExport = New clsFlexExport()

        'Definit les propiétés de l'objet export
        oFlexGridExport.Tableau = TabCA
        oFlexGridExport.Titre = Me.Text
        oFlexGridExport.SousTitre = "De " + FormatMois(cldDATE_Debut.Value) + " à " + FormatMois(cldDATE_Fin.Value)

        oFlexGridExport.Excel()

        'Libère la mémoire
        oFlexGridExport = Nothing
    End Sub

    ''' <summary>
    ''' Same setup as printing, but sent to the PDF export.
    ''' </summary>
    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        'Déclaration de l'objet export
        Dim oFlexGridExport As clsFlexExport = New clsFlexExport()

        'Definit les propiétés de l'objet export
        oFlexGridExport.Tableau = TabCA
        oFlexGridExport.Titre = Me.Text
        oFlexGridExport.SousTitre = "De " + FormatMois(cldDATE_Debut.Value) + " à " + FormatMois(cldDATE_Fin.Value)

        oFlexGridExport.Pdf()

        'Libère la mémoire
        oFlexGridExport = Nothing
    End Sub

    ''' <summary>
    ''' The chart menu items act on ctxGraph's SourceControl, the control the context menu was
    ''' opened on, cast to C1Chart.
    ''' </summary>
    Private Sub cmdCHART_Imprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCHART_Imprimer.Click
        Chart_Imprimer(CType(Me.ctxGraph.SourceControl, C1Chart))
    End Sub

    Private Sub cmdCHART_Pdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCHART_Pdf.Click
        Chart_PDF(CType(Me.ctxGraph.SourceControl, C1Chart))
    End Sub

    Private Sub cmdCHART_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCHART_Image.Click
        Chart_Image(CType(Me.ctxGraph.SourceControl, C1Chart))
    End Sub

    Private Sub cmdCHART_Zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCHART_Zoom.Click
        Chart_Zoom(CType(Me.ctxGraph.SourceControl, C1Chart))
    End Sub
#End Region
End Class
