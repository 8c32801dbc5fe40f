' Shows a ledger of client payments for a chosen date range, bank and client in a grid, with a
' running balance, and can print it or export it to Excel or PDF. Init sets the default month and
' filters without loading data. REGL_Actualiser builds the grid: an opening balance of everything
' before the start date, then one row per payment, grouping its detail lines. The date pickers,
' bank combo and client link each call REGL_Actualiser again once the form is visible. The three
' export handlers reuse the grid and copy the displayed total into the export.
Imports System.Math
Imports C1.Win.C1FlexGrid

Public Class frmRegl_Clt_Historique

    ''' <summary>
    ''' Grid column indexes shared by the loader, the export totals and the double-click lookup of
    ''' the payment ID.
    ''' </summary>
    Private Const Col_Regl_ID As Integer = 0
    Private Const Col_Regl_Date As Integer = 1
    Private Const Col_Regl_Libelle As Integer = 2
    Private Const Col_Regl_Credit As Integer = 3
    Private Const Col_Regl_Debit As Integer = 4
    Private Const Col_Regl_Solde As Integer = 5

    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A CLT_ID of "-1" means all clients; the value is kept in cmdClient.Tag, which the queries
    ''' read as the client filter.
    ''' </summary>
    Public Sub Init(Optional ByVal CLT_ID As String = "-1")

        ' Defaults to the current month: on 15 March, Fin becomes 1 March, then 1 April, then 31
        ' March.
        cldDebut.Value = New Date(Now.Year, Now.Month, 1)
        Dim Fin As Date = New Date(Now.Year, Now.Month, 1)
        Fin = DateAdd(DateInterval.Month, 1, Fin)
        Fin = DateAdd(DateInterval.Day, -1, Fin)
        cldFin.Value = Fin

        Dim objBanque As New clsBanque
        ' The trailing True argument is passed when the combo is first filled; after an edit the
        ' double-click handler passes False together with the previously selected ID.
        objBanque.ChargeCombo(cmbBanque, -1, True)
        objBanque = Nothing

        If CLT_ID = "-1" Then
            cmdClient.Text = "De tous les clients"
            cmdClient.Tag = "-1"
        Else
            Dim objClient As New ClsClient(CLT_ID)
            cmdClient.Text = "Du client " & objClient.ClientEnCours.Client_Nom & " (" & objClient.ClientEnCours.Client_Num & ")"
            cmdClient.Tag = CLT_ID

            objClient = Nothing

        End If


    End Sub

    Private Sub frmCLT_Fact_Gestion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        TabREGL.AutoSizeCols(30)
    End Sub

    Public Sub REGL_Actualiser()

        ' With no bank selected the grid is left untouched.
        If IsNothing(cmbBanque.SelectedItem) = True Then
            Exit Sub
        End If

        ' An inverted range clears the grid down to its header row and shows no balance.
        If cldDebut.Value > cldFin.Value Then
            TabREGL.Rows = 1
            Exit Sub
        End If

        Dim objRegl As New clsRegl

        Dim db As ClsDatabase = New ClsDatabase
        Dim Solde As Decimal
        Dim Debit As Decimal
        Dim Credit As Decimal
        Dim strDATE As String = ""
        Dim strLIB As String = ""
        Dim decMontant As Decimal
        Dim NumREGL As String = "0"
        Dim NumCol As Integer
        Dim strBanque_ID As String = ""
        Dim MontantInscrit As Boolean = False

        strBanque_ID = CType(cmbBanque.SelectedItem, ClsItem).ID

        ' Opening balance: the sum of all client detail amounts dated strictly before the start
        ' date, under the same bank and client filters as the listing query. An ID of "-1" drops
        ' that filter.
        db.SQL = "SELECT SUM(Montant) AS TOTAL "
        db.SQL &= "FROM REGL, REGLDet "
        db.SQL &= "WHERE REGL.REGL_ID=REGLDet.REGL_ID "
        db.SQL &= "AND REGL_Date < #" & FormatDateSQL(cldDebut.Value) & "# "
        db.SQL &= "AND REGLDet.Tiers_Type=1 "
        If strBanque_ID <> "-1" Then db.SQL &= "AND REGLDet.Regl_Banque_ID=" & CLng(Val(strBanque_ID)) & " "
        If cmdClient.Tag <> "-1" Then db.SQL &= "AND REGLDet.Tiers_ID=" & CLng(Val(cmdClient.Tag)) & " "

        db.Reader()

        If db.Reader_Next = True Then
            ' SUM returns NULL when no row matches, so Solde stays 0.
            If IsDBNull(db.dbRead(0)) = False Then
                Solde = CType(db.dbRead(0), Decimal)
            End If
        End If


        db.Reader_Close()

        ' Row 1 always holds the opening balance, with ID "0", tinted red when negative and green
        ' otherwise.
        TabREGL.Rows = 1
        NumCol = TabREGL.Rows
        TabREGL.Rows += 1
        TabREGL.Item(NumCol, Col_Regl_ID) = "0"
        TabREGL.Item(NumCol, Col_Regl_Date) = cldDebut.Value
        TabREGL.Item(NumCol, Col_Regl_Libelle) = "Solde antérieur"
        TabREGL.Item(NumCol, Col_Regl_Solde) = Solde

        If Solde < 0 Then
            TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NumCol, 0, NumCol, TabREGL.Cols - 1) = Color.FromArgb(255, 230, 220)
        Else
            TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NumCol, 0, NumCol, TabREGL.Cols - 1) = Color.FromArgb(230, 255, 220)
        End If

        db.SQL = "SELECT REGL.REGL_ID, REGLDetLibelle, REGL_Libelle, REGL_Date, Montant "
        db.SQL &= "FROM REGL, REGLDet "
        db.SQL &= "WHERE REGL.REGL_ID=REGLDet.REGL_ID "
        db.SQL &= "AND REGL_Date BETWEEN #" & FormatDateSQL(cldDebut.Value) & "# AND #" & FormatDateSQL(cldFin.Value) & "# "
        db.SQL &= "AND REGLDet.Tiers_Type=1 "
        If strBanque_ID <> "-1" Then db.SQL &= "AND REGLDet.Regl_Banque_ID=" & CLng(Val(strBanque_ID)) & " "
        If cmdClient.Tag <> "-1" Then db.SQL &= "AND REGLDet.Tiers_ID=" & CLng(Val(cmdClient.Tag)) & " "
        ' Ordering by REGL_ID within each date keeps all detail lines of one payment adjacent,
        ' which the grouping loop below depends on.
        db.SQL &= "ORDER BY REGL_Date, REGLDet.REGL_ID"

        db.Reader()

        TabREGL.BeginInit()
        Do While db.Reader_Next = True

            ' A new payment ID flushes the previous group as a grid row; the first record finds
            ' NumREGL still "0" and only starts a group.
            If NumREGL <> db.Read("Regl_ID") Then
                If NumREGL <> "0" Then
