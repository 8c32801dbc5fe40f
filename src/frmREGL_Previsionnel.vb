' Lists the payment schedule lines in REGLDet that have no settlement yet (REGL_ID=0) and whose
' due date falls within a chosen period, filtered by the kind of third party. Init sets the period
' to the current month, fills the third-party combo and then calls REGL_Actualiser.
' REGL_Actualiser rebuilds the TabREGL grid and lblTotal from the query. Init must run first,
' because REGL_Actualiser casts the combo's selected item. The print, Excel and PDF buttons pass
' the grid, its title and the total to clsFlexExport.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.C1Excel

Public Class frmREGL_Previsionnel

    ''' <summary>
    ''' Column indexes into TabREGL. Row 0 is kept as the header because each refresh resets Rows to
    ''' 1.
    ''' </summary>
    Private Const Col_Document_ID As Integer = 0
    Private Const Col_Document_Type As Integer = 1
    Private Const Col_Regl_Libelle As Integer = 2
    Private Const Col_Regl_Echeance As Integer = 3
    Private Const Col_Regl_Montant As Integer = 4

    Private Sub frmREGL_Previsionnel_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    Public Sub Init()

        'Définition des dates
        cldDebut.Value = New Date(Now.Year, Now.Month, 1)
        ' The end date is the first of the next month minus one day. A start on the 1st of a
        ' 30-day month gives the 30th.
        cldFin.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, cldDebut.Value))
        ' Chargement du tiers
        cmbTIERS_Type.ValueMember = "ID"
        cmbTIERS_Type.DisplayMember = "Libelle"
        ' The "-1" item stands for all types. Selecting index 0 makes it the default filter, and
        ' REGL_Actualiser tests for it by comparing ID with the string "-1".
        cmbTIERS_Type.Items.Add(New ClsItem("-1", "<Tous>"))
        cmbTIERS_Type.Items.Add(New ClsItem(1, "Clients"))
        cmbTIERS_Type.Items.Add(New ClsItem(2, "Fournisseurs"))
        cmbTIERS_Type.SelectedIndex = 0

        REGL_Actualiser()

    End Sub

    Public Sub REGL_Actualiser()

        Dim DB As ClsDatabase
        Dim oRegl As clsRegl
        Dim indexTab As Integer
        Dim TmpDate As Date
        Dim Total As Decimal

        'Initialisation
        Dim DB_Erreur As String = ""
        DB = New ClsDatabase(DB_Erreur)
        oRegl = New clsRegl
        Total = 0
        'Purge du tableau
        TabREGL.Rows = 1

        'Requéte
        DB.SQL = "SELECT REGLDet_ID, REGLDetLibelle, Document_Type, Document_ID, "
        DB.SQL &= "Echeance_Date, Montant FROM REGLDet "
        'Ajouter échéances non réglées
        DB.SQL &= "WHERE REGL_ID=0 "
        ' Afficher les réglements qui concerne le type de tiers sélectionné
        If CType(cmbTIERS_Type.SelectedItem, ClsItem).ID = "-1" Then
            ' With <Tous>, every row whose Tiers_Type differs from 0 is included, so rows with
            ' type 0 never appear.
            DB.SQL &= "AND Tiers_Type<>" & CInt(0) & " "
        Else
            DB.SQL &= "AND Tiers_Type=" & CType(cmbTIERS_Type.SelectedItem, ClsItem).ID & " "
        End If
        ' Afficher les réglements selon la date d'échéance
        DB.SQL &= "AND Echeance_Date>=#" & FormatDateSQL(Me.cldDebut.Value) & "# "
        ' Both date bounds are inclusive, and dates are written between # delimiters.
        DB.SQL &= "AND Echeance_Date<=#" & FormatDateSQL(Me.cldFin.Value) & "# "
        'Ordre
        DB.SQL &= "ORDER BY Echeance_Date ASC"
        'Ouverture de la requéte
        DB.Reader()
        ' On met à Jour le tableau de facture
        TabREGL.BeginInit()

        ' Each record appends one grid row. indexTab takes the row count before the increment, so
        ' the first record lands in row 1 under the header.
        Do While DB.Reader_Next = True

            'Redimensionner le tableau 
            indexTab = TabREGL.Rows
            TabREGL.Rows += 1
            'Remplir la ligne
            TabREGL.Item(indexTab, Col_Document_ID) = DB.Read("Document_ID")
            TabREGL.Item(indexTab, Col_Document_Type) = DB.Read("Document_Type")
            TabREGL.Item(indexTab, Col_Regl_Libelle) = DB.Read("REGLDetLibelle")
            TmpDate = DB.Read("Echeance_Date")
            ' Both dates go through FaireDate before comparing. A due date earlier than today is
            ' shown in red, and any other is shown in the default colour.
            If FaireDate(TmpDate) < FaireDate(Now) Then
                TabREGL.Item(indexTab, Col_Regl_Echeance) = TmpDate
                TabREGL.Cell(CellPropertySettings.flexcpForeColor, indexTab, Col_Regl_Echeance) = Color.Red
            ElseIf FaireDate(TmpDate) >= FaireDate(Now) Then
                TabREGL.Item(indexTab, Col_Regl_Echeance) = TmpDate
            End If
            TabREGL.Item(indexTab, Col_Regl_Montant) = DB.Read("Montant")
            ' The total adds Montant from every record read, so it matches the sum of the amount
            ' column.
            Total += DB.Read("Montant")

        Loop
        DB.Reader_Close()

        ' MAJ du tableau 
        TabREGL.EndInit()
        'Autosize des cols
        TabREGL.AutoSizeCols(30)
        TabREGL.Refresh()

        ' Affichage du total
        lblTotal.Text = FormatNombre(Total)

        oRegl = Nothing
        ' The connection is disposed only after the reader has been closed.
        DB.Dispose()
        DB = Nothing
    End Sub

    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click
        Dim oFlexExport As New clsFlexExport
        oFlexExport.Tableau = TabREGL
        oFlexExport.Titre = lblTitre.Text
        ' Column 4 is Col_Regl_Montant. Its total is parsed back from lblTotal's text, so it
        ' reflects the last refresh.
        oFlexExport.Col_Total(4) = FaireNombre(lblTotal.Text)
        oFlexExport.Imprimer()
        oFlexExport = Nothing
    End Sub
    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click
        Dim oFlexExport As New clsFlexExport
        oFlexExport.Tableau = TabREGL
        oFlexExport.Titre = lblTitre.Text
        oFlexExport.Col_Total(4) = FaireNombre(lblTotal.Text)
        oFlexExport.Excel()
        oFlexExport = Nothing
    End Sub

    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click
        Dim oFlexExport As New clsFlexExport
        oFlexExport.Tableau = TabREGL
        oFlexExport.Titre = lblTitre.Text
        oFlexExport.Col_Total(4) = FaireNombre(lblTotal.Text)
        oFlexExport.Pdf()
        oFlexExport = Nothing
    End Sub

    Private Sub cmdActualiser_Click(sender As Object, e As EventArgs) Handles cmdActualiser.Click
        REGL_Actualiser()
    End Sub

    ''' <summary>
    ''' Column widths are refitted on each resize with the same setting as after a refresh.
    ''' </summary>
    Private Sub frmREGL_Previsionnel_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        TabREGL.AutoSizeCols(30)
    End Sub
End Class
