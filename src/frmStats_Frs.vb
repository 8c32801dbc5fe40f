''' <summary>
''' Shows the sum of BaseHT from supplier invoice lines, per supplier, over a chosen date range.
''' Results go in the TabArt grid, with a grand total in lblTotal. On load, the range is set to the
''' current month and Actualiser fills the grid. The refresh button calls Actualiser again. The
''' print, Excel and PDF buttons each pass the grid, a title, the date range and the total from
''' lblTotal to clsFlexExport.
''' </summary>
Public Class frmStats_Frs

    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        ' Actualiser
        Actualiser()
    End Sub
    ''' <summary>
    ''' Reloads the grid from the database: one row per supplier, with number, name and summed
    ''' amount, plus a running grand total.
    ''' </summary>
    Private Sub Actualiser()
        Dim db As ClsDatabase
        Dim StrSQL As String
        Dim CAHT As Decimal
        Dim Index As Integer
        Dim DateDebut As String
        Dim DateFin As String
        Dim TotalCA As Decimal

        ' RAZ du tableau
        TabArt.Rows = 1
        ' Resetting before the date check means an invalid range still clears the previous results
        ' and shows a zero total.
        lblTotal.Text = FormatNombre(0)

        ' Vérification que la Date de fin soit supérieur à la date début
        If cldDateDebut.Value > cldDateFin.Value Then
            ' Leaves here without opening the database or changing the cursor when the start date
            ' is after the end date.
            Exit Sub
        End If

        ' Curseur d'attente
        db = New ClsDatabase("")
        Me.Cursor = Cursors.WaitCursor

        DateDebut = FormatDateSQL(cldDateDebut.Value)
        DateFin = FormatDateSQL(cldDateFin.Value)

        ' Calcul du total de la periode
        TotalCA = 0
        db.SQL = "SELECT SUM(BaseHT), FRS.FRS_ID, FRS.FRS_Num, FRS.FRS_Nom FROM FRS, FRS_FACT, FRS_FACT_Det "
        db.SQL = db.SQL & "WHERE FRS_FACT.FRS_FACT_ID=FRS_FACT_DET.FRS_FACT_ID "
        db.SQL = db.SQL & "AND FRS.FRS_ID=FRS_FACT.FRS_ID "
        ' BETWEEN includes both bounds, so invoices dated on the start or end day are counted.
        db.SQL = db.SQL & "AND FRS_FACT_DATE BETWEEN #" & DateDebut & "# AND #" & DateFin & "# "
        ' Grouping gives one row per supplier, with rows sorted by supplier number.
        db.SQL = db.SQL & "GROUP BY FRS.FRS_ID, FRS.FRS_Num, FRS.FRS_Nom ORDER BY FRS.FRS_Num"

        db.Reader()
        TabArt.BeginInit()
        Do While db.Reader_Next

            ' A null sum is shown as 0 and adds nothing to the total.
            If Not IsDBNull(db.dbRead(0)) Then
                CAHT = db.dbRead(0)
                ' Sums the rows in order, e.g. rows of 100 and 250.50 give a total of 350.50.
                TotalCA = TotalCA + db.dbRead(0)
            Else
                CAHT = 0
            End If

            ' Preparation de la ligne
            Index = TabArt.Rows
            ' Permet d'ajouter une ligne
            TabArt.Rows += 1

            ' Mise à jour des cellules
            TabArt.Item(Index, 0) = db.Read("FRS_Num")
            TabArt.Item(Index, 1) = db.Read("FRS_Nom")
            TabArt.Item(Index, 2) = CAHT

        Loop
        ' The reader is closed before the grid is finalised and the database is disposed.
        db.Reader_Close()
        TabArt.EndInit()
        TabArt.AutoSizeCols()

        ' Total
        lblTotal.Text = FormatNombre(TotalCA)

        Me.Cursor = Cursors.Default
        ' Fermeture de la connexion
        db.Dispose()
        db = Nothing
    End Sub


    Private Sub frmStats_Evolution_CA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim newDate As Date

        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        newDate = New Date(Now.Year, Now.Month, 1)
        ' Adding one month to the 1st and then subtracting one day gives the last day of the
        ' month, e.g. the 1st of a 30-day month leads to the 30th.
        newDate = DateAdd(DateInterval.Month, 1, newDate)
        newDate = DateAdd(DateInterval.Day, -1, newDate)
        cldDateFin.Value = newDate

        Actualiser()
    End Sub


    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        ' Fermeture de la fenetre
        Me.Close()

    End Sub
    Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click
        Dim Exp As clsFlexExport

        Exp = New clsFlexExport
        Exp.Tableau = TabArt
        Exp.Titre = "Chiffre d'affaires par fournisseur"
        Exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        ' Column 2 is the amount column, and its total is parsed back from the label text so the
        ' export matches what is on screen.
        Exp.Col_Total(2) = FaireNombre(lblTotal.Text)
        Exp.Imprimer()
        Exp = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim Exp As clsFlexExport

        Exp = New clsFlexExport
        Exp.Tableau = TabArt
        Exp.Titre = "Chiffre d'affaires par fournisseur"
        Exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Exp.Col_Total(2) = FaireNombre(lblTotal.Text)
        Exp.Excel()
        Exp = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim Exp As clsFlexExport

        Exp = New clsFlexExport
        Exp.Tableau = TabArt
        Exp.Titre = "Chiffre d'affaires par fournisseur"
        Exp.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Exp.Col_Total(2) = FaireNombre(lblTotal.Text)
        Exp.Pdf()
        Exp = Nothing
    End Sub

    Private Sub cmdActualiser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Load

    End Sub
End Class
