' Builds a sales report of the summed quantity times unit price per article family over a chosen
' date range, shown in the TabArt grid with a grand total in lblTotal. The Load handler sets the
' range to the current month and calls Actualiser, which the refresh button also calls. The family
' filter lives in cmdART_FAM_Libelle.Tag, where "-1" means all families; the link handler changes
' it without refreshing. The print, Excel and PDF handlers read the grid and the total label, so
' they export whatever the last refresh produced.
Imports C1.Win.C1FlexGrid

Public Class frmStats_Art_Fam

    Private Sub cmdActualiser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Click
        Call Actualiser()
    End Sub

    Private Sub Actualiser()
        Dim m_DB As ClsDatabase
        Dim m_Date_Debut As String
        Dim m_Date_Fin As String
        Dim m_Montant As Decimal
        Dim m_CA As Decimal
        Dim m_Row As Integer
        Dim m_Fam_Fils() As Integer
        Dim n As Integer

        ' Grid and total are reset before the date check, so an inverted range leaves only the
        ' header row and a zero total.
        TabArt.Rows = 1
        lblTotal.Text = FormatNombre(0)

        If cldDateDebut.Value > cldDateFin.Value Then Exit Sub

        m_DB = New ClsDatabase("")

        Me.Cursor = Cursors.WaitCursor

        m_Date_Debut = FormatDateSQL(cldDateDebut.Value)
        m_Date_Fin = FormatDateSQL(cldDateFin.Value)
        m_CA = 0

        '-- Recherche de la liste des familles enfants
        ReDim m_Fam_Fils(-1)
        ' The filter covers the chosen family plus the ids getART_FAM_ID_Fils returns for it; the
        ' chosen id is appended last, so children {4, 7} under family 2 give {4, 7, 2}.
        If cmdART_FAM_Libelle.Tag <> "-1" Then
            Dim m_Fam As New clsArt_Fam

            m_Fam_Fils = m_Fam.getART_FAM_ID_Fils(CInt(cmdART_FAM_Libelle.Tag), m_DB)

            ReDim Preserve m_Fam_Fils(m_Fam_Fils.Length)
            m_Fam_Fils(m_Fam_Fils.Length - 1) = CInt(cmdART_FAM_Libelle.Tag)

            m_Fam = Nothing
        End If

        m_DB.SQL = "SELECT SUM(QTE*PUHT), ART_FAM.ART_FAM_ID, ART_FAM_Libelle FROM FACT, FACT_DETAIL, ART, ART_FAM "
        m_DB.SQL += "WHERE ART.ART_ID=FACT_DETAIL.ART_ID "
        m_DB.SQL += "AND FACT.FACT_ID=FACT_DETAIL.FACT_ID "
        m_DB.SQL += "AND ART.ART_FAM_ID=ART_FAM.ART_FAM_ID "
        ' Dates go in as literals between # delimiters, formatted by FormatDateSQL.
        m_DB.SQL += "AND FACT_DATE BETWEEN #" & m_Date_Debut & "# AND #" & m_Date_Fin & "# "
        If cmdART_FAM_Libelle.Tag <> "-1" Then
            ' The first term lets every family id below be added with "OR"; it matches no row
            ' by itself.
            m_DB.SQL += "AND (1=0 "
            For n = 0 To m_Fam_Fils.Length - 1
                m_DB.SQL += "OR ART.ART_FAM_ID=" & m_Fam_Fils(n) & " "
            Next
            m_DB.SQL += ") "
        End If
        m_DB.SQL += "GROUP BY ART_FAM.ART_FAM_ID, ART_FAM_Libelle ORDER BY ART_FAM_Libelle"

        m_DB.Reader()

        TabArt.BeginInit()
        While m_DB.Reader_Next
            ' A null sum shows as 0 in the grid and adds nothing to the total, so lblTotal always
            ' equals the sum of column 1.
            If Not IsDBNull(m_DB.dbRead(0)) Then
                m_Montant = m_DB.dbRead(0)
                m_CA += m_DB.dbRead(0)
            Else
                m_Montant = 0
            End If

            ' Row 0 is the header kept by the reset, so the first family lands on row 1 and each
            ' later one on the old row count.
            m_Row = TabArt.Rows
            TabArt.Rows += 1

            TabArt(m_Row, 0) = m_DB.Read("ART_FAM_Libelle")
            TabArt(m_Row, 1) = m_Montant
        End While
        m_DB.Reader_Close()

        TabArt.EndInit()

        TabArt.AutoSizeCols()

        lblTotal.Text = FormatNombre(m_CA)

        Me.Cursor = Cursors.Default

        m_DB.Dispose()
        m_DB = Nothing
    End Sub

    Private Sub frmStats_Evolution_CA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m_Date As DateTime

        ' The range runs from the first of the current month to the first of the next month minus
        ' one day, which is day 30 in a 30-day month.
        cldDateDebut.Value = New Date(Now.Year, Now.Month, 1)
        m_Date = New Date(Now.Year, Now.Month, 1)
        m_Date = DateAdd(DateInterval.Month, 1, m_Date)
        m_Date = DateAdd(DateInterval.Day, -1, m_Date)
        cldDateFin.Value = m_Date

        Call Actualiser()
    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click
        Dim m_Export As New clsFlexExport

        m_Export.Tableau = TabArt
        m_Export.Titre = "Chiffre d'affaires par famille d'article"
        m_Export.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        m_Export.SousTitre &= vbCrLf & "Famille : " & cmdART_FAM_Libelle.Text
        ' The column total is parsed back from the label text, so it matches the displayed value
        ' rather than being recomputed from the grid.
        m_Export.Col_Total(1) = FaireNombre(lblTotal.Text)
        m_Export.Imprimer()

        m_Export = Nothing
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim m_Export As New clsFlexExport

        m_Export.Tableau = TabArt
        m_Export.Titre = "Chiffre d'affaires par famille d'article"
        m_Export.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        m_Export.SousTitre &= vbCrLf & "Famille : " & cmdART_FAM_Libelle.Text
        m_Export.Col_Total(1) = FaireNombre(lblTotal.Text)
        m_Export.Excel()

        m_Export = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim m_Export As New clsFlexExport

        m_Export.Tableau = TabArt
        m_Export.Titre = "Chiffre d'affaires par famille d'article"
        m_Export.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        m_Export.SousTitre &= vbCrLf & "Famille : " & cmdART_FAM_Libelle.Text
        m_Export.Col_Total(1) = FaireNombre(lblTotal.Text)
        m_Export.Pdf()

        m_Export = Nothing
    End Sub

    Private Sub cmdActualiser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActualiser.Load

    End Sub

    Private Sub cmdImprimerCA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimerCA.Load

    End Sub

    Private Sub cmdART_FAM_Libelle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdART_FAM_Libelle.LinkClicked
        Dim m_Fam As New clsArt_Fam

        ' The current Tag is passed as the starting selection; Tag and caption change only when
        ' Selectionner returns True, and the grid keeps its old figures until Actualiser runs
        ' again.
        If m_Fam.Selectionner(CStr(cmdART_FAM_Libelle.Tag)) Then
            cmdART_FAM_Libelle.Tag = m_Fam.Art_Fam.ART_FAM_ID
            cmdART_FAM_Libelle.Text = m_Fam.GetNomFamille(m_Fam.Art_Fam.ART_FAM_ID)
        End If

        m_Fam = Nothing
    End Sub
End Class
