' Lists, for each client, the sum of FACT_PIED_Montant over footer rows of type TOTALHTNET on
' invoices dated within the chosen range, optionally limited to one client type, and shows the
' grand total in lblTotal. On load, the range is set to the current month and the type combo is
' filled, then Actualiser runs; the refresh button reruns it. The print, Excel and PDF handlers
' each build a clsFlexExport from the grid, the date range, the selected type's label and the
' total parsed back from lblTotal.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmStats_Client
	
	Private Sub cmdActualiser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActualiser.Click
		Actualiser()
	End Sub
	
	Private Sub Actualiser() 
        Dim rs As ClsDatabase

        Dim StartSQL As String
        Dim StopSQL As String
        Dim CA As Decimal
        Dim Ligne As Integer
        Dim TotalCA As Decimal
		
		' Keeping only the header row and zeroing the total before the date check means an
		' inverted range leaves an empty grid and a zero total rather than the previous figures.
		TabArt.Rows = 1
		lblTotal.Text = FormatNombre(0)
		
		If cldDateDebut.Value > cldDateFin.Value Then
			Exit Sub
		End If
		
        ' rs is created before Try so that Finally can always dispose it and restore the cursor,
        ' even when the query throws.
        rs = New ClsDatabase()
		Try
		
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		StartSQL = FormatDateSQL(cldDateDebut.Value)
		StopSQL = FormatDateSQL(cldDateFin.Value)
		
        '-CALCUL DU CA
        TotalCA = 0

        rs.SQL = "SELECT SUM(FACT_PIED_Montant), CLIENT.CLIENT_ID, CLIENT.CLIENT_Num, CLIENT.CLIENT_Nom " & "FROM CLIENT, FACT, FACT_PIED "

        rs.SQL = rs.SQL & "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        rs.SQL = rs.SQL & "AND FACT_PIED.FACT_PIED_Type='TOTALHTNET' "
        rs.SQL = rs.SQL & "AND CLIENT.CLIENT_ID=FACT.CLIENT_ID "
        rs.SQL = rs.SQL & "AND FACT_DATE BETWEEN #" & StartSQL & "# AND #" & StopSQL & "# "

        ' A selected item whose ID is "-1" adds no type condition, so clients of every type are
        ' included.
        If CType(cmbType_Client.SelectedItem, ClsItem).ID <> "-1" Then
            rs.SQL = rs.SQL & "AND CLIENT.CLIENT_Type=" & CType(cmbType_Client.SelectedItem, ClsItem).ID & " "
        End If

        ' Grouping by ID as well as number and name yields one row per client, and the order by
        ' client number sets the grid's row order.
        rs.SQL = rs.SQL & "GROUP BY CLIENT.CLIENT_ID, CLIENT.CLIENT_Num, CLIENT.CLIENT_Nom " & "ORDER BY CLIENT.CLIENT_Num"
        rs.Reader()

        TabArt.BeginInit()

        Do While rs.Reader_Next()
            ' Ligne takes the row count before it grows, so it indexes the row just added. With
            ' only the header, Rows is 1, Ligne is 1 and Rows becomes 2.
            Ligne = TabArt.Rows
            TabArt.Rows = TabArt.Rows + 1
            TabArt.Item(Ligne, 0) = rs.Read("CLIENT_Num")
            TabArt.Item(Ligne, 1) = rs.Read("CLIENT_Nom")

            ' A null sum is shown as 0 and adds nothing to the total. Otherwise the amount fills
            ' column 2 and accumulates, so rows of 100 and 250.5 give a total of 350.5.
            If Not IsDBNull(rs.dbRead(0)) Then
                CA = rs.dbRead(0)
                TotalCA = TotalCA + rs.dbRead(0)
            Else
                CA = 0
            End If

            TabArt.Item(Ligne, 2) = CA
        Loop
        rs.Reader_Close()

        TabArt.EndInit()
		
        TabArt.AutoSizeCols()
		
		lblTotal.Text = FormatNombre(TotalCA)
		
		Finally
		Cursor = System.Windows.Forms.Cursors.Default
		
		rs.Dispose()
		rs = Nothing
		End Try
		
	End Sub
	
	Private Sub frmStats_Evolution_CA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' The default range runs from the first to the last day of the current month. The first of
		' the month plus one month, minus one day, turns 1 February into 1 March and then into 28
		' or 29 February.
		cldDateDebut.Value = New System.DateTime(Now.Year, Now.Month, 1)
		
		Dim Finmois As Date
		Finmois = New System.DateTime(Now.Year, Now.Month, 1)
		Finmois = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 1, Finmois)
		Finmois = DateAdd(Microsoft.VisualBasic.DateInterval.Day, - 1, Finmois)
		cldDateFin.Value = Finmois
		
		Dim ObjTypes As New clsClient_Type
        ObjTypes.ChargeCombo(cmbType_Client, -1, True, True)
        ObjTypes = Nothing
			
		Actualiser()
		
	End Sub
	
	Private Sub cmdAnnuler_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAnnuler.Load
	End Sub
	
	Private Sub cmdAnnuler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAnnuler.Click
		Close()
	End Sub
	
	Private Sub cmdImprimerCA_Click(ByVal sender As Object) Handles cmdImprimerCA.Click
		Dim Expt As New clsFlexExport
		Expt.Tableau = TabArt
		Expt.Titre = "Chiffre d'affaires par client"
		Expt.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Expt.SousTitre &= vbCrLf & "De type : " & CType(cmbType_Client.SelectedItem, ClsItem).Libelle
        ' The column-2 footer is parsed from lblTotal, so it matches the last refresh. The
        ' subtitle, however, reads the date and type controls as they currently stand.
        Expt.Col_Total(2) = FaireNombre(lblTotal.Text)
		Expt.Imprimer()
		Expt = Nothing
	End Sub
	
	Private Sub cmdExcel_Click(ByVal sender As Object) Handles cmdExcel.Click
		Dim Expt As New clsFlexExport
		Expt.Tableau = TabArt
		Expt.Titre = "Chiffre d'affaires par client"
		Expt.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Expt.SousTitre &= vbCrLf & "De type : " & CType(cmbType_Client.SelectedItem, ClsItem).Libelle
        Expt.Col_Total(2) = FaireNombre(lblTotal.Text)
		Expt.Excel()
		Expt = Nothing
	End Sub
	
	Private Sub cmdPdf_Click(ByVal sender As Object) Handles cmdPdf.Click
		Dim Expt As New clsFlexExport
		Expt.Tableau = TabArt
		Expt.Titre = "Chiffre d'affaires par client"
		Expt.SousTitre = "Du " & FormatDate(cldDateDebut.Value) & " au " & FormatDate(cldDateFin.Value)
        Expt.SousTitre &= vbCrLf & "De type : " & CType(cmbType_Client.SelectedItem, ClsItem).Libelle
        Expt.Col_Total(2) = FaireNombre(lblTotal.Text)
        Expt.Pdf()
		Expt = Nothing
	End Sub
	
	Private Sub cmdActualiser_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActualiser.Load
	End Sub
End Class
