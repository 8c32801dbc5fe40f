''' <summary>
''' Compares, period by period over a chosen date range, the summed 'TOTALHTNET' amounts from
''' FACT/FACT_PIED (Produit) with the summed BaseHT from FRS_FACT/FRS_FACT_Det (Charge), either per
''' day or per calendar month. Actualiser builds one bucket per period, fills the buckets from two
''' grouped queries, then writes one grid row and two chart points per bucket, plus totals and
''' averages. The form's Load event sets the current month as the default range and calls
''' Actualiser, and the refresh button calls it again. The export buttons hand TabCA to
''' clsFlexExport, and the chart menu items pass the chart that opened ctxGraph to shared helpers.
''' </summary>
Public Class frmStats_Evolution_CA
    ''' <summary>
    ''' One bucket per displayed period. Charge and Produit start at 0, so a period with no matching
    ''' query row shows zero rather than being left out.
    ''' </summary>
    Private Structure sData
        Dim Libelle As String
        Dim Date_Reference As Date
        Dim Charge As Decimal
        Dim Produit As Decimal
    End Structure

    Private Sub cmdActualiser_Load(sender As Object, e As EventArgs) Handles cmdActualiser.Load
    End Sub

    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        Actualiser()
    End Sub

    ''' <summary>
    ''' Clears the grid down to its header row, the labels and both chart series before any
    ''' validation, so a rejected range leaves an empty display instead of stale figures.
    ''' </summary>
    Private Sub Actualiser()
        Dim SousTotalCharge As Decimal = 0
        Dim SousTotalProduit As Decimal = 0
        Dim TotalResultat As Decimal = 0

        Me.TabCA.Rows = 1

        Me.lblAVG_Charge.Text = ""
        Me.lblAVG_Produit.Text = ""
        Me.lblAVG_Resultat.Text = ""
        Me.lblTOTAL_Charge.Text = ""
        Me.lblTOTAL_Produit.Text = ""
        Me.lblTOTAL_Resultat.Text = ""

        Me.Chart.ChartArea.AxisX.ValueLabels.Clear()
        Me.Chart.ChartGroups(0).ChartData(0).PointData.Clear()
        Me.Chart.ChartGroups(0).ChartData(1).PointData.Clear()

        ' A reversed range exits silently, before the wait cursor is set and before any database
        ' object exists.
        If Me.cldDateDebut.Value > Me.cldDateFin.Value Then Exit Sub

        If Me.cmbPeriodicite.SelectedItem = "Journalier" Then
            ' The period count is inclusive. The 1st to the 31st gives 30 + 1 = 31 days. In
            ' monthly mode, DateDiff counts month boundaries, so the 31st of one month to the 1st
            ' of the month after next gives 2 + 1 = 3 months.
            If DateDiff(DateInterval.Day, Me.cldDateDebut.Value, Me.cldDateFin.Value) + 1 > 65 Then
                MsgBox("Vous ne pouvez pas afficher plus de 65 périodes")
                Exit Sub
            End If
        Else
            If DateDiff(DateInterval.Month, Me.cldDateDebut.Value, Me.cldDateFin.Value) + 1 > 65 Then
                MsgBox("Vous ne pouvez pas afficher plus de 65 périodes")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Created only after validation, so the early exits above have nothing to dispose.
        Dim db As New ClsDatabase("")
        Dim DateDebut As String = FormatDateSQL(Me.cldDateDebut.Value)
        Dim DateFin As String = FormatDateSQL(Me.cldDateFin.Value)

        Dim DateRef As Date = Now
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim Data() As sData = {}

        If Me.cmbPeriodicite.SelectedItem = "Journalier" Then

            ' ReDim takes an upper bound, so the array holds DateDiff + 1 buckets, the same count
            ' checked against 65. The same start and end date gives one bucket.
            ReDim Data(DateDiff(DateInterval.Day, Me.cldDateDebut.Value, Me.cldDateFin.Value))
            For j = 0 To Data.Length - 1
                Data(j).Date_Reference = DateAdd(DateInterval.Day, j, Me.cldDateDebut.Value)
                Data(j).Libelle = FormatDate(Data(j).Date_Reference)
            Next

        Else

            ReDim Data(DateDiff(DateInterval.Month, Me.cldDateDebut.Value, Me.cldDateFin.Value))
            For j = 0 To Data.Length - 1
                ' Monthly buckets are anchored on the 1st of the start month, so they match the
                ' dates rebuilt from the query rows, whose day is always 1 in this mode.
                Data(j).Date_Reference = DateAdd(DateInterval.Month, j, New Date(Me.cldDateDebut.Value.Year, Me.cldDateDebut.Value.Month, 1))
                Data(j).Libelle = Format(Data(j).Date_Reference, "MMMM yyyy")
            Next

        End If

        'PRODUITS
        If Me.cmbPeriodicite.SelectedItem = "Journalier" Then

            db.SQL = "SELECT SUM(FACT_PIED_Montant) AS FACT_PIED_Montant, DAY(FACT_Date) AS FACT_DATE_Day, MONTH(FACT_Date) AS FACT_DATE_Month, YEAR(FACT_Date) AS FACT_DATE_Year "
            db.SQL &= "FROM FACT, FACT_PIED "
            db.SQL &= "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
            db.SQL &= "AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
            db.SQL &= "AND FACT_DATE BETWEEN #" & DateDebut & "# AND #" & DateFin & "# "
            db.SQL &= "GROUP BY DAY(FACT_Date), MONTH(FACT_Date), YEAR(FACT_Date) "

        Else

            db.SQL = "SELECT SUM(FACT_PIED_Montant) AS FACT_PIED_Montant, (1) AS FACT_DATE_Day, MONTH(FACT_Date) AS FACT_DATE_Month, YEAR(FACT_Date) AS FACT_DATE_Year "
            db.SQL &= "FROM FACT, FACT_PIED "
            db.SQL &= "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
            db.SQL &= "AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
            db.SQL &= "AND FACT_DATE BETWEEN #" & DateDebut & "# AND #" & DateFin & "# "
            db.SQL &= "GROUP BY MONTH(FACT_Date), YEAR(FACT_Date) "

        End If

        db.Reader()
        While db.Reader_Next
            ' Each grouped row becomes a date that is searched for linearly among the buckets. A
            ' row matching no bucket adds nothing, either to a bucket or to the total.
            DateRef = New Date(db.Read("FACT_DATE_Year"), db.Read("FACT_DATE_Month"), db.Read("FACT_DATE_Day"))
            For j = 0 To Data.Length - 1
                With Data(j)
                    If .Date_Reference = DateRef Then
                        ' A NULL sum leaves the bucket at 0 and the subtotal unchanged.
                        If Not IsDBNull(db.dbRead("FACT_PIED_Montant")) Then
                            .Produit = db.dbRead("FACT_PIED_Montant")
                            SousTotalProduit += db.dbRead("FACT_PIED_Montant")
                        End If
                        ' Stops at the first matching bucket, so each row feeds at most one
                        ' period.
                        Exit For
                    End If
                End With
            Next
        End While
        db.Reader_Close()

        'CHARGES
        If Me.cmbPeriodicite.SelectedItem = "Journalier" Then

            db.SQL = "SELECT SUM(BaseHT) AS BaseHT, DAY(FRS_FACT_Date) AS FRS_FACT_Date_Day, MONTH(FRS_FACT_Date) AS FRS_FACT_Date_Month, YEAR(FRS_FACT_Date) AS FRS_FACT_Date_Year "
            db.SQL &= "FROM FRS_FACT, FRS_FACT_Det "
            db.SQL &= "WHERE FRS_FACT_Det.FRS_FACT_ID=FRS_FACT.FRS_FACT_ID "
            db.SQL &= "AND FRS_FACT_Date BETWEEN #" & DateDebut & "# AND #" & DateFin & "# "
            db.SQL &= "GROUP BY DAY(FRS_FACT_Date), MONTH(FRS_FACT_Date), YEAR(FRS_FACT_Date) "

        Else

            db.SQL = "SELECT SUM(BaseHT) AS BaseHT, (1) AS FRS_FACT_Date_Day, MONTH(FRS_FACT_Date) AS FRS_FACT_Date_Month, YEAR(FRS_FACT_Date) AS FRS_FACT_Date_Year "
            db.SQL &= "FROM FRS_FACT, FRS_FACT_Det "
            db.SQL &= "WHERE FRS_FACT_Det.FRS_FACT_ID=FRS_FACT.FRS_FACT_ID "
            db.SQL &= "AND FRS_FACT_Date BETWEEN #" & DateDebut & "# AND #" & DateFin & "# "
            db.SQL &= "GROUP BY MONTH(FRS_FACT_Date), YEAR(FRS_FACT_Date) "

        End If

        db.Reader()
        While db.Reader_Next
            ' Charges use the same matching as the income rows above: the day is fixed at 1 in
            ' monthly mode, unmatched rows are ignored and NULL sums are skipped.
            DateRef = New Date(db.Read("FRS_FACT_Date_Year"), db.Read("FRS_FACT_Date_Month"), db.Read("FRS_FACT_Date_Day"))
            For j = 0 To Data.Length - 1
                With Data(j)
                    If .Date_Reference = DateRef Then
                        If Not IsDBNull(db.dbRead("BaseHT")) Then
                            .Charge = db.dbRead("BaseHT")
                            SousTotalCharge += db.dbRead("BaseHT")
                        End If
                        Exit For
                    End If
                End With
            Next
        End While
        db.Reader_Close()

        'Affiche le tableau et le graphique avec les données
        TabCA.BeginUpdate()
        ' Row 0 is the header. Each bucket appends one row with its label, Produit, Charge and the
        ' result Produit − Charge.
        TabCA.Rows = 1
        i = 0
        For j = 0 To Data.Length - 1
            i = TabCA.Rows
            TabCA.Rows += 1
            TabCA(i, 0) = Data(j).Libelle
            TabCA(i, 1) = Data(j).Produit
            TabCA(i, 2) = Data(j).Charge
            TabCA(i, 3) = Data(j).Produit - Data(j).Charge

            ' The chart's X position is the bucket index j, labelled with the period text. Series
            ' 0 plots Charge and series 1 plots Produit.
            Me.Chart.ChartArea.AxisX.ValueLabels.Add(CType(j, Integer), Data(j).Libelle)
            Me.Chart.ChartGroups(0).ChartData(0).PointData.Add(New PointF(CSng(j), CSng(Data(j).Charge)))
            Me.Chart.ChartGroups(0).ChartData(1).PointData.Add(New PointF(CSng(j), CSng(Data(j).Produit)))
        Next
        TabCA.EndUpdate()

        TabCA.AutoSizeCols()

        TotalResultat = SousTotalProduit - SousTotalCharge

        Me.lblTOTAL_Charge.Text = FormatNombre(SousTotalCharge)
        Me.lblTOTAL_Produit.Text = FormatNombre(SousTotalProduit)
        Me.lblTOTAL_Resultat.Text = FormatNombre(TotalResultat)

        ' Rows > 2 means at least two data rows. Averages divide by the number of data rows (Rows
        ' − 1): three periods with total Produit 300 show an average of 100. With a single period,
        ' only the totals are shown.
        If Me.TabCA.Rows > 2 Then
            Me.lblAVG_Charge.Text = FormatNombre(SousTotalCharge / (Me.TabCA.Rows - 1))
            Me.lblAVG_Produit.Text = FormatNombre(SousTotalProduit / (Me.TabCA.Rows - 1))
            Me.lblAVG_Resultat.Text = FormatNombre(TotalResultat / (Me.TabCA.Rows - 1))
        Else
            Me.lblAVG_Charge.Text = ""
            Me.lblAVG_Produit.Text = ""
            Me.lblAVG_Resultat.Text = ""
        End If

        Me.Cursor = Cursors.Default

        ' Disposed only on this normal path. The early exits above return before db is created.
        db.Dispose()
        db = Nothing
    End Sub

    Private Sub frmStats_Evolution_CA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox2.SendToBack()

        ' The default range is the whole current month. The end date is the 1st of next month
        ' minus one day, so a 30-day month gives 30 daily periods, well under the 65 limit.
        Me.cmbPeriodicite.SelectedItem = "Journalier"
        Me.cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        Dim DateFin As New Date(Now.Year, Now.Month, 1)
        DateFin = DateAdd(DateInterval.Month, 1, DateFin)
        DateFin = DateAdd(DateInterval.Day, -1, DateFin)
        Me.cldDateFin.Value = DateFin
        ' The initial load fills the grid and chart without needing a click on the refresh button.
        Actualiser()
    End Sub

    Private Sub cmdImprimer_Load(sender As Object, e As EventArgs)
    End Sub

    Private Sub cmdAnnuler_Load(sender As Object, e As EventArgs) Handles cmdAnnuler.Load
    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The printout takes TabCA as last filled. The subtitle reads the date pickers as they are
    ''' now, so it can differ from the displayed data if the dates were changed without refreshing.
    ''' </summary>
    Private Sub cmdImprimerCA_Click(sender As Object) Handles cmdImprimerCA.Click
        Dim Export As New clsFlexExport
        Export.Tableau = Me.TabCA
        Export.Titre = "Chiffre d'affaires"
        Export.SousTitre = "Du " & FormatDate(Me.cldDateDebut.Value) & " au " & FormatDate(Me.cldDateFin.Value)
        Export.Imprimer()
        Export = Nothing
    End Sub

    ''' <summary>
    ''' Same setup as the print handler, but sends the grid to Excel.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        Dim Export As New clsFlexExport
        Export.Tableau = Me.TabCA
        Export.Titre = "Chiffre d'affaires"
        Export.SousTitre = "Du " & FormatDate(Me.cldDateDebut.Value) & " au " & FormatDate(Me.cldDateFin.Value)
        Export.Excel()
        Export = Nothing
    End Sub

    ''' <summary>
    ''' Same setup as the print handler, but produces a PDF.
    ''' </summary>
    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        Dim Export As New clsFlexExport
        Export.Tableau = Me.TabCA
        Export.Titre = "Chiffre d'affaires"
        Export.SousTitre = "Du " & FormatDate(Me.cldDateDebut.Value) & " au " & FormatDate(Me.cldDateFin.Value)
        Export.Pdf()
        Export = Nothing
    End Sub

    Private Sub cmdCHART_Imprimer_Click(sender As Object, e As EventArgs) Handles cmdCHART_Imprimer.Click
        ' SourceControl is the control on which ctxGraph was opened, cast to a C1Chart before it
        ' is handed to the helper. The three handlers below do the same.
        Chart_Imprimer(CType(Me.ctxGraph.SourceControl, C1.Win.C1Chart.C1Chart))
    End Sub

    Private Sub cmdCHART_Pdf_Click(sender As Object, e As EventArgs) Handles cmdCHART_Pdf.Click
        Chart_PDF(CType(Me.ctxGraph.SourceControl, C1.Win.C1Chart.C1Chart))
    End Sub

    Private Sub cmdCHART_Image_Click(sender As Object, e As EventArgs) Handles cmdCHART_Image.Click
        Chart_Image(CType(Me.ctxGraph.SourceControl, C1.Win.C1Chart.C1Chart))
    End Sub

    Private Sub cmdCHART_Zoom_Click(sender As Object, e As EventArgs) Handles cmdCHART_Zoom.Click
        Chart_Zoom(CType(Me.ctxGraph.SourceControl, C1.Win.C1Chart.C1Chart))
    End Sub
End Class
