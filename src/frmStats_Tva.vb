''' <summary>
''' Builds a VAT summary for a chosen date range. It first lists the VAT collected on customer
''' invoices, one row per rate, and then the deductible VAT on supplier invoices, one row per rate.
''' Each block ends with a bold total row, and a label shows the net amount due or the credit. Load
''' sets the range to the current month, reads the tax label from configuration, then calls
''' Actualiser. The refresh button reruns it. The print, Excel and PDF buttons send the grid, with
''' its title and subtitle, to clsFlexExport.
''' </summary>
Public Class frmStats_Tva

    ''' <summary>
    ''' Tax name taken from configuration on load and reused in row captions, the label, the window
    ''' title and export titles, so it must be set before Actualiser runs.
    ''' </summary>
    Private TVA_Libelle As String = ""

    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        Call Actualiser()
    End Sub

    Private Sub Actualiser()

        Dim sNomFichier As String = ""
        Dim BaseData As New ClsDatabase(sNomFichier)
        Dim i As Integer

        ' Setting Rows to 1 keeps only the header row, so each refresh replaces the previous
        ' results instead of appending to them.
        TabTVA.Rows = 1
        lblTotal.Text = FormatNombre(0)

        ' An inverted range leaves the grid with just its header and an empty total label; this
        ' exit comes before the wait cursor is set and before BaseData is disposed.
        If cldDateDebut.Value > cldDateFin.Value Then
            lblTotal.Text = ""
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim iFactTva As Integer
        Dim iBasehT As Integer
        ' Both bounds go into the queries below as date literals between # delimiters, and BETWEEN
        ' includes both ends.
        Dim sDateDEB As String = FormatDateSQL(cldDateDebut.Value)
        Dim sDateFIN As String = FormatDateSQL(cldDateFin.Value)

        ' Grand totals summed across all rate groups; collected figures feed grid columns 1 and 2,
        ' deductible figures feed columns 3 and 4.
        Dim iTotalFactTvaCollectee As Integer = 0
        Dim iTotalBASEHTCollectee As Integer = 0
        Dim iTotalFactTvadeductible As Integer = 0
        Dim iTotalBASEHTdeductible As Integer = 0

        '------------------------------------------------------
        ' TVA sur les factures clients
        '------------------------------------------------------
        BaseData.SQL = "SELECT SUM(FACT_TVA_Montant) AS TVA, SUM(FACT_TVA_Base) AS BASE, FACT_TVA_TxTVA "
        BaseData.SQL &= "FROM FACT_TVA, FACT "
        BaseData.SQL &= "WHERE FACT.FACT_ID=FACT_TVA.FACT_ID "
        BaseData.SQL &= "AND FACT.FACT_Date BETWEEN #" & sDateDEB & "# AND #" & sDateFIN & "# "
        BaseData.SQL &= "GROUP BY FACT_TVA_TxTVA "
        BaseData.SQL &= "ORDER BY FACT_TVA_TxTVA ASC"
        BaseData.Reader()

        TabTVA.BeginInit()
        Do While BaseData.Reader_Next()
            ' A group whose SUM comes back null is shown as 0 and adds nothing to the running
            ' total.
            If Not IsDBNull(BaseData.dbRead(0)) Then
                iFactTva = FaireEntier(BaseData.dbRead(0))
                iTotalFactTvaCollectee += iFactTva
            Else
                iFactTva = 0
            End If

            If Not IsDBNull(BaseData.dbRead(1)) Then
                iBasehT = FaireEntier(BaseData.dbRead(1))
                iTotalBASEHTCollectee += iBasehT
            Else
                iBasehT = 0
            End If

            ' The index is read before Rows is incremented, so i addresses the new last row; with
            ' only the header present, Rows is 1, the row is written at index 1 and Rows becomes
            ' 2.
            i = TabTVA.Rows
            TabTVA.Rows += 1
            TabTVA(i, 0) = TVA_Libelle & " collectée à " & FormatNombre(BaseData.Read("FACT_TVA_TxTVA"), False, True) & " %"
            TabTVA(i, 1) = FaireEntier(iBasehT)
            TabTVA(i, 2) = FaireEntier(iFactTva)

        Loop
        BaseData.Reader_Close()

        ' TOTAL DE LA TVA collectée
        i = TabTVA.Rows
        TabTVA.Rows += 1
        TabTVA(i, 0) = "Total de la " & TVA_Libelle & " collectée"
        TabTVA(i, 1) = FaireEntier(iTotalBASEHTCollectee)
        TabTVA(i, 2) = FaireEntier(iTotalFactTvaCollectee)
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 0) = True ' Gras
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 1) = True ' Gras
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 2) = True ' Gras

        '------------------------------------------------------
        ' TVA sur les frais et factures fournisseurs
        '------------------------------------------------------
        BaseData.SQL = "SELECT SUM(MontantTTC-BaseHT) AS TVA, SUM(BASEHT) AS BASE, TxTVA "
        ' Supplier VAT is not read from a stored column: it is derived per detail line as
        ' MontantTTC minus BaseHT, then summed per TxTVA rate.
        BaseData.SQL &= "FROM FRS_FACT_Det, FRS_FACT "
        BaseData.SQL &= "WHERE FRS_FACT.FRS_FACT_ID=FRS_FACT_Det.FRS_FACT_ID "
        BaseData.SQL &= "AND FRS_FACT.FRS_FACT_Date BETWEEN #" & sDateDEB & "# AND #" & sDateFIN & "# "
        BaseData.SQL &= "GROUP BY TxTVA "
        BaseData.SQL &= "ORDER BY TxTVA ASC"
        BaseData.Reader()


        Do While BaseData.Reader_Next()
            If Not IsDBNull(BaseData.dbRead(0)) Then
                iFactTva = FaireEntier(BaseData.dbRead(0))
                iTotalFactTvadeductible += iFactTva
            Else
                iFactTva = 0
            End If

            If Not IsDBNull(BaseData.dbRead(1)) Then
                iBasehT = FaireEntier(BaseData.dbRead(1))
                iTotalBASEHTdeductible += iBasehT
            Else
                iBasehT = 0
            End If

            i = TabTVA.Rows
            TabTVA.Rows += 1
            TabTVA(i, 0) = TVA_Libelle & " déductible à " & FormatNombre(BaseData.Read("TxTVA"), False, True) & " %"
            ' Deductible rows fill only columns 3 and 4, leaving 1 and 2 empty, so the two kinds
            ' of VAT stay in separate column pairs of the same grid.
            TabTVA(i, 3) = FaireEntier(iBasehT)
            TabTVA(i, 4) = FaireEntier(iFactTva)

        Loop
        BaseData.Reader_Close()


        ' TOTAL DE LA TVA déductible
        i = TabTVA.Rows
        TabTVA.Rows += 1
        TabTVA(i, 0) = "Total de la " & TVA_Libelle & " déductible"
        TabTVA(i, 3) = FaireEntier(iTotalBASEHTdeductible)
        TabTVA(i, 4) = FaireEntier(iTotalFactTvadeductible)
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 0) = True ' Gras
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 3) = True ' Gras
        TabTVA.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, i, 4) = True ' Gras

        ' Closes the BeginInit opened before the first loop, so both batches of rows and both
        ' total rows are added inside one update block.
        TabTVA.EndInit()

        ' TVA due => Différence entre la TVA facturée et la TVA des achats
        If iTotalFactTvaCollectee - iTotalFactTvadeductible > 0 Then
            lblTotal.Text = TVA_Libelle & " due : " & FaireEntier(iTotalFactTvaCollectee - iTotalFactTvadeductible)
        Else
            lblTotal.Text = "Crédit de " & TVA_Libelle & " : " & FaireEntier(iTotalFactTvadeductible - iTotalFactTvaCollectee)
        End If

        Cursor = Cursors.Default
        ' Cursor reset and disposal happen only on this full path.
        BaseData.Dispose()
        BaseData = Nothing


    End Sub

    Private Sub frmStats_Evolution_CA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Default range is the current calendar month: the start is the 1st, and the end is the
        ' 1st of the next month minus one day, which gives the 30th in a 30-day month.
        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        cldDateFin.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(Now.Year, Now.Month, 1)))
        ' Read before the first Actualiser call so the initial captions already carry the tax
        ' name.
        TVA_Libelle = GetConfigValeur("CONF_TAXE_TVA")
        Me.Text = "Décompte de " & TVA_Libelle
        lblTitre.Text = "Décompte de " & TVA_Libelle
        Call Actualiser()
    End Sub


    Private Sub cmdAnnuler_Load(sender As Object, e As EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub cmdImprimerCA_Click(sender As Object) Handles cmdImprimerCA.Click
        ' A new exporter is built per click; its subtitle is the date range plus the due or credit
        ' text from lblTotal, so the export shows whatever the last refresh produced, even if the
        ' dates changed afterwards.
        Dim frmPrint As New clsFlexExport
        frmPrint.Tableau = TabTVA
        frmPrint.Titre = "Décompte de " & TVA_Libelle
        frmPrint.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        frmPrint.SousTitre &= vbCrLf & lblTotal.Text
        frmPrint.Imprimer()
        frmPrint = Nothing
    End Sub

    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        ' Same setup as printing, ending in an Excel export.
        Dim frmPrint As New clsFlexExport
        frmPrint.Tableau = TabTVA
        frmPrint.Titre = "Décompte de " & TVA_Libelle
        frmPrint.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        frmPrint.SousTitre &= vbCrLf & lblTotal.Text
        frmPrint.Excel()
        frmPrint = Nothing
    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        ' Same setup again, ending in a PDF export.
        Dim frmPrint As New clsFlexExport
        frmPrint.Tableau = TabTVA
        frmPrint.Titre = "Décompte de " & TVA_Libelle
        frmPrint.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        frmPrint.SousTitre &= vbCrLf & lblTotal.Text
        frmPrint.Pdf()
        frmPrint = Nothing
    End Sub

    Private Sub cmdActualiser_Load(sender As Object, e As EventArgs) Handles cmdActualiser.Load

    End Sub

    Private Sub lblTotal_Click(sender As Object, e As EventArgs) Handles lblTotal.Click

    End Sub
End Class
