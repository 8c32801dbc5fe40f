''' <summary>
''' Shows, for a chosen date range, each article's total quantity and total amount excluding tax in
''' the TabArt grid, with grand totals in two labels. Loading the form sets the range to the current
''' month and fills the grid, and the refresh button fills it again through the same routine. The
''' print, Excel and PDF buttons each pass the grid, a title and the two totals to clsFlexExport.
''' They read those totals back from the label text, so the output matches the last refresh and not
''' the current dates.
''' </summary>
Public Class frmStats_Art

    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click

        Actualiser()

    End Sub

    Private Sub Actualiser()

        Dim MonDBStat As ClsDatabase
        Dim MaDateDebut As String
        Dim MaDateFin As String
        Dim MaQteTotal As Decimal
        Dim MonMontantTotal As Decimal

        Dim MaLigne As Integer

        '---> Effacer le contenu du tableau
        TabArt.Rows = 1

        '---> Totaux
        lblTotal_Qte.Text = FormatNombre(0)
        ' The grid and totals are reset before the date check, so an inverted range leaves an
        ' empty grid showing zero totals.
        lblTotal_Montant.Text = FormatNombre(0)

        '---> Vérifier si les dates sont cohérentes:
        If cldDateDebut.Value > cldDateFin.Value Then
            ' For example, a start on the 15th and an end on the 10th returns here with no query
            ' run; the wait cursor is set only after this point, so it is never left on.
            Exit Sub
        End If

        MonDBStat = New ClsDatabase("")

        '---> Méthode de recherche
        Me.Cursor = Cursors.WaitCursor

        '---> Définition des dates
        MaDateDebut = FormatDateSQL(cldDateDebut.Value)
        MaDateFin = FormatDateSQL(cldDateFin.Value)

        '---> Initialisation des totaux
        MaQteTotal = 0
        MonMontantTotal = 0

        MonDBStat.SQL = "SELECT SUM(QTE) AS QTE, SUM(MONTANTHT) AS MONTANTHT, ART.ART_ID, ART.ART_Reference, ART.ART_Libelle FROM FACT_DETAIL, ART, FACT "
        MonDBStat.SQL = MonDBStat.SQL & "WHERE ART.ART_ID=FACT_DETAIL.ART_ID "
        MonDBStat.SQL = MonDBStat.SQL & "AND FACT.FACT_ID=FACT_DETAIL.FACT_ID "
        ' The dates are wrapped in # as SQL date literals, and BETWEEN includes invoices on both
        ' the start and the end date.
        MonDBStat.SQL = MonDBStat.SQL & "AND FACT_DATE BETWEEN " & "#" & MaDateDebut & "#" & " AND " & "#" & MaDateFin & "#" & " "
        ' Grouping gives one row per article that has at least one invoice line in the range,
        ' sorted by reference; articles with no sales do not appear.
        MonDBStat.SQL = MonDBStat.SQL & "GROUP BY ART.ART_ID, ART.ART_Reference, ART.ART_Libelle ORDER BY ART.ART_Reference"

        '---> Récup. du tableau
        MonDBStat.Reader()

        '---> Lecture base
        TabArt.BeginInit()

        While MonDBStat.Reader_Next

            '---> Ajouter une ligne dans le tableau
            MaLigne = TabArt.Rows
            ' The row index is captured before the grid grows, so it points at the new last row:
            ' with Rows at 1 the data goes to row 1 and Rows becomes 2, keeping row 0 as the
            ' header.
            TabArt.Rows += 1

            '---> Module
            TabArt(MaLigne, 0) = MonDBStat.Read("ART_Reference")
            TabArt(MaLigne, 1) = MonDBStat.Read("ART_Libelle")

            '---> Quantité(s)
            If IsDBNull(MonDBStat.dbRead("QTE")) = False Then
                TabArt(MaLigne, 2) = MonDBStat.Read("QTE")
                MaQteTotal += MonDBStat.Read("QTE")
            Else
                TabArt(MaLigne, 2) = 0
            End If

            '---> Montant(s)
            If IsDBNull(MonDBStat.dbRead("MONTANTHT")) = False Then
                TabArt(MaLigne, 3) = MonDBStat.Read("MONTANTHT")
                MonMontantTotal += MonDBStat.Read("MONTANTHT")
            Else
                TabArt(MaLigne, 3) = 0
            End If

        End While

        '---> Fermer le Reader
        MonDBStat.Reader_Close()

        '---> Fin lecture base
        TabArt.EndInit()

        '---> Auto-dimensionner les colonnes
        TabArt.AutoSizeCols(0, TabArt.Cols - 1, 50)

        '---> Totaux
        lblTotal_Qte.Text = FormatNombre(MaQteTotal)
        ' The totals are formatted once, after the reader is closed, and the export buttons later
        ' parse them back into numbers.
        lblTotal_Montant.Text = FormatNombre(MonMontantTotal)

        Me.Cursor = Cursors.Default


        '---> Libérer l'objet
        MonDBStat.Dispose()
        MonDBStat = Nothing


    End Sub



    Private Sub frmStats_Evolution_CA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '---> Positionner les dates sur le mois courant
        Dim MaDate As Date

        '---> Date de debut
        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)

        '---> Date de fin
        MaDate = New Date(Now.Year, Now.Month, 1)
        ' Adding one month to the first of this month and then subtracting one day gives the last
        ' day, e.g. March 1 minus one day is February 28 or 29; in December the month add rolls
        ' over into January of the next year.
        MaDate = DateAdd(DateInterval.Month, 1, MaDate)
        MaDate = DateAdd(DateInterval.Day, -1, MaDate)

        cldDateFin.Value = MaDate

        '---> Rample du tableau
        Actualiser()

    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub


    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click

        '---> Fermer la form
        Me.Close()

    End Sub


    Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click

        Dim MyPrint As clsFlexExport

        '---> Imprimer le listing
        MyPrint = New clsFlexExport

        '---> Init.
        MyPrint.Tableau = TabArt
        MyPrint.Titre = "Liste des ventes"
        MyPrint.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        ' Indices 2 and 3 match the grid's quantity and amount columns filled in Actualiser.
        MyPrint.Col_Total(2) = FaireNombre(lblTotal_Qte.Text)
        MyPrint.Col_Total(3) = FaireNombre(lblTotal_Montant.Text)

        '---> Impression
        MyPrint.Imprimer()

        '---> Libérer l'objet
        MyPrint = Nothing

    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click

        Dim MyExcel As clsFlexExport

        '---> Export EXCEL
        MyExcel = New clsFlexExport

        '---> Init.
        MyExcel.Tableau = TabArt
        MyExcel.Titre = "Liste des ventes"
        MyExcel.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        ' The same column totals as the print path, taken from the label text.
        MyExcel.Col_Total(2) = FaireNombre(lblTotal_Qte.Text)
        MyExcel.Col_Total(3) = FaireNombre(lblTotal_Montant.Text)

        '---> Conversion
        MyExcel.Excel()

        '---> Libérer l'objet
        MyExcel = Nothing

    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click

        Dim MyPdf As clsFlexExport

        '---> Conversion PDF
        MyPdf = New clsFlexExport
        MyPdf.Tableau = TabArt
        MyPdf.Titre = "Liste des ventes"
        MyPdf.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        MyPdf.Col_Total(2) = FaireNombre(lblTotal_Qte.Text)
        MyPdf.Col_Total(3) = FaireNombre(lblTotal_Montant.Text)

        '---> Conversion
        MyPdf.Pdf()

        '---> Libérer l'objet
        MyPdf = Nothing

    End Sub

    Private Sub cmdActualiser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Load

    End Sub
End Class
