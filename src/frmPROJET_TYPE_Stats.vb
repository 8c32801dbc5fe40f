' Builds a per-project-type summary over a chosen date range: the TOTALHTNET footer amounts of
' DEVIS and FACT records are summed for each PROJET_TYPE and shown in a grid, with grand totals in
' two labels and two pie charts of each type's share. Loading the form sets the range to the
' current month and runs Actualiser, and the refresh button runs it again. The print, Excel and
' PDF buttons pass the grid and the label totals to clsFlexExport, so they output whatever the
' last refresh produced. The chart menu items act on whichever chart opened the context menu.
Option Strict Off
Option Explicit On
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid

Public Class frmPROJET_TYPE_Stats

    ''' <summary>
    ''' Column indexes into TabPROJET_Type; the export handlers also use colDEVIS and colFACT to
    ''' attach column totals, so these must match the grid layout.
    ''' </summary>
    Public colPROJET_TYPE_Nom As Integer = 0
    Public colDEVIS As Integer = 1
    Public colFACT As Integer = 2

    Private Sub cmdActualiser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdActualiser.Click
        Actualiser()
    End Sub
    Private Sub Actualiser()

        ' Keeping only row 0 (the header) clears previous results, and the labels are zeroed
        ' before the range check, so an inverted range leaves an empty grid with zero totals.
        TabPROJET_Type.Rows = 1

        lblFACT_Total.Text = FormatNombre(0)
        lblDEVIS_Total.Text = FormatNombre(0)

        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        TabPROJET_Type.BeginInit()

        Dim DB As New ClsDatabase
        Dim strDateDebut As String
        Dim strDateFin As String
        Dim i As Integer
        Dim r As Integer
        Dim decTotalDEVIS As Decimal
        Dim decTotalFACT As Decimal
        Dim arrChartDEVIS() As sChart
        Dim arrChartFACT() As sChart

        strDateDebut = FormatDateSQL(cldDateDebut.Value)
        strDateFin = FormatDateSQL(cldDateFin.Value)

        i = 0
        decTotalDEVIS = 0
        decTotalFACT = 0
        ' Zero-length arrays, so the loop can grow them by using Length as the new upper bound.
        ReDim arrChartDEVIS(-1)
        ReDim arrChartFACT(-1)

        ' The inner UNION gives FACT rows with DEVIS = 0 and DEVIS rows with FACT = 0, so grouping
        ' puts both sums on one line per type; a type with only invoices gets DEVIS_TOTAL 0. The
        ' FACT_ID and DEVIS_ID columns keep rows distinct, because UNION drops duplicates and two
        ' documents with equal amount and type would otherwise count once. Dates are inlined as
        ' #...# literals.
        DB.SQL = "SELECT SUM(DEVIS) AS DEVIS_TOTAL, SUM(FACT) AS FACT_TOTAL, PROJET_TYPE_ID, PROJET_TYPE_Nom "
        DB.SQL &= "FROM ( "
        DB.SQL &= "     SELECT (0) AS DEVIS, FACT_PIED_Montant as FACT, PROJET_TYPE.PROJET_TYPE_ID, PROJET_TYPE.PROJET_TYPE_Nom, FACT.FACT_ID, (0) AS DEVIS_ID "
        DB.SQL &= "     FROM FACT, FACT_PIED, PROJET_TYPE "
        DB.SQL &= "     WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        DB.SQL &= "     AND PROJET_TYPE.PROJET_TYPE_ID=FACT.PROJET_TYPE_ID "
        DB.SQL &= "     AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
        DB.SQL &= "     AND FACT_DATE BETWEEN #" & strDateDebut & "# AND #" & strDateFin & "# "
        DB.SQL &= "UNION "
        DB.SQL &= "     SELECT (DEVIS_PIED_Montant) AS DEVIS, (0) as FACT, PROJET_TYPE.PROJET_TYPE_ID, PROJET_TYPE.PROJET_TYPE_Nom, (0) AS FACT_ID, DEVIS.DEVIS_ID "
        DB.SQL &= "     FROM DEVIS, DEVIS_PIED, PROJET_TYPE "
        DB.SQL &= "     WHERE DEVIS.DEVIS_ID=DEVIS_PIED.DEVIS_ID "
        DB.SQL &= "     AND PROJET_TYPE.PROJET_TYPE_ID=DEVIS.PROJET_TYPE_ID "
        DB.SQL &= "     AND DEVIS_PIED.DEVIS_PIED_Type='TOTALHTNET' "
        DB.SQL &= "     AND DEVIS_DATE BETWEEN #" & strDateDebut & "# AND #" & strDateFin & "# "
        DB.SQL &= ") "
        DB.SQL &= "GROUP BY PROJET_TYPE_ID, PROJET_TYPE_Nom "
        DB.SQL &= "ORDER BY PROJET_TYPE_Nom"
        DB.Reader()
        TabPROJET_Type.BeginInit()
        Do While DB.Reader_Next
            ' The current row count is the index of the row about to be added: with only the
            ' header, Rows is 1, so the first result goes in row 1.
            r = TabPROJET_Type.Rows
            TabPROJET_Type.Rows += 1

            TabPROJET_Type(r, colPROJET_TYPE_Nom) = DB.Read("PROJET_TYPE_Nom")
            TabPROJET_Type(r, colDEVIS) = DB.Read("DEVIS_TOTAL")
            TabPROJET_Type(r, colFACT) = DB.Read("FACT_TOTAL")

            ' Running totals feed both the labels and the percentage legends below.
            decTotalDEVIS += DB.Read("DEVIS_TOTAL")
            decTotalFACT += DB.Read("FACT_TOTAL")

            'REMPLISSAGE DU GRAPH
            ReDim Preserve arrChartDEVIS(arrChartDEVIS.Length)
            ' Each result row grows both chart arrays by one element and fills the new last
            ' element, so the chart entries follow the grid order.
            arrChartDEVIS(arrChartDEVIS.Length - 1).Legende = DB.Read("PROJET_TYPE_Nom")
            arrChartDEVIS(arrChartDEVIS.Length - 1).Valeur = DB.Read("DEVIS_TOTAL")

            ReDim Preserve arrChartFACT(arrChartFACT.Length)
            arrChartFACT(arrChartFACT.Length - 1).Legende = DB.Read("PROJET_TYPE_Nom")
            arrChartFACT(arrChartFACT.Length - 1).Valeur = DB.Read("FACT_TOTAL")

        Loop
        DB.Reader_Close()
        TabPROJET_Type.EndInit()

        TabPROJET_Type.AutoSizeCols(30)


        ' Skipped when the total is zero, which avoids dividing by zero and leaves Pie_Legende
        ' unset. Example: values 300 and 100 with a total of 400 give "75 %" and "25 %".
        If decTotalDEVIS <> 0 Then
            For i = 0 To arrChartDEVIS.Length - 1
                arrChartDEVIS(i).Pie_Legende = FormatNombre(arrChartDEVIS(i).Valeur * 100 / decTotalDEVIS, False, True) & " %"
            Next
        End If

        If decTotalFACT <> 0 Then
            For i = 0 To arrChartFACT.Length - 1
                arrChartFACT(i).Pie_Legende = FormatNombre(arrChartFACT(i).Valeur * 100 / decTotalFACT, False, True) & " %"
            Next
        End If

        Chart_Dessiner(Chart_Devis, arrChartDEVIS)
        Chart_Dessiner(Chart_Fact, arrChartFACT)

        lblFACT_Total.Text = FormatNombre(decTotalFACT)
        lblDEVIS_Total.Text = FormatNombre(decTotalDEVIS)

        DB.Dispose()
        DB = Nothing
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub frmPROJET_TYPE_Stats_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' The range runs from the 1st of this month to its last day: the 1st plus one month minus
        ' one day, for example 1 Feb → 1 Mar → 28 or 29 Feb.
        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        Dim d As New Date(Now.Year, Now.Month, 1)
        d = DateAdd(DateInterval.Month, 1, d)
        d = DateAdd(DateInterval.Day, -1, d)
        cldDateFin.Value = d

        Actualiser()
    End Sub

    Private Sub cmdAnnuler_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click
        Dim exp As clsFlexExport
        exp = New clsFlexExport
        exp.Tableau = TabPROJET_Type
        exp.Titre = Me.Text
        exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        ' Totals are parsed back from the labels, so they are the ones from the last Actualiser,
        ' while the subtitle reads the pickers as they are now.
        exp.Col_Total(colDEVIS) = FaireNombre(lblDEVIS_Total.Text)
        exp.Col_Total(colFACT) = FaireNombre(lblFACT_Total.Text)
        exp.Imprimer()
        exp = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim exp As clsFlexExport
        exp = New clsFlexExport
        exp.Tableau = TabPROJET_Type
        exp.Titre = Me.Text
        exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        exp.Col_Total(colDEVIS) = FaireNombre(lblDEVIS_Total.Text)
        exp.Col_Total(colFACT) = FaireNombre(lblFACT_Total.Text)
        ' Same setup as printing; only the output call differs.
        exp.Excel()
        exp = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim exp As clsFlexExport
        exp = New clsFlexExport
        exp.Tableau = TabPROJET_Type
        exp.Titre = Me.Text
        exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        exp.Col_Total(colDEVIS) = FaireNombre(lblDEVIS_Total.Text)
        exp.Col_Total(colFACT) = FaireNombre(lblFACT_Total.Text)
        ' Same setup again, ending in PDF output.
        exp.Pdf()
        exp = Nothing
    End Sub

    Private Sub cmdCHART_Imprimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCHART_Imprimer.Click
        ' SourceControl is the chart that opened ctxGraph, so one menu serves both Chart_Devis and
        ' Chart_Fact.
        Chart_Imprimer(ctxGraph.SourceControl)
    End Sub

    Private Sub cmdCHART_Pdf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCHART_Pdf.Click
        Chart_PDF(ctxGraph.SourceControl)
    End Sub

    Private Sub cmdCHART_Image_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCHART_Image.Click
        Chart_Image(ctxGraph.SourceControl)
    End Sub

    Private Sub cmdCHART_Zoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCHART_Zoom.Click
        Chart_Zoom(ctxGraph.SourceControl)
    End Sub
End Class
