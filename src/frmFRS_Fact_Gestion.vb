''' <summary>
''' Lists supplier invoices whose date falls between two date pickers, optionally for a single
''' supplier, in the grid TabFRS_Fact, and shows their summed amount in lblTotal. cmdFRS.Tag carries
''' the chosen supplier ID, with "-1" standing for all suppliers, and FRS_Tab_Actualiser reads that
''' tag and both pickers each time it rebuilds the grid. Init sets the default range and should be
''' called before the form is shown. Add, edit and delete go through clsFRS_Fact and reload the grid
''' only when that call returns True, while print, Excel and PDF hand the grid as it stands to
''' clsFlexExport.
''' </summary>
Public Class frmFRS_Fact_Gestion

    'Constantes de champs
    Dim Col_FRS_FACT_ID As Integer = 0
    Dim Col_FRS_FACT_Date As Integer = 1
    Dim Col_FRS_Nom As Integer = 2
    Dim Col_FRS_FACT_Num As Integer = 3
    Dim Col_FRS_FACT_Libelle As Integer = 4
    Dim Col_FRS_FACT_Montant As Integer = 5
    
    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the range to the whole current month, from day 1 to the month's last day.
    ''' </summary>
    Public Sub Init()
        cldDebut.Value = New Date(Now.Year, Now.Month, 1)
        Dim vFin As Date = New Date(Now.Year, Now.Month, 1)
        ' Adding one month and then subtracting one day gives the last day whatever the month
        ' length: for a 30-day month, day 1 of the next month minus one day is day 30.
        vFin = DateAdd(DateInterval.Month, 1, vFin)
        vFin = DateAdd(DateInterval.Day, -1, vFin)
        cldFin.Value = vFin
    End Sub

    Private Sub frmFRS_Fact_Gestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub frmFRS_Fact_Gestion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        TabFRS_Fact.AutoSizeCols(30)
    End Sub

    Private Sub cmdDevis_ChoisirClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the supplier picker with the current tag preselected, and on confirmation updates the
    ''' label text and the tag, then reloads; cmdFRS_LinkClicked does the same steps.
    ''' </summary>
    Private Sub cmdDevis_ChoisirClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim vFRS As New clsFrs
        If vFRS.SelectionnerFRS(True, cmdFRS.Tag) = True Then
            ' An ID of "-1" from the picker means every supplier, which FRS_Tab_Actualiser then
            ' leaves out of its filter.
            If vFRS.FrsEnCours.Frs_ID = "-1" Then
                cmdFRS.Text = "De tous les fournisseurs"
            Else : cmdFRS.Text = "Du fournisseur " & vFRS.FrsEnCours.Frs_Nom & " (" & vFRS.FrsEnCours.Frs_Num & ")"
            End If
            cmdFRS.Tag = vFRS.FrsEnCours.Frs_ID

            FRS_Tab_Actualiser()
        End If
        vFRS = Nothing
    End Sub

    Public Sub FRS_Tab_Actualiser()

        ' Keeping only row 0, the header, empties the grid before the date check, so an inverted
        ' range leaves an empty grid while lblTotal keeps its previous value.
        TabFRS_Fact.Rows = 1

        If cldDebut.Value > cldFin.Value Then Exit Sub


        Dim m_Erreur As String = ""
        Dim m_rs As New ClsDatabase(m_Erreur)
        Dim vRow As Integer
        Dim vTotal As Decimal = 0

        Me.Cursor = Cursors.WaitCursor

        m_rs.SQL = "SELECT FRS.FRS_Nom, FRS.FRS_Num, FRS_Fact.FRS_FACT_Date, FRS_Fact.FRS_FACT_Libelle, "
        m_rs.SQL = m_rs.SQL & "FRS_Fact.FRS_FACT_Montant, FRS_Fact.FRS_FACT_Num, FRS_Fact.FRS_FACT_ID "
        m_rs.SQL = m_rs.SQL & "FROM FRS, FRS_Fact "
        m_rs.SQL = m_rs.SQL & "WHERE FRS.FRS_ID = FRS_Fact.FRS_ID "

        ' Both ends are inclusive under BETWEEN, and the formatted dates are wrapped in # as date
        ' literals.
        m_rs.SQL = m_rs.SQL & "AND FRS_Fact_Date BETWEEN #" & FormatDateSQL(cldDebut.Value) & "# AND #" & FormatDateSQL(cldFin.Value) & "# "
        If cmdFRS.Tag <> "-1" Then
            ' Val then CLng turns the tag into a number, so only a numeric ID is put into the SQL
            ' text; the filter is skipped when the tag is "-1".
            m_rs.SQL = m_rs.SQL & "AND FRS_Fact.FRS_ID=" & CLng(Val(cmdFRS.Tag)) & " "
        End If
        m_rs.SQL = m_rs.SQL & "ORDER BY FRS_Fact.FRS_Fact_Date"

        TabFRS_Fact.BeginInit()
        m_rs.Reader()
        Do While m_rs.Reader_Next
            ' vRow takes the count before it grows, so it indexes the row added next; the first
            ' invoice lands in row 1 below the header.
            vRow = TabFRS_Fact.Rows

            TabFRS_Fact.Rows = TabFRS_Fact.Rows + 1

            TabFRS_Fact(vRow, Col_FRS_FACT_ID) = m_rs.Read("FRS_FACT_ID")
            TabFRS_Fact(vRow, Col_FRS_FACT_Date) = m_rs.Read("FRS_FACT_Date")
            TabFRS_Fact(vRow, Col_FRS_Nom) = m_rs.Read("FRS_Nom") & " (" & m_rs.Read("FRS_Num") & ")"
            TabFRS_Fact(vRow, Col_FRS_FACT_Num) = m_rs.Read("FRS_FACT_Num")
            TabFRS_Fact(vRow, Col_FRS_FACT_Libelle) = m_rs.Read("FRS_FACT_Libelle")

            TabFRS_Fact(vRow, Col_FRS_FACT_Montant) = m_rs.Read("FRS_FACT_Montant")
            ' The total adds each amount read, so it matches the sum of the amount column.
            vTotal += m_rs.Read("FRS_FACT_Montant")

        Loop
        m_rs.Reader_Close()
        TabFRS_Fact.EndInit()

        TabFRS_Fact.AutoSizeCols(30)
        TabFRS_Fact.Refresh()
        lblTotal.Text = FormatNombre(vTotal)
        Me.Cursor = Cursors.Default
        m_rs.Dispose()
        m_rs = Nothing
    End Sub

    Private Sub cldDebut_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDebut.ValueChanged
        ' Init sets both pickers while the form is still hidden, and this check keeps those
        ' changes from running a query; once visible, every change reloads.
        If Me.Visible = False Then Exit Sub
        FRS_Tab_Actualiser()
    End Sub
    Private Sub cldFin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldFin.ValueChanged
        If Me.Visible = False Then Exit Sub
        FRS_Tab_Actualiser()
    End Sub

    ''' <summary>
    ''' The export uses the grid's current rows, with the date range and the supplier label text as
    ''' subtitle, so it reflects the last reload and not the database.
    ''' </summary>
    Private Sub cmdImprimer_Click(ByVal sender As System.Object) Handles cmdImprimer.Click
        Dim vExport As New clsFlexExport
        vExport.Tableau = TabFRS_Fact
        vExport.Titre = "Liste des factures fournisseurs"
        vExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)
        vExport.SousTitre &= vbCrLf & cmdFRS.Text
        vExport.Imprimer()
        vExport = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object) Handles cmdExcel.Click
        Dim vExport As New clsFlexExport
        vExport.Tableau = TabFRS_Fact
        vExport.Titre = "Liste des factures fournisseurs"
        vExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)
        vExport.SousTitre &= vbCrLf & cmdFRS.Text
        vExport.Excel()
        vExport = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As System.Object) Handles cmdPdf.Click
        Dim vExport As New clsFlexExport
        vExport.Tableau = TabFRS_Fact
        vExport.Titre = "Liste des factures fournisseurs"
        vExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)
        vExport.SousTitre &= vbCrLf & cmdFRS.Text
        vExport.Pdf()
        vExport = Nothing
    End Sub

    Private Sub cmdAjouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjouter.Load

    End Sub

    Private Sub cmdAjouter_Click(ByVal sender As System.Object) Handles cmdAjouter.Click
        Dim vFact As New clsFRS_Fact
        
        Dim vFRS_Id As String = cmdFRS.Tag
        ' When all suppliers are shown, "0" is passed to Ajouter in place of the "-1" marker.
        If vFRS_Id = "-1" Then vFRS_Id = "0"

        If vFact.Ajouter(vFRS_Id) = True Then
            FRS_Tab_Actualiser()
        End If
        vFact = Nothing
    End Sub

    Private Sub TabFRS_Fact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabFRS_Fact.Click

    End Sub

    Private Sub TabFRS_Fact_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabFRS_Fact.DoubleClick
        Modifier()
    End Sub
    Private Sub cmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Load

    End Sub

    Private Sub cmdModifier_Click(ByVal sender As System.Object) Handles cmdModifier.Click
        Modifier()
    End Sub

    Private Sub Modifier()
        ' Row below 1 means no invoice row is selected, since row 0 is the header.
        If TabFRS_Fact.Row < 1 Then Exit Sub
        Dim vFact As New clsFRS_Fact
        ' The invoice ID comes from the ID column of the selected row, and the grid is reloaded
        ' only if Modifier returns True.
        If vFact.Modifier(TabFRS_Fact(TabFRS_Fact.Row, Col_FRS_FACT_ID)) = True Then
            FRS_Tab_Actualiser()
        End If
        vFact = Nothing
    End Sub

    Private Sub cmdSupprimer_Click(ByVal sender As System.Object) Handles cmdSupprimer.Click
        If TabFRS_Fact.Row < 1 Then Exit Sub
        Dim vFact As New clsFRS_Fact
        ' Uses the same selected-row ID as Modifier, and the grid is reloaded only when Supprimer
        ' returns True.
        If vFact.Supprimer(TabFRS_Fact(TabFRS_Fact.Row, Col_FRS_FACT_ID)) = True Then
            FRS_Tab_Actualiser()
        End If
        vFact = Nothing
    End Sub

    ''' <summary>
    ''' Clicking the supplier link changes the filter: a confirmed choice updates the label and the
    ''' tag, then reloads the grid.
    ''' </summary>
    Private Sub cmdFRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdFRS.LinkClicked
        Dim vFRS As New clsFrs
        If vFRS.SelectionnerFRS(True, cmdFRS.Tag) = True Then
            If vFRS.FrsEnCours.Frs_ID = "-1" Then
                cmdFRS.Text = "De tous les fournisseurs"
            Else : cmdFRS.Text = "Du fournisseur " & vFRS.FrsEnCours.Frs_Nom & " (" & vFRS.FrsEnCours.Frs_Num & ")"
            End If
            cmdFRS.Tag = vFRS.FrsEnCours.Frs_ID

            FRS_Tab_Actualiser()
        End If
        vFRS = Nothing
    End Sub
End Class