Insert_Montant:
                    NumCol = TabREGL.Rows
                    TabREGL.Rows = NumCol + 1
                    TabREGL.Item(NumCol, Col_Regl_ID) = NumREGL
                    TabREGL.Item(NumCol, Col_Regl_Date) = strDATE
                    TabREGL.Item(NumCol, Col_Regl_Libelle) = strLIB
                    ' A positive total goes to the credit column in green; a negative one goes to
                    ' debit as a positive number in red. For example, details of -50 and +20 give
                    ' -30, shown as a debit of 30, and the balance drops by 30.
                    If decMontant > 0 Then 'Si cred
                        TabREGL.Item(NumCol, Col_Regl_Credit) = decMontant
                        TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NumCol, 0, NumCol, TabREGL.Cols - 1) = Color.FromArgb(230, 255, 220)
                    Else
                        TabREGL.Item(NumCol, Col_Regl_Debit) = decMontant * -1
                        TabREGL.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, NumCol, 0, NumCol, TabREGL.Cols - 1) = Color.FromArgb(255, 230, 220)
                    End If

                    Solde += decMontant

                    If decMontant > 0 Then
                        Debit = Debit + decMontant
                    Else
                        Credit = Credit + (decMontant * -1)
                    End If


                    TabREGL.Item(NumCol, Col_Regl_Solde) = Solde

                    ' Set only on the final pass after the loop, so control jumps back out instead
                    ' of reading a new record.
                    If MontantInscrit = True Then GoTo Montant_Inscrit

                End If


                NumREGL = db.Read("Regl_ID")
                strDATE = FormatDate(db.Read("Regl_Date"))
                strLIB = db.Read("REGL_Libelle")
                ' Each detail label is appended on its own indented line under the payment label.
                strLIB &= vbCrLf & "    - " & db.Read("REGLDetLibelle")
                decMontant = db.Read("Montant")


            Else
                strLIB &= vbCrLf & "    - " & db.Read("REGLDetLibelle")
                decMontant += db.Read("Montant")
            End If

        Loop

