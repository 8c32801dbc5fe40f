Imports Microsoft.Office.Interop

''' <summary>
''' Holds a query, a date range, a window title and a column list, and Afficher shows the query's
''' rows in a grid dialog.
''' </summary>
Public Class clsStats_Detail

    Public Enum eFormat
        Chaines = 1
        Dates = 2
        Nombres = 3
    End Enum
    Private pSQL As String
    Public Date_Debut As DateTime
    Public Date_Fin As DateTime
    Public Titre As String
    ''' <summary>
    ''' Colonnes is used from index 1. Slot 0, allocated by the constructor, stays empty, and
    ''' NbColonnes counts the added columns. After two Add calls, Colonnes has three slots and
    ''' NbColonnes is 2.
    ''' </summary>
    Public Colonnes() As sUneColonne
    Public NbColonnes As Integer = 0

    Public Structure sUneColonne
        Dim Champ As String
        Dim Libelle As String
        Dim Format As eFormat
    End Structure

    Public Sub New(ByVal Requete_SQL As String, ByVal Titre_Fenetre As String, ByVal Date_Debut_Detail As DateTime, ByVal Date_Fin_Detail As DateTime)
        ReDim Colonnes(0 To NbColonnes)
        SQL = Requete_SQL
        Date_Debut = Date_Debut_Detail
        Date_Fin = Date_Fin_Detail
        Titre = Titre_Fenetre
    End Sub
    Public Property SQL() As String
        Get
            Return pSQL
        End Get
        Set(ByVal Value As String)
            pSQL = Value
        End Set
    End Property

    ''' <summary>
    ''' The order of Add calls sets the grid order: grid column i shows Colonnes(i + 1).
    ''' </summary>
    Public Sub Add(ByVal Champ As String, ByVal Libelle As String, ByVal Format As eFormat)
        NbColonnes += 1
        ReDim Preserve Colonnes(0 To NbColonnes)
        Colonnes(NbColonnes).Champ = Champ
        Colonnes(NbColonnes).Libelle = Libelle
        Colonnes(NbColonnes).Format = Format
    End Sub
    Public Sub Afficher()
        Dim DB As ClsDatabase
        Dim i As Integer
        Dim iRow As Integer
        Dim Fenetre As frmStats_Detail
        Dim Ok As Boolean = False

        ' A start date after the end date returns without showing anything.
        If Date_Debut > Date_Fin Then Exit Sub
        Fenetre = New frmStats_Detail

        With Fenetre
            .Text = Titre
            .lblTitre.Text = "Du " & FormatDate(Date_Debut) & " au " & FormatDate(Date_Fin)
        End With

        With Fenetre.TabDetail
            .BeginInit()
            ' Row 0 is the header row and receives each column's Libelle.
            .Rows = 1
            .Cols = NbColonnes
            For i = 0 To NbColonnes - 1
                .Item(0, i) = Colonnes(i + 1).Libelle
                Select Case Colonnes(i + 1).Format
                    Case eFormat.Chaines
                        .ColAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
                    Case eFormat.Dates
                        ' Dates columns are typed as DateTime and shown as dd/MM/yyyy. Nombres
                        ' columns are Decimal with two decimals and right alignment.
                        .ColDataType(i) = Now.GetType
                        .ColFormat(i) = "dd/MM/yyyy"
                        .ColAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
                    Case eFormat.Nombres
                        .ColDataType(i) = Decimal.Zero.GetType
                        .ColFormat(i) = "#,##0.00"
                        .ColAlignment(i) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

                End Select
            Next
        End With
        DB = New ClsDatabase
        DB.SQL = SQL
        DB.Reader()

        With Fenetre.TabDetail
            While DB.Reader_Next
                ' Each record is appended at the current row count. Each Champ must name a column
                ' returned by the query.
                iRow = .Rows
                .Rows += 1
                For i = 0 To NbColonnes - 1
                    .Item(iRow, i) = DB.Read(Colonnes(i + 1).Champ)
                Next
            End While
        End With

        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing

        With Fenetre.TabDetail
            .EndInit()
            .Refresh()
            .AutoSizeCols()
            ' The dialog is shown only when at least one data row was read. An empty result
            ' disposes the form silently.
            If .Rows > 1 Then Fenetre.ShowDialog()
        End With
        Fenetre.Dispose()
        Fenetre = Nothing

    End Sub

End Class
