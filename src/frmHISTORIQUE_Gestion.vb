''' <summary>
''' Form that loads HISTORIQUE records whose date falls within a chosen range into the TabHISTORIQUE
''' grid, exports that grid, and verifies the stored hash of selected rows. Init sets the range to
''' the current month and fills the grid through HISTORIQUE_Actualiser, which the date pickers call
''' again once the form is visible. The print, Excel and PDF buttons each pass the grid, a title and
''' the date range to clsFlexExport. The hash check reads its values back from the grid cells rather
''' than the database, so it depends on how HISTORIQUE_Actualiser filled them.
''' </summary>
Public Class frmHISTORIQUE_Gestion

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Public Sub Init(Optional CLT_ID As String = "-1")
        ' The range defaults to the whole current month; the start is the first day.
        cldDebut.Value = New Date(Now.Year, Now.Month, 1)

        Dim NextMonth As Date = New Date(Now.Year, Now.Month, 1)
        ' Moving to the first of next month and then back one day gives the month's last day, e.g.
        ' a 30-day month yields the 30th whatever the month length.
        NextMonth = DateAdd(DateInterval.Month, 1, NextMonth)
        NextMonth = DateAdd(DateInterval.Day, -1, NextMonth)

        cldFin.Value = NextMonth

        ' Called explicitly because the ValueChanged handlers return early while the form is not
        ' yet visible.
        HISTORIQUE_Actualiser()
    End Sub


    Private Sub frmCLT_Fact_Gestion_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        TabHISTORIQUE.AutoSizeCols(30)
    End Sub

    Sub HISTORIQUE_Actualiser()
        ' A reversed range leaves only the header row instead of querying.
        If cldDebut.Value > cldFin.Value Then
            TabHISTORIQUE.Rows = 1
            Exit Sub
        End If

        Dim db As ClsDatabase

        Dim SQL As String = ""
        db = New ClsDatabase(SQL)

        Dim Row As Integer = 0

        ' Row 0 is the fixed header; Row then tracks the last filled data row.
        TabHISTORIQUE.Rows = 1
        Row = TabHISTORIQUE.Rows - 1

        TabHISTORIQUE.BeginInit()

        db.SQL = "SELECT HISTORIQUE.HISTORIQUE_ID, HISTORIQUE_Hash, HISTORIQUE_Date, HISTORIQUE_Code, HISTORIQUE_Nom, HISTORIQUE_Montant_HT, HISTORIQUE_Montant_TTC "
        db.SQL &= "FROM HISTORIQUE "
        db.SQL &= "WHERE HISTORIQUE_Date>=#" & FormatDateSQL(cldDebut.Value.Date) & "# "
        ' The end bound is exclusive on the day after cldFin, so records at any time on the last
        ' day are included.
        db.SQL &= "AND HISTORIQUE_Date<#" & FormatDateSQL(cldFin.Value.Date.AddDays(1)) & "# "
        db.SQL &= "ORDER BY HISTORIQUE.HISTORIQUE_ID"

        db.Reader()

        Do While db.Reader_Next
            TabHISTORIQUE.Rows += 1
            Row += 1

            TabHISTORIQUE.Item(Row, "HISTORIQUE_ID") = db.Read("HISTORIQUE_ID")
            TabHISTORIQUE.Item(Row, "HISTORIQUE_Hash") = db.Read("HISTORIQUE_Hash")


            ' LIGNE shows the grid row number, the same number the hash check reports for corrupt
            ' rows.
            TabHISTORIQUE.Item(Row, "LIGNE") = Row

            TabHISTORIQUE.Item(Row, "HISTORIQUE_Date") = db.Read("HISTORIQUE_Date")
            TabHISTORIQUE.Item(Row, "HISTORIQUE_Code") = db.Read("HISTORIQUE_Code")
            TabHISTORIQUE.Item(Row, "HISTORIQUE_Nom") = db.Read("HISTORIQUE_Nom")
            TabHISTORIQUE.Item(Row, "HISTORIQUE_Montant_HT") = db.Read("HISTORIQUE_Montant_HT")

            TabHISTORIQUE.Item(Row, "HISTORIQUE_Montant_TTC") = db.Read("HISTORIQUE_Montant_TTC")

            ' A zero HT with a nonzero TTC is shown as a blank cell; the hash check converts that
            ' blank back to 0 when reading it as Decimal.
            If db.Read("HISTORIQUE_Montant_HT") = 0 And db.Read("HISTORIQUE_Montant_TTC") <> 0 Then
                TabHISTORIQUE.Item(Row, "HISTORIQUE_Montant_HT") = Nothing
            End If

        Loop

        db.Reader_Close()

        ' EndInit closes the batch opened by BeginInit before the grid is redrawn.
        TabHISTORIQUE.EndInit()
        TabHISTORIQUE.Refresh()

        db.Dispose()
        db = Nothing
    End Sub

    Private Sub cldDebut_ValueChanged(sender As Object, e As EventArgs) Handles cldDebut.ValueChanged
        If Not Me.Visible Then
            Exit Sub
        End If

        HISTORIQUE_Actualiser()
    End Sub

    Private Sub cldFin_ValueChanged(sender As Object, e As EventArgs) Handles cldFin.ValueChanged
        If Not Me.Visible Then
            Exit Sub
        End If

        HISTORIQUE_Actualiser()
    End Sub

    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click
        Dim Exp As clsFlexExport

        Exp = New clsFlexExport
        Exp.Tableau = TabHISTORIQUE
        Exp.Titre = "Historique des écritures"
        Exp.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)

        Exp.Imprimer()

        Exp = Nothing
    End Sub

    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        Dim Exp As clsFlexExport
        Exp = New clsFlexExport
        Exp.Tableau = TabHISTORIQUE

        Exp.Titre = "Historique des écritures"
        Exp.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)

        Exp.Excel()

        Exp = Nothing
    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        Dim Exp As clsFlexExport
        Exp = New clsFlexExport
        Exp.Tableau = TabHISTORIQUE

        Exp.Titre = "Historique des écritures"
        Exp.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)

        Exp.Pdf()

        Exp = Nothing
    End Sub

    Private Sub cmdHISTORIQUE_HASH_Check_Click(sender As Object, e As EventArgs) Handles cmdHISTORIQUE_HASH_Check.Click

        Dim compte As Integer = 0
        Dim invalideList As String = ""

        ' The selection can be made upward, so Row and RowSel are ordered to give an ascending
        ' range.
        Dim ligneDebut As Integer = Math.Min(TabHISTORIQUE.Row, TabHISTORIQUE.RowSel)
        Dim ligneFin As Integer = Math.Max(TabHISTORIQUE.Row, TabHISTORIQUE.RowSel)

        For ligne As Integer = ligneDebut To ligneFin
            ' Header rows hold column titles, not records, and are skipped.
            If ligne >= TabHISTORIQUE.FixedRows Then

                Dim HistoriqueDate As DateTime = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Date")
                Dim HistoriqueCode As String = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Code")
                Dim HistoriqueNom As String = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Nom")
                Dim HistoriqueMontantHT As Decimal = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Montant_HT")
                Dim HistoriqueMontantTTC As Decimal = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Montant_TTC")
                Dim HistoriqueHash As String = TabHISTORIQUE.Item(ligne, "HISTORIQUE_Hash")

                ' Every row in the selected range is checked, and a failing row adds its grid row
                ' number to a comma-separated list.
                If Not HistoriqueCheckHash(HistoriqueDate, HistoriqueCode, HistoriqueNom, HistoriqueMontantHT, HistoriqueMontantTTC, HistoriqueHash) Then
                    If invalideList <> "" Then invalideList &= ", "
                    invalideList &= ligne
                End If

            End If
        Next

        If invalideList = "" Then
            MsgBox("Toutes les lignes sont valides", MsgBoxStyle.Information, "Vérification terminée")
        Else
            ' The separator only appears with two or more failing rows, which picks the singular
            ' or plural message.
            If Not invalideList.Contains(", ") Then
                MsgBox("La ligne " & invalideList & " est corrompue", MsgBoxStyle.Critical, "Vérification terminée")
            Else
                MsgBox("Les lignes " & invalideList & " sont corrompues", MsgBoxStyle.Critical, "Vérification terminée")
            End If
        End If

    End Sub

End Class