' The loop ends without writing the last group. If there was at least one record, the flag is set
' and control jumps into the flush block once, which then returns here and falls through.
Montant_Inscrit:
        If NumREGL <> "0" Then
            If MontantInscrit = False Then
                MontantInscrit = True
                GoTo Insert_Montant
            End If
        End If

        TabREGL.AutoSizeRows()
        ' The last running balance becomes the displayed total. With no rows in the range, it
        ' equals the opening balance.
        lblTotal.Text = FormatNombre(Solde)

        db.Reader_Close()

        TabREGL.EndInit()
        TabREGL.Refresh()

        objRegl = Nothing

        db.Dispose()
        db = Nothing

    End Sub


    Private Sub cldDebut_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cldDebut.ValueChanged

        ' Skipped while hidden, so setting the dates in Init does not trigger a load before the
        ' form is shown.
        If Me.Visible <> True Then Exit Sub
        REGL_Actualiser()

    End Sub

    Private Sub cldFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cldFin.ValueChanged
        If Me.Visible <> True Then Exit Sub
        REGL_Actualiser()

    End Sub

    Private Sub cmdImprimer_Click(ByVal sender As Object) Handles cmdImprimer.Click

        Dim objExport As New clsFlexExport

        objExport.Tableau = TabREGL
        objExport.Titre = "Historique des règlements clients"
        objExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)
        objExport.SousTitre &= vbCrLf & cmdClient.Text
        objExport.SousTitre &= vbCrLf & "Banque : " & CType(cmbBanque.SelectedItem, ClsItem).Libelle

        ' The total is parsed back from the label text, so it matches what the user sees.
        objExport.Col_Total(Col_Regl_Solde) = FaireNombre(lblTotal.Text)

        objExport.Imprimer()

        objExport = Nothing

    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
        Dim objExport As New clsFlexExport

        objExport.Tableau = TabREGL
        objExport.Titre = "Historique des règlements clients"
        objExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)

        objExport.SousTitre &= vbCrLf & cmdClient.Text
        objExport.SousTitre &= vbCrLf & "Banque : " & CType(cmbBanque.SelectedItem, ClsItem).Libelle
        objExport.Col_Total(Col_Regl_Solde) = FaireNombre(lblTotal.Text)

        objExport.Excel()

        objExport = Nothing
    End Sub

    Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
        Dim objExport As New clsFlexExport

        objExport.Tableau = TabREGL
        objExport.Titre = "Historique des règlements clients"
        objExport.SousTitre = "Du " & FormatDate(cldDebut.Value) & " au " & FormatDate(cldFin.Value)
        objExport.SousTitre &= vbCrLf & cmdClient.Text
        objExport.SousTitre &= vbCrLf & "Banque : " & CType(cmbBanque.SelectedItem, ClsItem).Libelle
        objExport.Col_Total(Col_Regl_Solde) = FaireNombre(lblTotal.Text)

        objExport.Pdf()

        objExport = Nothing
    End Sub

    Private Sub cmbBanque_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBanque.SelectedIndexChanged

        If Me.Visible <> True Then Exit Sub
        REGL_Actualiser()

    End Sub

    Private Sub TabREGL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabREGL.Click

    End Sub

    Private Sub TabREGL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabREGL.DoubleClick

        ' Row 0 is the header.
        If TabREGL.Row < 1 Then Exit Sub

        Dim objRegl As New clsRegl

        ' The ID comes from the hidden column of the clicked row. On a successful edit, the bank
        ' combo is reloaded with the current bank reselected, then the grid is rebuilt.
        If objRegl.ModifierReglementClient(TabREGL.Item(TabREGL.Row, Col_Regl_ID)) = True Then

            Dim objBanque As New clsBanque
            objBanque.ChargeCombo(cmbBanque, CType(cmbBanque.SelectedItem, ClsItem).ID, False)
            objBanque = Nothing

            REGL_Actualiser()

        End If

        objRegl = Nothing

    End Sub

    Private Sub frmRegl_CLT_Historique_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdChoisirClient_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdClient.LinkClicked

        Dim objClient As New ClsClient

        ' The selector opens on the current client. Returning ID "-1" means all clients, and that
        ' value goes into Tag for the filters.
        If objClient.SelectionnerClient(True, cmdClient.Tag) = True Then
            If objClient.ClientEnCours.Client_ID = "-1" Then
                cmdClient.Text = "De tous les clients"
            Else

                cmdClient.Text = "Du client " & objClient.ClientEnCours.Client_Nom & " (" & objClient.ClientEnCours.Client_Num & ")"
            End If
            cmdClient.Tag = objClient.ClientEnCours.Client_ID
            REGL_Actualiser()
        End If

        objClient = Nothing

    End Sub
End Class
