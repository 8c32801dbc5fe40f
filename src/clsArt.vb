''' <summary>
''' Handles catalogue articles: loading one into the shared Art structure, adding, editing,
''' deleting, searching, importing from a spreadsheet, printing an article sheet, and tracking stock
''' quantities. Nearly every method opens its own ClsDatabase, builds SQL text, runs it and disposes
''' the connection. The exception is the three-argument Supprimer, which borrows its caller's
''' connection. ChargeART, Ajouter and Modifier fill Art; Imprimer and the PrintPage handler read
''' it. Most methods that change stock or article data end with CheckART_Stock_Alerte, which can
''' open Stock_Afficher. Printing keeps its progress in the Print_* fields between PrintPage calls,
''' and Imprimer resets them before each preview.
''' </summary>
Public Class clsArt

    ''' <summary>
    ''' Declared WithEvents so that Printer_PrintPage stays bound to it. Imprimer assigns a fresh
    ''' PrintDocument on every call, and VB moves the Handles binding to the new instance.
    ''' </summary>
    Private WithEvents Printer As New Drawing.Printing.PrintDocument
    Private WithEvents Apercu As New frmPrint_Apercu
    ''' <summary>
    ''' Vertical drawing position in millimetres, because PrintPage sets the page unit to
    ''' millimetres. It goes back to 10 at the top of every page.
    ''' </summary>
    Private Print_Y As Single = 10
    ''' <summary>
    ''' Page number shown in the footer. It goes up after each page and returns to 1 once the whole
    ''' sheet has been printed.
    ''' </summary>
    Private Print_Page As Single = 1
    ''' <summary>
    ''' Section of the article sheet still to draw: 1 is the title and 10 is the price list. It
    ''' survives between PrintPage calls, so a page that runs out of room resumes at the unfinished
    ''' section on the next page.
    ''' </summary>
    Private Print_Etape As Single = 1
    ''' <summary>
    ''' One-based index into Art_Caract or Art_Prix where the next page must resume. Those are VB
    ''' Collections, whose items start at 1.
    ''' </summary>
    Private Print_SousEtape As Single = 1
    ''' <summary>
    ''' In-memory copy of one ART row. IDs and flags are kept as strings because they are
    ''' concatenated straight into SQL. Art_Caract holds sArt_Caract values and Art_Prix holds
    ''' sArt_Prix values.
    ''' </summary>
    Structure sArt
        Public Art_ID As String
        Public Art_Reference As String
        Public Art_Libelle As String
        Public Art_ReferenceFRS As String
        Public Art_Commentaire As String
        Public TVA_ID As String
        Public Unite_ID As String
        Public Art_Fam_ID As String
        Public Art_Actif As String
        Public Art_Caract As Collection
        Public Art_Prix As Collection
    End Structure
    ''' <summary>
    ''' One price tier. A row with Art_Qte_Min and Art_Qte_Max both at -1 is the single price for
    ''' any quantity. Ajouter and Modifier write that marker, and GetPuHT and the print routine test
    ''' for it.
    ''' </summary>
    Structure sArt_Prix
        Public Art_Qte_Min As Decimal
        Public Art_Qte_Max As Decimal
        Public Art_Prix As Decimal
    End Structure
    ''' <summary>
    ''' Characteristic name and value. Ajouter and Modifier first blank Art_Caract_ID, then replace
    ''' it with the value Insert returns.
    ''' </summary>
    Structure sArt_Caract
        Public Art_Caract_ID As String
        Public Art_Caract As String
        Public Art_Valeur As String
    End Structure
    ''' <summary>
    ''' The current article. Because it is a structure, assigning Nothing clears every field
    ''' including both collections, so each reset below recreates them before any Add.
    ''' </summary>
    Public Art As sArt


    ''' <summary>
    ''' Creates empty collections so callers can add prices or characteristics without checking for
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        Art.Art_Caract = New Collection
        Art.Art_Prix = New Collection
    End Sub

    ''' <summary>
    ''' Creates the collections before loading. ChargeART exits at once for "" or "0", and in that
    ''' case these are the collections Art keeps.
    ''' </summary>
    Public Sub New(ByVal ART_ID As String)
        Art.Art_Caract = New Collection
        Art.Art_Prix = New Collection
        ChargeART(ART_ID)
    End Sub

    ''' <summary>
    ''' Opens the stock-entry management form modally and releases it once it closes.
    ''' </summary>
    Public Sub ART_Stock_Entree_Gestion()

        Dim FRM As New frmART_Stock_Entree_Gestion
        FRM.ShowDialog()
        FRM.Dispose()
        FRM = Nothing

    End Sub

    ''' <summary>
    ''' Quantity of one article before and after an edit made elsewhere. STOCK_Ajuster turns the
    ''' pair into a stock movement.
    ''' </summary>
    Public Structure sART_Stock_Variation
        Public ART_ID As String
        Public Qte_Initiale As Decimal
        Public Qte_Final As Decimal
    End Structure

    ''' <summary>
    ''' Applies each change to ART_STOCK, but only for articles flagged ART_IsStock=1, then runs a
    ''' stock alert check over all articles unless Show_Alerte is False. A Nothing list returns at
    ''' once, without the alert check.
    ''' </summary>
    Public Sub STOCK_Ajuster(ByVal Liste() As sART_Stock_Variation, Optional ByVal Show_Alerte As Boolean = True)
        If IsNothing(Liste) Then Exit Sub
        Dim i As Integer = 0
        Dim DB As New ClsDatabase
        With DB
            For i = 0 To Liste.Length - 1
                ' Entries whose quantity did not change send no query.
                If Liste(i).Qte_Final <> Liste(i).Qte_Initiale Then
                    ' Takes away the new quantity and gives back the old one. For example, initial
                    ' 3 and final 5 gives ART_STOCK-5+3, a net drop of 2; initial 5 and final 0
                    ' raises the stock by 5.
                    .SQL = "UPDATE ART SET ART_STOCK=ART_STOCK-" & ModNombre.FormatNombreSQL(Liste(i).Qte_Final) & "+" & ModNombre.FormatNombreSQL(Liste(i).Qte_Initiale) & " WHERE ART_IsStock=1 AND ART_ID=" & Liste(i).ART_ID
                    .Execute()
                End If
            Next
            .Dispose()
        End With
        DB = Nothing
        ' No argument means ART_ID "0", so the check covers every stocked article.
        If Show_Alerte Then Me.CheckART_Stock_Alerte()
    End Sub

    ''' <summary>
    ''' Result of adding or editing a stock entry: the dialog outcome, the entry's quantity, the
    ''' amount actually applied to ART_STOCK, and the entry ID.
    ''' </summary>
    Public Structure sART_Stock_Entree
        Public DialogResult As DialogResult
        Public ART_STOCK_ENTREE_Qte As Decimal
        Public ART_STOCK_ENTREE_Qte_Difference As Decimal
        Public ART_STOCK_ENTREE_ID As String
    End Structure

    ''' <summary>
    ''' Shows the shared stock-entry form dated today. On OK it inserts an ART_STOCK_ENTREE row,
    ''' adds its quantity to the article's ART_STOCK, and checks that article's alert. On cancel it
    ''' returns both quantities at 0 and the ID "0".
    ''' </summary>
    Public Function ART_Stock_Entree_Ajouter(ByVal ART_ID As String) As sART_Stock_Entree
        Dim FRM As New frmART_Stock_Modifier
        FRM.cldART_Stock_entree_Date.Value = Now()
        FRM.Text = "Ajouter une entrée de stock"
        FRM.lblTitre.Text = "Entrée de stock"
        ' The same form serves ART_Stock_Entree_Modifier, which brings cmdModifier forward
        ' instead. The button on top decides which action the form offers.
        FRM.CmdAjouter.BringToFront()

        Dim R As sART_Stock_Entree
        R.ART_STOCK_ENTREE_Qte = 0
        R.ART_STOCK_ENTREE_Qte_Difference = 0
        ' The integer 0 becomes the string "0" in this String field.
        R.ART_STOCK_ENTREE_ID = 0
        R.DialogResult = FRM.ShowDialog
        If R.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim DB As New ClsDatabase
            With DB
                ' Values are turned into SQL literal text first. The date is placed between #
                ' delimiters in the INSERT below, and numbers go through FaireNombre then
                ' FormatNombreSQL.
                Dim ART_Stock_entree_Date As String = ModDate.FormatDateSQL(FRM.cldART_Stock_entree_Date.Value)
                Dim ART_Stock_entree_Nom As String = FRM.txtART_Stock_entree_Nom.TextSQL
                Dim ART_Stock_entree_Prix_Achat_HT As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_STOCK_ENTREE_Prix_Achat_HT.Text))
                Dim ART_Stock_entree_Qte As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock_entree_Qte.Text))
                .SQL = "INSERT INTO ART_STOCK_ENTREE (ART_ID, ART_STOCK_ENTREE_Date, ART_STOCK_ENTREE_Nom, "
                .SQL += "ART_STOCK_ENTREE_Prix_Achat_HT, ART_STOCK_ENTREE_Qte) VALUES ("
                .SQL += ART_ID & ", "
                .SQL += "#" & ART_Stock_entree_Date & "#, "
                .SQL += "'" & ART_Stock_entree_Nom & "', "
                .SQL += ART_Stock_entree_Prix_Achat_HT & ", "
                .SQL += ART_Stock_entree_Qte & ")"
                ' Insert is given the key column and table, and its return value becomes the new
                ' entry's ID.
                R.ART_STOCK_ENTREE_ID = .Insert("ART_STOCK_ENTREE_ID", "ART_STOCK_ENTREE")
                R.ART_STOCK_ENTREE_Qte = ModNombre.FaireNombre(FRM.txtART_Stock_entree_Qte.Text)
                ' For a new entry the whole quantity is new stock, so the difference equals the
                ' quantity.
                R.ART_STOCK_ENTREE_Qte_Difference = R.ART_STOCK_ENTREE_Qte
                ' Unlike STOCK_Ajuster, this UPDATE has no ART_IsStock condition, so the stock
                ' column changes even for articles that are not stock-managed.
                .SQL = "UPDATE ART SET ART_STOCK=ART_STOCK+" & ModNombre.FormatNombreSQL(R.ART_STOCK_ENTREE_Qte_Difference) & " WHERE ART_ID=" & ART_ID
                .Execute()
                .Dispose()
            End With
            DB = Nothing

            ' Checks only the article whose stock just rose.
            Me.CheckART_Stock_Alerte(ART_ID)

        End If
        FRM.Dispose()
        FRM = Nothing

        Return R
    End Function

    ''' <summary>
    ''' Undoes a stock entry: reads its quantity and article, subtracts that quantity from
    ''' ART_STOCK, then deletes the entry. Returns False only when the user answers No. ShowMessage
    ''' False skips the question, for callers that have already asked.
    ''' </summary>
    Public Function ART_Stock_Entree_Supprimer(ByVal ART_STOCK_ENTREE_ID As String, Optional ByVal ShowMessage As Boolean = True) As Boolean
        If ShowMessage = True Then
            If MsgBox("Etes-vous sûr de vouloir supprimer cette entrée et restaurer le stock ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        Dim DB As New ClsDatabase
        Dim ART_STOCK_ENTREE_Qte As String = "0"
        Dim ART_ID As String = ""
        With DB
            ' The join with ART supplies the entry's article ID and only matches entries whose
            ' article still exists.
            .SQL = "SELECT ART_STOCK_ENTREE_Qte, ART.ART_ID "
            .SQL += "FROM ART_STOCK_ENTREE, ART "
            .SQL += "WHERE ART.ART_ID=ART_STOCK_ENTREE.ART_ID "
            .SQL += "AND ART_STOCK_ENTREE_ID=" & ART_STOCK_ENTREE_ID
            .Reader()
            If .Reader_Next Then
                ' The quantity is stored already in SQL number form because it goes straight into
                ' the UPDATE below. It stays "0" when no row matches.
                ART_STOCK_ENTREE_Qte = ModNombre.FormatNombreSQL(.Read("ART_STOCK_ENTREE_Qte"))
                ART_ID = .Read("ART_ID")
            End If
            .Reader_Close()
            ' Reverses the increase made when the entry was added.
            .SQL = "UPDATE ART SET ART_STOCK=ART_STOCK-" & ART_STOCK_ENTREE_Qte & " WHERE ART_ID=" & ART_ID
            .Execute()
            .SQL = "DELETE * FROM ART_STOCK_ENTREE WHERE ART_STOCK_ENTREE_ID=" & ART_STOCK_ENTREE_ID
            .Execute()
            .Dispose()
        End With
        DB = Nothing

        ' Runs after the subtraction, since removing an entry can push an article under its
        ' threshold.
        Me.CheckART_Stock_Alerte(ART_ID)

        Return True
    End Function

    ''' <summary>
    ''' Loads an existing entry into the shared form and keeps its quantity as the baseline. On OK
    ''' it rewrites the row and moves ART_STOCK by only the change. For example, editing 10 to 7
    ''' gives a difference of -3, so stock falls by 3. On cancel the difference stays 0 and nothing
    ''' is written.
    ''' </summary>
    Public Function ART_Stock_Entree_Modifier(ByVal ART_STOCK_ENTREE_ID As String) As sART_Stock_Entree
        Dim R As sART_Stock_Entree
        Dim FRM As New frmART_Stock_Modifier
        ' Stays "0" if the entry is not found.
        Dim ART_ID As String = "0"

        FRM.Text = "Modifier une entrée de stock"
        FRM.lblTitre.Text = "Entrée de stock"
        FRM.cmdModifier.BringToFront()
        Dim DB As New ClsDatabase
        With DB
            .SQL = "SELECT * FROM ART_STOCK_ENTREE WHERE ART_STOCK_ENTREE_ID=" & ART_STOCK_ENTREE_ID
            .Reader()
            If .Reader_Next Then
                FRM.cldART_Stock_entree_Date.Value = .Read("ART_Stock_entree_Date")
                FRM.txtART_Stock_entree_Nom.Text = .Read("ART_Stock_entree_Nom")
                FRM.txtART_STOCK_ENTREE_Prix_Achat_HT.Text = ModNombre.FormatNombre(.Read("ART_STOCK_ENTREE_Prix_Achat_HT"))
                FRM.txtART_Stock_entree_Qte.Text = ModNombre.FormatNombre(.Read("ART_Stock_entree_Qte"))
                ' The old quantity is kept before the dialog opens so the difference can be worked
                ' out afterwards.
                R.ART_STOCK_ENTREE_Qte = .Read("ART_Stock_entree_Qte")
                ART_ID = .Read("ART_ID")
            End If
            .Reader_Close()
            .Dispose()
        End With
        DB = Nothing

        ' Set before the dialog opens so that a cancelled edit reports no stock movement.
        R.ART_STOCK_ENTREE_Qte_Difference = 0
        R.ART_STOCK_ENTREE_ID = ART_STOCK_ENTREE_ID
        R.DialogResult = FRM.ShowDialog
        If R.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim BD As New ClsDatabase
            With BD
                Dim ART_Stock_entree_Date As String = ModDate.FormatDateSQL(FRM.cldART_Stock_entree_Date.Value)
                Dim ART_Stock_entree_Nom As String = FRM.txtART_Stock_entree_Nom.TextSQL
                Dim ART_Stock_entree_Prix_Achat_HT As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_STOCK_ENTREE_Prix_Achat_HT.Text))
                Dim ART_Stock_entree_Qte As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock_entree_Qte.Text))
                .SQL = "UPDATE ART_STOCK_ENTREE SET "
                .SQL += "ART_STOCK_ENTREE_Date=#" & ART_Stock_entree_Date & "#, "
                .SQL += "ART_STOCK_ENTREE_Nom='" & ART_Stock_entree_Nom & "', "
                .SQL += "ART_STOCK_ENTREE_Prix_Achat_HT=" & ART_Stock_entree_Prix_Achat_HT & ", "
                .SQL += "ART_STOCK_ENTREE_Qte=" & ART_Stock_entree_Qte & " "
                .SQL += "WHERE ART_STOCK_ENTREE_ID=" & ART_STOCK_ENTREE_ID
                .Execute()
                ' Must run before the next line overwrites ART_STOCK_ENTREE_Qte. In the other
                ' order the difference would always be 0.
                R.ART_STOCK_ENTREE_Qte_Difference = ModNombre.FaireNombre(FRM.txtART_Stock_entree_Qte.Text) - R.ART_STOCK_ENTREE_Qte
                R.ART_STOCK_ENTREE_Qte = ModNombre.FaireNombre(FRM.txtART_Stock_entree_Qte.Text)
                .SQL = "UPDATE ART SET ART_STOCK=ART_STOCK+" & ModNombre.FormatNombreSQL(R.ART_STOCK_ENTREE_Qte_Difference) & " WHERE ART_ID=" & ART_ID
                .Execute()
                .Dispose()
            End With
            BD = Nothing
            ' Re-checks the edited entry's article, whether its stock went up or down.
            Me.CheckART_Stock_Alerte(ART_ID)
        End If
        FRM.Dispose()
        FRM = Nothing

        Return R
    End Function

    ''' <summary>
    ''' Looks for any stocked article that is empty or under its threshold, limited to one article
    ''' when ART_ID is not "0". If one is found it asks whether to open the stock view. TOP 1 is
    ''' enough because only the existence of a match matters.
    ''' </summary>
    Public Sub CheckART_Stock_Alerte(Optional ByVal ART_ID As String = "0")
        Dim DB As New ClsDatabase
        Dim IsAlert As Boolean = False
        With DB
            .SQL = "SELECT TOP 1 ART_ID FROM ART "
            .SQL += "WHERE ART_IsSTOCK=1 "
            If ART_ID <> "0" Then .SQL += "AND ART_ID=" & ART_ID & " "
            ' Without a personal threshold the alert fires at zero or below. With
            ' ART_ISStock_Alerte=1 it fires at or below ART_STOCK_Alerte, so a threshold of 5 with
            ' 5 in stock already alerts.
            .SQL += "AND ((ART_ISStock_Alerte=0 AND ART_STOCK<=0) OR (ART_ISStock_Alerte=1 AND ART_STOCK<=ART_STOCK_Alerte)) "
            .Reader()
            If .Reader_Next Then
                IsAlert = True
            End If
            .Reader_Close()
            .Dispose()
        End With
        DB = Nothing

        If IsAlert Then
            If MsgBox("Certains articles ont atteint leur stock alerte ou sont épuisés. Voulez-vous voir l'état des stocks ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Stock_Afficher()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick one article and loads it into Art. Returns True only when a row was
    ''' chosen and loaded; Art is left untouched on cancel.
    ''' </summary>
    Public Function Selectionner(Optional ByVal Only_IsStock As Boolean = False) As Boolean
        Dim FRM As New frmART_Selectionner
        Dim R As Boolean = False
        FRM.ART_Load(Only_IsStock)
        If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Row 0 is the header row, since Flex_Charge starts the grid at one row and appends
            ' data after it. Anything below 1 means no article row is selected.
            If FRM.TabArt.Row < 1 Then
                R = False
            Else
                ' Column 0 holds ART_ID, as filled by Flex_Charge.
                Me.ChargeART(FRM.TabArt.Item(FRM.TabArt.Row, 0))
                R = True
            End If
        End If
        FRM.Dispose()
        FRM = Nothing
        Return R
    End Function

    ''' <summary>
    ''' Multi-row version of Selectionner. It returns the ART_ID of each selected row, in selection
    ''' order, without loading Art. On cancel the collection comes back empty.
    ''' </summary>
    Public Function SelectionnerMultiple(Optional ByVal Only_IsStock As Boolean = False) As Collection
        Dim FRM As New frmART_Selectionner
        Dim R As New Collection
        FRM.ART_Load(Only_IsStock)
        FRM.TabArt.AllowBigSelection = True
        If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            ' SelectedRows is the number of selected rows, and SelectedRow(i) gives the grid row
            ' index of the i-th one.
            For i = 0 To FRM.TabArt.SelectedRows - 1
                R.Add(FRM.TabArt.Item(FRM.TabArt.SelectedRow(i), 0))
            Next i
        End If
        FRM.Dispose()
        FRM = Nothing
        Return R
    End Function

    ''' <summary>
    ''' Searches active articles whose reference, label, comment or supplier reference contains the
    ''' text, then fills the grid through Flex_Charge. An empty search returns before anything runs
    ''' and leaves the grid as it was.
    ''' </summary>
    Public Sub Flex_Recherche(ByVal Rechercher As String, ByVal TreeART_FAM As System.Windows.Forms.TreeView, ByVal TabArt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        If Rechercher = "" Then Exit Sub
        ' Doubling single quotes keeps the search text inside the quoted LIKE literals.
        Dim My_Search As String = Replace(Rechercher, "'", "''")
        Dim SQL As String = ""

        ' PRIX is the highest of the article's tier prices. PRIX_TTC adds the tax rate, so 100 at
        ' a rate of 20 gives 100*(1+20/100)=120. The LEFT JOINs keep articles that have no price,
        ' tax or unit row.
        SQL = "SELECT ART.ART_ID, ART_Libelle, ART_Reference, ART_ReferenceFRS, UNITE_LIBELLE, MAX(ART_PRIX) AS PRIX, (MAX(ART_PRIX)* (1+(TVA_Taux/100))) AS PRIX_TTC  "
        SQL += "FROM (((ART "
        SQL += "LEFT JOIN ART_PRIX ON (ART.ART_ID=ART_PRIX.ART_ID)) "
        SQL += "LEFT JOIN TVA ON (ART.TVA_ID=TVA.TVA_ID)) "
        SQL += "LEFT JOIN UNITE ON (ART.UNITE_ID=UNITE.UNITE_ID)) "
        ' ART_ACTIF=1 is what Supprimer writes for articles it cannot delete, so this filter hides
        ' them from search.
        SQL += "WHERE ART_ACTIF=0  "
        SQL += "AND (ART_REFERENCE LIKE '%" & My_Search & "%' "
        SQL += "     OR ART_LIBELLE LIKE '%" & My_Search & "%' "
        SQL += "     OR ART_COMMENTAIRE LIKE '%" & My_Search & "%' "
        SQL += "     OR ART_REFERENCEFRS LIKE '%" & My_Search & "%') "
        ' Grouping folds the several ART_PRIX rows of one article into a single result row for the
        ' MAX above.
        SQL += "GROUP BY ART.ART_ID, ART_Libelle, ART_Reference, ART_ReferenceFRS, UNITE_Libelle, TVA_Taux  "
        SQL += "ORDER BY ART_Reference, ART_Libelle "

        Flex_Charge(SQL, TreeART_FAM, TabArt)

    End Sub

    ''' <summary>
    ''' Runs any article query into the grid: columns 0 to 6 hold ID, reference, supplier reference,
    ''' label, unit, price before tax and price with tax. A row whose ART_ID equals the previous
    ''' row's is skipped, so duplicates collapse only when they arrive next to each other.
    ''' </summary>
    Public Sub Flex_Charge(ByVal SQL As String, ByVal TreeART_FAM As System.Windows.Forms.TreeView, ByVal TabArt As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        Dim U As New clsUnite
        Dim oldID As Integer = -1
        ' The grid is cut back to its header before the guards, so it ends up empty even when the
        ' method exits early.
        TabArt.Rows = 1

        ' No selected tree node, or an empty query, leaves only the header row.
        If TreeART_FAM.SelectedNode Is Nothing Then Exit Sub
        If SQL = "" Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim DB As New ClsDatabase
        With DB
            .SQL = SQL
            .Reader()
            Dim row As Integer
            ' BeginUpdate and EndUpdate bracket the row appends so the grid redraws once at the
            ' end.
            TabArt.BeginUpdate()
            Do While .Reader_Next
                If .Read("ART_ID") <> oldID Then
                    oldID = .Read("ART_ID")
                    row = TabArt.Rows
                    TabArt.Rows = row + 1
                    TabArt.Item(row, 0) = .Read("ART_ID")
                    TabArt.Item(row, 1) = .Read("ART_Reference")
                    TabArt.Item(row, 2) = .Read("ART_ReferenceFRS")
                    TabArt.Item(row, 3) = .Read("ART_Libelle")
                    TabArt.Item(row, 4) = .Read("UNITE_LIBELLE")
                    TabArt.Item(row, 5) = .Read("PRIX")
                    TabArt.Item(row, 6) = ModNombre.FaireNombre(.Read("PRIX_TTC"))
                End If
            Loop
            .Reader_Close()
            TabArt.EndUpdate()
            TabArt.AutoSizeCols(30)
            TabArt.Refresh()
            U = Nothing
            .Dispose()
        End With
        DB = Nothing
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Replaces Art with the stored article, its price tiers sorted by minimum quantity, and its
    ''' characteristics in ID order. "" and "0" return without touching Art. An ID with no ART row
    ''' leaves Art empty, with Art_ID Nothing and fresh empty collections.
    ''' </summary>
    Public Sub ChargeART(ByVal ART_ID As String)
        If ART_ID = "" Or ART_ID = "0" Then Exit Sub

        Dim DB As New ClsDatabase
        Dim Newart As sArt_Caract
        Dim NewPrix As sArt_Prix

        With DB
            ' Clears every field, then recreates the collections that the clear set to Nothing.
            Art = Nothing
            Art.Art_Caract = New Collection
            Art.Art_Prix = New Collection
            .SQL = "SELECT * FROM ART WHERE ART_ID=" & ART_ID
            .Reader()
            If .Reader_Next Then
                Art.Unite_ID = .Read("UNITE_ID")
                Art.TVA_ID = .Read("TVA_ID")
                Art.Art_Reference = .Read("ART_Reference")
                Art.Art_Libelle = .Read("ART_Libelle")
                Art.Art_ReferenceFRS = .Read("ART_ReferenceFRS")
                Art.Art_Commentaire = .Read("ART_Commentaire")
                Art.Art_Fam_ID = .Read("ART_FAM_ID")
                Art.Art_Actif = .Read("ART_Actif")
                Art.Art_ID = ART_ID
                ' The single DB object serves three queries in a row, so each reader is closed
                ' before the next query is run.
                .Reader_Close()
                ' Ordering by ART_QTE_MIN puts any -1 single-price row first and the tiers in
                ' rising order. The printed sheet lists them in that order.
                .SQL = "SELECT * FROM ART_PRIX WHERE ART_ID=" & ART_ID & " ORDER BY ART_QTE_MIN"

                .Reader()
                Do While .Reader_Next
                    NewPrix.Art_Prix = .Read("ART_PRIX")
                    NewPrix.Art_Qte_Min = .Read("ART_QTE_MIN")
                    NewPrix.Art_Qte_Max = .Read("ART_QTE_MAX")
                    ' NewPrix is a structure, so Add stores a boxed copy. Reusing the same
                    ' variable on the next row does not alter items already added.
                    Art.Art_Prix.Add(NewPrix)
                Loop
                .Reader_Close()
                .SQL = "SELECT * FROM ART_CARACT WHERE ART_ID=" & ART_ID & " ORDER BY ART_CARACT_ID"
                .Reader()
                Do While .Reader_Next
                    Newart.Art_Caract = .Read("ART_CARACT")
                    Newart.Art_Valeur = .Read("ART_VALEUR")
                    Newart.Art_Caract_ID = .Read("ART_CARACT_ID")
                    Art.Art_Caract.Add(Newart)
                Loop
            End If
            ' Closes the first reader when no article was found, or the characteristics reader
            ' otherwise.
            .Reader_Close()
            .Dispose()
        End With
        DB = Nothing
    End Sub

    ''' <summary>
    ''' Opens the article form empty, with the family either given or the root. On OK it inserts the
    ''' ART row, then its prices, then its characteristics, records each step in Art, and checks the
    ''' new article's alert. The return value is True on OK and False on cancel.
    ''' </summary>
    Public Function Ajouter(Optional ByVal ART_FAM_ID As String = "0") As Boolean
        Dim FRM As New frmART_Modifier
        Art = Nothing
        Art.Art_Caract = New Collection
        Art.Art_Prix = New Collection
        FRM.Text = "Ajouter un article"
        FRM.lblTitre.Text = "Ajouter un article"
        FRM.CmdAjouter.BringToFront()
        Dim i As Integer
        Dim My_Art As sArt
        My_Art.Art_Caract = New Collection
        My_Art.Art_Prix = New Collection

        Dim NewCaract As sArt_Caract
        Dim NewPrix As sArt_Prix
        Dim Fam As New clsArt_Fam
        ' "0" means no family was given, so the root family's ID is put in the Tag, where the
        ' insert later reads it.
        If ART_FAM_ID <> "0" Then
            FRM.cmdART_FAM_Libelle.Text = Fam.GetNomFamille(ART_FAM_ID)
            FRM.cmdART_FAM_Libelle.Tag = ART_FAM_ID
        Else
            FRM.cmdART_FAM_Libelle.Tag = Fam.GetRacine_ID
        End If
        Fam = Nothing
        ' Hidden because there is no ART_ID to attach a stock entry to until the insert has run.
        FRM.cmdStock_Entree_Ajouter.Visible = False
        If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim DB As New ClsDatabase
            With DB
                Cursor.Current = Cursors.WaitCursor
                Art.Art_Actif = "0"
                Art.Art_Commentaire = FRM.txtART_Commentaire.Text
                Art.Art_Fam_ID = FRM.cmdART_FAM_Libelle.Tag
                Art.Art_Libelle = FRM.txtART_Libelle.Text
                Art.Art_ReferenceFRS = FRM.txtART_ReferenceFRS.Text
                Art.TVA_ID = CType(FRM.cmdART_TVA_ID.SelectedItem, ClsItem).ID
                Art.Unite_ID = CType(FRM.cmbUnite_Libelle.SelectedItem, ClsItem).ID
                Art.Art_Reference = FRM.txtART_Reference.Text
                ' Art keeps the text as typed for display and printing. My_Art keeps quote-doubled
                ' copies for the SQL.
                My_Art.Art_Reference = FRM.txtART_Reference.TextSQL
                ' A read-only reference field is the sign of automatic numbering. Any #NUMAUTO# in
                ' the text becomes the next counter value padded to six digits; for example, last
                ' value 41 gives 42 and "000042". The counter is advanced before the insert below.
                If FRM.txtART_Reference.ReadOnly Then
                    Dim BigZ As Integer = ModSouche.Souche_GetLast(eSouche.Art) + 1
                    ModSouche.Souche_Incremente(BigZ, eSouche.Art)
                    Dim IDAUTO As String = BigZ
                    IDAUTO = IDAUTO.PadLeft(6, "0")
                    Art.Art_Reference = Replace(Art.Art_Reference, "#NUMAUTO#", IDAUTO)
                End If
                ' Rebuilt from Art_Reference so that the SQL copy carries the generated number.
                ' This overrides the TextSQL value set a few lines earlier.
                My_Art.Art_Reference = Replace(Art.Art_Reference, "'", "''")
                My_Art.Art_Actif = "0"
                My_Art.Art_Commentaire = FRM.txtART_Commentaire.TextSQL
                My_Art.Art_Fam_ID = FRM.cmdART_FAM_Libelle.Tag
                My_Art.Art_Libelle = FRM.txtART_Libelle.TextSQL
                My_Art.Art_ReferenceFRS = FRM.txtART_ReferenceFRS.TextSQL
                My_Art.TVA_ID = Art.TVA_ID
                My_Art.Unite_ID = Replace(Art.Unite_ID, "'", "''")

                ' The check boxes become the 0/1 flags stored in ART.
                Dim ART_IsStock As String = BoolToInt(FRM.chkART_IsStock.Checked)
                Dim ART_Stock As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock.Text))
                Dim ART_IsStock_Alerte As String = BoolToInt(FRM.chkART_IsStock_Alerte.Checked)
                Dim ART_Stock_Alerte As String = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock_alerte.Text))

                .SQL = "INSERT INTO ART (ART_Reference, Art_Libelle, ART_ReferenceFRS, ART_Commentaire, "
                .SQL += "TVA_ID, UNITE_ID, ART_FAM_ID, ART_Actif, ART_IsStock, ART_Stock, ART_IsStock_Alerte, ART_Stock_Alerte) VALUES ('"
                .SQL += My_Art.Art_Reference & "','" & My_Art.Art_Libelle & "','" & My_Art.Art_ReferenceFRS
                .SQL += "','" & My_Art.Art_Commentaire & "'," & My_Art.TVA_ID & "," & My_Art.Unite_ID & ","
                .SQL += My_Art.Art_Fam_ID & "," & My_Art.Art_Actif & ","
                .SQL += ART_IsStock & ", "
                .SQL += ART_Stock & ", "
                .SQL += ART_IsStock_Alerte & ", "
                .SQL += ART_Stock_Alerte & ")"
                ' The key returned by Insert is later used to link the prices and characteristics.
                Art.Art_ID = .Insert("ART_ID", "ART")
                My_Art.Art_ID = Art.Art_ID
                ' A single price is stored as one row with both quantity bounds at -1, the marker
                ' that GetPuHT and printing test for.
                If FRM.OptPrixUnique.Checked Then
                    NewPrix.Art_Prix = ModNombre.FaireNombre(FRM.txtART_Prix.Text)
                    NewPrix.Art_Qte_Max = -1
                    NewPrix.Art_Qte_Min = -1
                    Art.Art_Prix.Add(NewPrix)
                    .SQL = "INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES ("
                    .SQL += My_Art.Art_ID & ",-1,-1," & ModNombre.FormatNombreSQL(NewPrix.Art_Prix) & ")"
                    .Execute()
                Else
                    ' Grid row 0 is the header. In each row, column 0 is the minimum quantity,
                    ' column 1 the maximum and column 2 the price.
                    For i = 1 To FRM.TabPrix.Rows - 1
                        NewPrix.Art_Prix = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 2))
                        NewPrix.Art_Qte_Max = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 1))
                        NewPrix.Art_Qte_Min = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 0))
                        Art.Art_Prix.Add(NewPrix)
                        .SQL = "INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES ("
                        .SQL += My_Art.Art_ID & "," & ModNombre.FormatNombreSQL(NewPrix.Art_Qte_Min) & "," & ModNombre.FormatNombreSQL(NewPrix.Art_Qte_Max) & "," &
                        ModNombre.FormatNombreSQL(NewPrix.Art_Prix) & ")"
                        .Execute()
                    Next i
                End If
                For i = 1 To FRM.TabCaract.Rows - 1
                    NewCaract.Art_Caract = FRM.TabCaract.Item(i, 0)
                    NewCaract.Art_Valeur = FRM.TabCaract.Item(i, 1)
                    NewCaract.Art_Caract_ID = ""
                    ' Each characteristic name is also added to ModArt.CollectionART_CARACT.
                    ModArt.CollectionART_CARACT.Add(NewCaract.Art_Caract)
                    .SQL = "INSERT INTO ART_CARACT (ART_ID, ART_CARACT, ART_VALEUR) VALUES ("
                    .SQL += My_Art.Art_ID & ",'" & Replace(NewCaract.Art_Caract, "'", "''") & "','"
                    .SQL += Replace(NewCaract.Art_Valeur, "'", "''") & "')"
                    ' The returned key is stored in the copy that goes into Art.
                    NewCaract.Art_Caract_ID = .Insert("ART_CARACT_ID", "ART_CARACT")
                    Art.Art_Caract.Add(NewCaract)
                Next i

                Cursor.Current = Cursors.Default
                Ajouter = True
                .Dispose()
            End With
            DB = Nothing

            Me.CheckART_Stock_Alerte(Art.Art_ID)

        Else
            Ajouter = False
        End If
        FRM.Dispose()
        FRM = Nothing
    End Function

    ''' <summary>
    ''' Loads an article, its prices and its characteristics into the form. On OK it rewrites the
    ''' ART row and replaces every price and characteristic row with what the form holds, so
    ''' characteristic IDs change on each save. Returns False for "" or "0" and on cancel. The
    ''' UPDATE leaves ART_Actif alone, so an archived article stays archived.
    ''' </summary>
    Public Function Modifier(ByVal ART_ID As String) As Boolean
        If ART_ID = "" Or ART_ID = "0" Then
            Modifier = False
            Exit Function
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim FRM As New frmART_Modifier
        Dim i As Integer
        Dim My_Art As sArt
        Dim Newart As sArt_Caract
        Dim NewPrix As sArt_Prix
        Dim DB As New ClsDatabase
        Dim ART_Stock As String
        Dim ART_IsStock As String
        Dim ART_Stock_alerte As String
        Dim ART_IsStock_Alerte As String

        ' Both structures are cleared and given new collections, because Art is rebuilt from the
        ' form on OK.
        Art = Nothing
        Art.Art_Caract = New Collection
        Art.Art_Prix = New Collection
        My_Art = Nothing
        My_Art.Art_Caract = New Collection
        My_Art.Art_Prix = New Collection
        FRM.Text = "Modifier un article"
        FRM.lblTitre.Text = "Modifier un article"
        FRM.ART_ID = ART_ID
        FRM.cmdModifier.BringToFront()
        With DB
            .SQL = "SELECT * FROM ART WHERE ART_ID=" & ART_ID
            .Reader()
            If .Reader_Next Then
                Dim TVA As New clsTVA
                Dim U As New clsUnite
                Dim Fam As New clsArt_Fam
                U.ChargeCombo(FRM.cmbUnite_Libelle, .Read("UNITE_ID"))
                TVA.ChargeCombo(FRM.cmdART_TVA_ID, .Read("TVA_ID"))
                ' With automatic numbering on, the reference cannot be edited. Unlike Ajouter,
                ' this method never renumbers it.
                If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_ART") = "1" Then
                    FRM.txtART_Reference.ReadOnly = True
                    FRM.txtART_Reference.TabStop = False
                    FRM.txtART_Libelle.Focus()
                End If
                FRM.txtART_Reference.Text = .Read("ART_Reference")
                FRM.txtART_Libelle.Text = .Read("ART_Libelle")
                FRM.txtART_ReferenceFRS.Text = .Read("ART_ReferenceFRS")
                FRM.txtART_Commentaire.Text = .Read("ART_Commentaire")
                FRM.cmdART_FAM_Libelle.Text = Fam.GetNomFamille(.Read("ART_FAM_ID"))
                FRM.cmdART_FAM_Libelle.Tag = CStr(.Read("ART_FAM_ID"))
                FRM.ART_ID = ART_ID


                FRM.chkART_IsStock.Checked = IntToBool(.Read("ART_IsStock"))
                FRM.chkART_IsStock_Alerte.Checked = IntToBool(.Read("ART_IsStock_Alerte"))
                FRM.txtART_Stock.Text = ModNombre.FormatNombre(.Read("ART_Stock"))
                FRM.txtART_Stock_alerte.Text = ModNombre.FormatNombre(.Read("ART_Stock_alerte"))
                ' A non-stocked article starts with its alert threshold box disabled.
                If Not FRM.chkART_IsStock.Checked Then
                    FRM.txtART_Stock_alerte.Enabled = False
                End If

                Art.Art_Actif = .Read("ART_Actif")
                Art.Art_ID = ART_ID
                My_Art.Art_ID = ART_ID

                Fam = Nothing
                TVA = Nothing
                U = Nothing
            End If
            .Reader_Close()
            .SQL = "SELECT * FROM ART_PRIX WHERE ART_ID=" & ART_ID & " ORDER BY ART_QTE_MIN"
            .Reader()
            FRM.TabPrix.BeginInit()
            Do While .Reader_Next = True
                ' A -1 minimum selects the single-price option, and any other row selects tiers.
                ' Since rows arrive with -1 first, an article that has both kinds ends with the
                ' tier option checked.
                If .Read("ART_QTE_MIN") = -1 Then
                    FRM.OptPrixUnique.Checked = True
                    FRM.txtART_Prix.Text = ModNombre.FormatNombre(.Read("ART_PRIX"))
                Else
                    FRM.OptPrixVariable.Checked = True
                    ' Each tier is added as a new row at the end of the grid.
                    i = FRM.TabPrix.Rows
                    FRM.TabPrix.Rows = 1 + i
                    FRM.TabPrix.Item(i, 0) = ModNombre.FormatNombre(.Read("ART_QTE_MIN"))
                    FRM.TabPrix.Item(i, 1) = ModNombre.FormatNombre(.Read("ART_QTE_MAX"))
                    FRM.TabPrix.Item(i, 2) = ModNombre.FormatNombre(.Read("ART_PRIX"))
                End If
            Loop
            FRM.TabPrix.EndInit()
            .Reader_Close()
            .SQL = "SELECT * FROM ART_CARACT WHERE ART_ID=" & ART_ID & " ORDER BY ART_CARACT_ID"
            .Reader()
            FRM.TabCaract.BeginInit()
            Do While .Reader_Next
                i = FRM.TabCaract.Rows
                FRM.TabCaract.Rows = 1 + i
                FRM.TabCaract.Item(i, 0) = .Read("ART_CARACT")
                FRM.TabCaract.Item(i, 1) = .Read("ART_VALEUR")
            Loop
            FRM.TabCaract.EndInit()
            .Reader_Close()
            Cursor.Current = Cursors.Default

            .Dispose()
        End With
        DB = Nothing

        If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
            DB = New ClsDatabase
            With DB
                Cursor.Current = Cursors.WaitCursor
                Art.Art_Commentaire = FRM.txtART_Commentaire.Text
                Art.Art_Fam_ID = FRM.cmdART_FAM_Libelle.Tag
                Art.Art_Libelle = FRM.txtART_Libelle.Text
                Art.Art_ReferenceFRS = FRM.txtART_ReferenceFRS.Text
                Art.TVA_ID = CType(FRM.cmdART_TVA_ID.SelectedItem, ClsItem).ID
                Art.Unite_ID = CType(FRM.cmbUnite_Libelle.SelectedItem, ClsItem).ID
                Art.Art_Reference = FRM.txtART_Reference.Text
                My_Art.Art_Reference = FRM.txtART_Reference.TextSQL
                My_Art.Art_Actif = "0"
                My_Art.Art_Commentaire = FRM.txtART_Commentaire.TextSQL
                My_Art.Art_Fam_ID = FRM.cmdART_FAM_Libelle.Tag
                My_Art.Art_Libelle = FRM.txtART_Libelle.TextSQL
                My_Art.Art_ReferenceFRS = FRM.txtART_ReferenceFRS.TextSQL
                My_Art.TVA_ID = Art.TVA_ID
                My_Art.Unite_ID = Replace(Art.Unite_ID, "'", "''")
                ART_IsStock = ModBool.BoolToInt(FRM.chkART_IsStock.Checked)
                ART_Stock = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock.Text))
                ART_IsStock_Alerte = ModBool.BoolToInt(FRM.chkART_IsStock_Alerte.Checked)
                ART_Stock_Alerte = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(FRM.txtART_Stock_alerte.Text))
                .SQL = "UPDATE ART SET ART_Reference='" & My_Art.Art_Reference & "', ART_Libelle='" & My_Art.Art_Libelle & "'," &
                       "ART_ReferenceFRS='" & My_Art.Art_ReferenceFRS & "', ART_Commentaire='" & My_Art.Art_Commentaire &
                       "', TVA_ID=" & My_Art.TVA_ID & ", UNITE_ID=" & My_Art.Unite_ID & ", ART_FAM_ID="
                .SQL += My_Art.Art_Fam_ID & ", "
                .SQL += "ART_IsStock=" & ART_IsStock & ", "
                .SQL += "ART_Stock=" & ART_Stock & ", "
                .SQL += "ART_IsStock_Alerte=" & ART_IsStock_Alerte & ", "
                .SQL += "ART_Stock_Alerte=" & ART_Stock_Alerte & " "
                .SQL += "WHERE ART_ID = " & ART_ID
                .Execute()

                ' Prices are deleted and then reinserted rather than matched one by one, so the
                ' stored tiers always mirror the form.
                .SQL = "DELETE * FROM ART_PRIX WHERE ART_ID=" & ART_ID
                .Execute()
                If FRM.OptPrixUnique.Checked Then
                    NewPrix.Art_Prix = ModNombre.FaireNombre(FRM.txtART_Prix.Text)
                    NewPrix.Art_Qte_Max = -1
                    NewPrix.Art_Qte_Min = -1
                    Art.Art_Prix.Add(NewPrix)
                    .SQL = "INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES ("
                    .SQL += My_Art.Art_ID & ",-1,-1," & ModNombre.FormatNombreSQL(NewPrix.Art_Prix) & ")"
                    .Execute()
                Else
                    For i = 1 To FRM.TabPrix.Rows - 1
                        NewPrix.Art_Prix = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 2))
                        NewPrix.Art_Qte_Max = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 1))
                        NewPrix.Art_Qte_Min = ModNombre.FaireNombre(FRM.TabPrix.Item(i, 0))
                        Art.Art_Prix.Add(NewPrix)
                        .SQL = "INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES ("
                        .SQL += My_Art.Art_ID & "," & ModNombre.FormatNombreSQL(NewPrix.Art_Qte_Min) & "," & ModNombre.FormatNombreSQL(NewPrix.Art_Qte_Max) & "," &
                        ModNombre.FormatNombreSQL(NewPrix.Art_Prix) & ")"
                        .Execute()
                    Next i
                End If

                ' Characteristics are replaced the same way as the prices.
                .SQL = "DELETE * FROM ART_CARACT WHERE ART_ID=" & ART_ID
                .Execute()

                For i = 1 To FRM.TabCaract.Rows - 1
                    Newart.Art_Caract = FRM.TabCaract.Item(i, 0)
                    Newart.Art_Valeur = FRM.TabCaract.Item(i, 1)
                    Newart.Art_Caract_ID = ""
                    ModArt.CollectionART_CARACT.Add(Newart.Art_Caract)
                    .SQL = "INSERT INTO ART_CARACT (ART_ID, ART_CARACT, ART_VALEUR) VALUES ("
                    .SQL += My_Art.Art_ID & ",'" & Replace(Newart.Art_Caract, "'", "''") & "','"
                    .SQL += Replace(Newart.Art_Valeur, "'", "''") & "')"
                    Newart.Art_Caract_ID = .Insert("ART_CARACT_ID", "ART_CARACT")
                    Art.Art_Caract.Add(Newart)

                Next i
                Cursor.Current = Cursors.Default
                Modifier = True

            End With

            ' The stock fields may have changed, so this article's alert is checked.
            Me.CheckART_Stock_Alerte(ART_ID)

        Else
            Modifier = False
        End If
        FRM.Dispose()
        FRM = Nothing

        ' On OK, DB holds the second connection, which is disposed here. On cancel it was set to
        ' Nothing earlier and this is skipped.
        If Not DB Is Nothing Then
            DB.Dispose()
            DB = Nothing
        End If
    End Function

    ''' <summary>
    ''' Deletes or archives every article in a family through Supprimer, without asking. All IDs are
    ''' collected and the reader is closed first, because Supprimer runs its own queries on the same
    ''' connection. A family with no articles leaves the array Nothing and does nothing.
    ''' </summary>
    Public Sub Supprimer_From_ART_FAM(ByVal ART_Fam_Id As String)
        If ART_Fam_Id = "" Then Exit Sub
        Dim DB As New ClsDatabase
        Dim ArtTODEL() As String = Nothing
        Dim ARTToDelInd As Integer = -1
        With DB
            .SQL = "SELECT ART_ID FROM ART WHERE ART_FAM_ID=" & ART_Fam_Id
            .Reader()
            Do While .Reader_Next
                ARTToDelInd += 1
                ' The array grows by one slot per row read.
                ReDim Preserve ArtTODEL(ARTToDelInd)
                ArtTODEL(ARTToDelInd) = .Read("ART_ID")
            Loop
            .Reader_Close()
            If Not IsNothing(ArtTODEL) Then
                For ARTToDelInd = 0 To ArtTODEL.Length - 1
                    Me.Supprimer(ArtTODEL(ARTToDelInd), DB, False)
                Next
            End If
            .Dispose()
        End With
        DB = Nothing
    End Sub
    ''' <summary>
    ''' Wraps the main Supprimer with its own connection, which it disposes afterwards.
    ''' </summary>
    Public Function Supprimer(ByVal ART_ID As String, Optional ByVal Showconfirm As Boolean = True) As Boolean
        Dim DB As New ClsDatabase
        Dim R As Boolean = False
        R = Me.Supprimer(ART_ID, DB, Showconfirm)
        DB.Dispose()
        DB = Nothing
        Return R
    End Function
    ''' <summary>
    ''' Removes an article, or archives it when it is in use. It looks in FACT_Detail, then
    ''' DEVIS_Detail, then ART_STOCK_ENTREE, and stops at the first match. Returns True for both
    ''' removal and archiving, and False only for an empty or "0" ID or a declined confirmation. The
    ''' caller owns DB and disposes it.
    ''' </summary>
    Public Function Supprimer(ByVal ART_ID As String, ByVal DB As ClsDatabase, Optional ShowConfirm As Boolean = True) As Boolean
        Dim IsUsed As Boolean = False

        If ART_ID = "" Or ART_ID = "0" Then
            Supprimer = False
            Exit Function
        End If

        If ShowConfirm Then
            If MsgBox("Etes-vous sûr de vouloir supprimer ce produit ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Supprimer = False
                Exit Function
            End If
        End If
        With DB
            .SQL = "SELECT ART_ID FROM FACT_Detail WHERE ART_ID=" & ART_ID
            .Reader()
            If .Reader_Next Then
                IsUsed = True
            End If
            .Reader_Close()

            If Not IsUsed Then
                .SQL = "SELECT ART_ID FROM DEVIS_Detail WHERE ART_ID=" & ART_ID
                .Reader()
                If .Reader_Next Then
                    IsUsed = True
                End If
                .Reader_Close()

            End If
            If Not IsUsed Then
                .SQL = "SELECT ART_ID FROM ART_STOCK_ENTREE WHERE ART_ID=" & ART_ID
                .Reader()
                If .Reader_Next Then
                    IsUsed = True
                End If
                .Reader_Close()
            End If

            If IsUsed Then
                ' An article found in those tables is kept but gets ART_ACTIF=1, which
                ' Flex_Recherche filters out.
                .SQL = "UPDATE ART SET ART_ACTIF=1 WHERE ART_ID=" & ART_ID
                .Execute()
            Else
                ' The dependent characteristic and price rows go before the ART row, so none are
                ' left pointing at a removed article.
                .SQL = "DELETE FROM ART_Caract WHERE ART_ID=" & ART_ID

                .Execute()
                .SQL = "DELETE FROM ART_Prix WHERE ART_ID=" & ART_ID
                .Execute()
                .SQL = "DELETE FROM ART WHERE ART_ID=" & ART_ID
                .Execute()
            End If

            Supprimer = True

        End With
    End Function
    ''' <summary>
    ''' Shows a print preview of the loaded article's sheet. Art_ID is "" or Nothing after a failed
    ''' ChargeART, and VB treats Nothing = "" as True, so that case also returns. Any error raised
    ''' after On Error, including when no printer is installed, jumps to the message at the end.
    ''' </summary>
    Public Sub Imprimer()
        If Art.Art_ID = "0" Or Art.Art_ID = "" Then
            Exit Sub
        End If
        On Error GoTo Erreur_Impression
        Printer = New Drawing.Printing.PrintDocument
        Apercu = New frmPrint_Apercu

        Dim i As Integer
        ' Picks A4 when the printer offers it, and otherwise keeps the printer's default paper.
        For i = 0 To Printer.PrinterSettings.PaperSizes.Count - 1
            If Printer.PrinterSettings.PaperSizes(i).Kind = Drawing.Printing.PaperKind.A4 Then
                Printer.DefaultPageSettings.PaperSize = Printer.PrinterSettings.PaperSizes(i)
                Exit For
            End If
        Next
        Printer.DefaultPageSettings.Landscape = False
        ' PageSettings margins are in hundredths of an inch. Drawing positions are set separately
        ' in millimetres inside PrintPage.
        Printer.DefaultPageSettings.Margins.Bottom = 10
        Printer.DefaultPageSettings.Margins.Top = 10
        Printer.DefaultPageSettings.Margins.Left = 10
        Printer.DefaultPageSettings.Margins.Right = 10
        Apercu.ShowInTaskbar = False
        Apercu.StartPosition = FormStartPosition.CenterParent
        Apercu.Text = "Apercu avant impression"
        Apercu.WindowState = Windows.Forms.FormWindowState.Maximized
        ' Resets the page and section state, so a preview never resumes part-way through a sheet
        ' left over from an earlier run.
        Print_Y = 10
        Print_Page = 1
        Print_Etape = 1
        Print_SousEtape = 1
        ' Giving the document to the form's preview control makes it raise PrintPage for each page
        ' it renders.
        Apercu.Apercu.Document = Printer
        Apercu.ShowDialog()

        ' Runs after the preview window has closed.
        Printer.Dispose()
        Apercu.Dispose()
        Exit Sub

Erreur_Impression:
        MsgBox("Impossible d'imprimer, veuillez vérifier que vous disposez d'une imprimante à l'état PRET. Sinon vous devez l'installer", MsgBoxStyle.OkOnly)
    End Sub
    ''' <summary>
    ''' Loads the article and prints it. An unknown ID leaves Art empty, and Imprimer then returns
    ''' without printing.
    ''' </summary>
    Public Sub Imprimer(ByVal ART_ID As String)
        Me.ChargeART(ART_ID)
        Me.Imprimer()
    End Sub
    ''' <summary>
    ''' Draws one page per call. It prints the footer first, then sections 1 to 10 from Print_Etape
    ''' onward. Each section is advanced only when ImprimerLigne returns True. On False it sets
    ''' HasMorePages and leaves, so the next call resumes at that section or list item. After the
    ''' last section it clears the state and reports no more pages.
    ''' </summary>
    Protected Sub Printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer
        ' Each page starts 10 mm from the top.
        Print_Y = 10
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim Font_Titre As New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
        Dim Font_SousTitre As New Font("Microsoft Sans Serif", 12, FontStyle.Italic)
        Dim Font_Texte As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Dim myPen As Pen = New Pen(Drawing.Color.Black, 0.1)
        Try

        Dim Print_X As Single = 10
        Dim Print_w As Single = 200
        Dim Print_Tableau_Largeur As Single = 190
        Dim Print_Y_Compteur As Single = 10
        ' The lower drawing limit, 290 mm.
        Dim Print_Y_Max As Single = Print_Y_Compteur + 280
        Dim Print_Y_Max_Tabreglement As Single = Print_Y_Compteur + 290
        Dim Print_X_Tableau_Premiere_Colonne As Single = 10
        Dim Print_Sous_Total_HT As Single = 0

        ' The footer goes at 280 mm on every page, using Print_Page before the increment below, so
        ' the first page shows 1.
        ImprimerLigne(ModDatabase.GetConfigValeur("SOC_RAISONSOCIALE") & " - Impression du " & ModDate.FormatDate(Now) & " - Page : " & Print_Page, Font_Texte, Printer_Alignement.Right, e, Print_X, Print_Y_Max - 10, Print_Tableau_Largeur, Print_Y_Max)
        Print_Page += 1
        If Print_Etape = 1 Then
            If ImprimerLigne("Fiche Article", Font_Titre, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max) = False Then
                e.HasMorePages = True
                Exit Sub
            Else
                ' Moves down by the font's line height in the page unit, which is millimetres
                ' here.
                Print_Y += Font_Titre.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If
        If Print_Etape = 2 Then
            If ImprimerLigne(Art.Art_Libelle, Font_SousTitre, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                e.HasMorePages = True
                Exit Sub
            Else
                Print_Y += Font_SousTitre.GetHeight(e.Graphics)
                Print_Etape += 1
            End If
        End If
        If Print_Etape = 3 Then
            Dim ART_Fam As New clsArt_Fam
            If ImprimerLigne("Famille : " & ART_Fam.GetNomFamille(Art.Art_Fam_ID), Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                ART_Fam = Nothing
                e.HasMorePages = True
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                Print_Etape += 1
                ART_Fam = Nothing
            End If

        End If
        If Print_Etape = 4 Then
            If ImprimerLigne("Référence : " & Art.Art_Reference, Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                e.HasMorePages = True
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                Print_Etape += 1
            End If

        End If
        If Print_Etape = 5 Then
            If ImprimerLigne("Référence Fournisseur : " & Art.Art_ReferenceFRS, Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                e.HasMorePages = True
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                Print_Etape += 1
            End If

        End If
        If Print_Etape = 6 Then
            Dim ART_Unite As New clsUnite
            If ImprimerLigne("Unité : " & ART_Unite.GetLibelle(Art.Unite_ID), Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then

                e.HasMorePages = True
                ART_Unite = Nothing
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                ART_Unite = Nothing
                Print_Etape += 1

            End If
        End If
        If Print_Etape = 7 Then
            Dim ART_TVA As New clsTVA
            If ImprimerLigne("Taux de TVA par défaut : " & ART_TVA.GetLibelle(Art.TVA_ID), Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                e.HasMorePages = True
                ART_TVA = Nothing
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                ART_TVA = Nothing
                Print_Etape += 1
            End If
        End If
        If Print_Etape = 8 Then
            If ImprimerLigne("Commentaires : " & Art.Art_Commentaire, Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                e.HasMorePages = True
                Exit Sub
            Else
                Print_Y += Font_Texte.GetHeight(e.Graphics)
                Print_Etape += 1
            End If

        End If
        If Print_Etape = 9 Then
            ' Resumes at the saved item. For example, with 30 characteristics, if item 25 does not
            ' fit then 25 is saved, and the next page skips straight from the footer to item 25.
            For i = Print_SousEtape To Art.Art_Caract.Count
                If ImprimerLigne(CType(Art.Art_Caract.Item(i), sArt_Caract).Art_Caract & " : " & CType(Art.Art_Caract.Item(i), sArt_Caract).Art_Valeur, Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                    Print_SousEtape = i
                    e.HasMorePages = True
                    Exit Sub
                Else
                    Print_Y += Font_Texte.GetHeight(e.Graphics)
                End If
            Next i
            ' The sub-step goes back to 1 so the price list starts at its first item.
            Print_Etape += 1
            Print_SousEtape = 1
        End If
        If Print_Etape = 10 Then
            For i = Print_SousEtape To Art.Art_Prix.Count
                ' The -1 marker prints as a plain unit price, and other rows print with their
                ' quantity range.
                If CType(Art.Art_Prix.Item(i), sArt_Prix).Art_Qte_Min = -1 Then
                    If ImprimerLigne("Prix unitaire HT : " & ModNombre.FormatNombre(CType(Art.Art_Prix.Item(i), sArt_Prix).Art_Prix) & " " & ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE"), Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                        Print_SousEtape = i
                        e.HasMorePages = True
                        Exit Sub
                    Else
                        Print_Y += Font_Texte.GetHeight(e.Graphics)
                    End If
                Else
                    If ImprimerLigne("Prix unitaire HT (de " & ModNombre.FormatNombre(CType(Art.Art_Prix.Item(i), sArt_Prix).Art_Qte_Min) & " à " & ModNombre.FormatNombre(CType(Art.Art_Prix.Item(i), sArt_Prix).Art_Qte_Max) & ") : " & ModNombre.FormatNombre(CType(Art.Art_Prix.Item(i), sArt_Prix).Art_Prix) & " " & ModDatabase.GetConfigValeur("CONF_TAXE_MONNAIE_SIGLE"), Font_Texte, Printer_Alignement.Left, e, Print_X, Print_Y, Print_Tableau_Largeur, Print_Y_Max - Print_Y) = False Then
                        Print_SousEtape = i
                        e.HasMorePages = True
                        Exit Sub
                    Else
                        Print_Y += Font_Texte.GetHeight(e.Graphics)
                    End If
                End If
            Next i
            Print_Etape += 1
            Print_SousEtape = 1
        End If
        ' Resetting here lets a second render from the preview start again at the title on page 1.
        e.HasMorePages = False
        Print_Y = 10
        Print_Page = 1
        Print_SousEtape = 1
        Print_Etape = 1
        Cursor.Current = Cursors.Default

        Finally
        ' Inside Finally, so the fonts and pen are released even on the Exit Sub paths.
        Font_Titre.Dispose()
        Font_SousTitre.Dispose()
        Font_Texte.Dispose()
        myPen.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the unit price before tax for a quantity. Candidates are tiers whose range contains
    ''' it, bounds included, plus the -1 single-price row. Sorting by minimum descending prefers a
    ''' matching tier over the -1 row. For example, with tiers 1–9 at 10 and 10–99 at 8, a quantity
    ''' of 10 returns 8. No candidate gives 0.
    ''' </summary>
    Public Function GetPuHT(ByVal ART_ID As Long, ByVal ART_Qte As Decimal) As Decimal
        Dim PrixVente_HT As Decimal = 0
        Dim DB As New ClsDatabase
        With DB
            Dim ART_QteSQL As String = ModNombre.FormatNombreSQL(ART_Qte)
            .SQL = "SELECT ART_PRIX FROM ART_PRIX WHERE ART_ID=" & ART_ID & " "
            .SQL += "AND (" & ART_QteSQL & " BETWEEN ART_QTE_MIN AND ART_QTE_MAX "
            .SQL += "OR ART_QTE_MIN=-1) "
            .SQL += "ORDER BY ART_QTE_MIN DESC"
            .Reader()
            If .Reader_Next Then
                PrixVente_HT = .Read("ART_PRIX")
            End If
            .Reader_Close()
            .Dispose()
        End With
        DB = Nothing
        Return PrixVente_HT
    End Function

    ''' <summary>
    ''' Imports articles from the first sheet of a workbook, using the column mapping, start row and
    ''' family chosen in the form. Each data row updates the article it matches or inserts a new
    ''' one, then gets a single price. Rows are read until the label cell is missing or empty.
    ''' Returns True only when the import loop ran.
    ''' </summary>
    Public Function Importer() As Boolean
        Dim R As Boolean = False
        Dim FRM As New frmART_Importer
        If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' After the modal dialog returns, the same form is shown modeless so its progress bar
            ' stays visible during the import.
            FRM.Show()
            FRM.Refresh()
            Dim Book As New C1.C1Excel.C1XLBook
            Dim Sheet As C1.C1Excel.XLSheet
            ' A missing file or an unreadable workbook goes to Fin, which disposes the form and
            ' returns False.
            If Not IO.File.Exists(FRM.txtFichier.Text) Then
                MsgBox("Veuillez sélectionner un fichier Excel valide")
                Book.Dispose()
                GoTo Fin
            End If
            Try
                Book.Load(FRM.txtFichier.Text)
                Sheet = Book.Sheets(0)
            Catch ex As Exception
                MsgBox("Ce fichier excel semble invalide !")
                Book.Dispose()
                GoTo Fin
            End Try
            Cursor.Current = Cursors.WaitCursor


            ' Optional clean-up first: every article of the target family is deleted or archived.
            If FRM.chkFAM_Vider.Checked Then Me.Supprimer_From_ART_FAM(FRM.cmdART_FAM_Libelle.Tag)

            Dim i As Integer
            Dim ART_REference As String
            Dim ART_REference_Parsed As String
            Dim ART_ReferenceFRS As String
            Dim ART_Libelle As String
            Dim ART_Commentaire As String
            Dim ART_PUHTSQL As String
            Dim ART_Stock_IsActif As String
            Dim ART_Stock_SQL As String
            Dim ART_TVA_ID As String
            Dim UNITE_ID As String
            Dim ART_ID As String
            Dim ART_Fam_ID As String
            Dim DB As New ClsDatabase
            Dim TVA As New clsTVA
            Dim Unite As New clsUnite
            With DB
                ART_Stock_IsActif = "0"
                ART_Stock_SQL = "0"
                ART_Fam_ID = FRM.cmdART_FAM_Libelle.Tag
                ' The typed row number counts from 1 and the sheet index from 0, so "2" becomes
                ' index 1.
                i = CInt(FRM.txtART_Import_Ligne.Text)
                i -= 1
                ' Every column choice goes through ModGeneral.XLStoC1 before indexing the sheet.
                ' The label column decides where the data ends.
                Do While Not IsNothing(Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Libelle.SelectedItem)))
                    If Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Libelle.SelectedItem)).Text = "" Then
                        Exit Do
                    Else
                        ' Wraps the bar back to its minimum when full, so it keeps moving for any
                        ' number of rows.
                        If FRM.Progression.Value = FRM.Progression.Maximum Then
                            FRM.Progression.Value = FRM.Progression.Minimum
                        End If
                        FRM.Progression.Value += 1
                        ART_REference = Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Reference.SelectedItem)).Text
                        ART_REference_Parsed = Replace(ART_REference, "'", "''")
                        ART_Libelle = Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Libelle.SelectedItem)).Text
                        ' The label is cut to 255 characters before its quotes are doubled.
                        ART_Libelle = Replace(Mid(ART_Libelle, 1, 255), "'", "''")
                        ART_PUHTSQL = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_PUHT.SelectedItem)).Text))

                        ' "Non disponible" means the column is not mapped, so an empty comment is
                        ' used.
                        If FRM.cmbART_Import_ART_Commentaire.SelectedItem <> "Non disponible" Then
                            ART_Commentaire = Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Commentaire.SelectedItem)).Text
                            ART_Commentaire = Replace(ART_Commentaire, "'", "''")
                        Else
                            ART_Commentaire = ""
                        End If

                        If FRM.cmbART_Import_ART_ReferenceFRS.SelectedItem <> "Non disponible" Then
                            ART_ReferenceFRS = Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_ReferenceFRS.SelectedItem)).Text
                            ART_ReferenceFRS = Replace(ART_ReferenceFRS, "'", "''")
                        Else
                            ART_ReferenceFRS = ""
                        End If

                        If FRM.cmbART_Import_Unite.SelectedItem <> "Non disponible" Then
                            ' The unit ID comes from clsUnite.Ajouter_IfNotExist given the cell
                            ' text. An unmapped unit gives 0.
                            UNITE_ID = Unite.Ajouter_IfNotExist(Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_Unite.SelectedItem)).Text)
                        Else
                            UNITE_ID = "0"
                        End If

                        If FRM.cmbART_Import_TVA.SelectedItem <> "Non disponible" Then
                            ' An unmapped tax column falls back to clsTVA's default ID.
                            ART_TVA_ID = TVA.GetID(ModNombre.FormatNombre(Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_TVA.SelectedItem)).Text, False, True))
                        Else
                            ART_TVA_ID = TVA.GetID_Defaut
                        End If

                        ' A mapped stock column makes the article stock-managed with that
                        ' quantity. Otherwise it is not stocked and its stock is 0.
                        If FRM.cmbART_Import_ART_Stock.SelectedItem <> "Non disponible" Then
                            ART_Stock_IsActif = "1"
                            ART_Stock_SQL = ModNombre.FormatNombreSQL(ModNombre.FaireNombre(Sheet(i, ModGeneral.XLStoC1(FRM.cmbART_Import_ART_Stock.SelectedItem)).Text))
                        Else
                            ART_Stock_IsActif = "0"
                            ART_Stock_SQL = "0"
                        End If
                        ' Reset for each row, so "0" after the lookup means no existing article
                        ' matched.
                        ART_ID = "0"
                        .SQL = "SELECT ART_ID FROM ART WHERE "
                        ' Matching is by reference. With a supplier reference and the update
                        ' option ticked, a match on either column counts. The first row returned
                        ' is used.
                        If ART_ReferenceFRS = "" Then
                            .SQL += "ART_Reference='" & ART_REference_Parsed & "'"
                        Else
                            If FRM.chkART_Import_RefFRS_MAJ.Checked Then
                                .SQL += "(ART_ReferenceFRS='" & ART_ReferenceFRS & "' OR ART_Reference='" & ART_REference_Parsed & "')"
                            Else
                                .SQL += "ART_Reference='" & ART_REference_Parsed & "'"
                            End If
                        End If
                        .Reader()

                        If .Reader_Next Then
                            ART_ID = .Read("ART_ID")
                        End If
                        .Reader_Close()

                        If ART_ID = "0" Then
                            ' A new article with automatic numbering gets the configured prefix
                            ' plus a six-digit counter, whether or not the sheet gave a reference;
                            ' for example, last value 7 gives the prefix followed by 000008.
                            ' Without numbering, the sheet's reference is kept as is.
                            If ART_REference_Parsed = "" Then
                                If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_ART") = "1" Then
                                    ART_REference = ModDatabase.GetConfigValeur("CONFIG_COMPO_PREFIXE_ART")
                                    ART_REference += "#NUMAUTO#"
                                    Dim BigZ As Integer = ModSouche.Souche_GetLast(eSouche.Art) + 1
                                    ModSouche.Souche_Incremente(BigZ, eSouche.Art)
                                    Dim IDAUTO As String = BigZ
                                    IDAUTO = IDAUTO.PadLeft(6, "0")
                                    ART_REference = Replace(ART_REference, "#NUMAUTO#", IDAUTO)
                                    ART_REference_Parsed = Replace(ART_REference, "'", "''")
                                End If
                            Else
                                If ModDatabase.GetConfigValeur("CONFIG_COMPO_NUMAUTO_ART") = "1" Then
                                    ART_REference = ModDatabase.GetConfigValeur("CONFIG_COMPO_PREFIXE_ART")
                                    ART_REference += "#NUMAUTO#"
                                    Dim BigZ As Integer = ModSouche.Souche_GetLast(eSouche.Art) + 1
                                    ModSouche.Souche_Incremente(BigZ, eSouche.Art)
                                    Dim IDAUTO As String = BigZ
                                    IDAUTO = IDAUTO.PadLeft(6, "0")
                                    ART_REference = Replace(ART_REference, "#NUMAUTO#", IDAUTO)
                                    ART_REference_Parsed = Replace(ART_REference, "'", "''")
                                Else
                                    If Not ModDatabase.IsDoublon("ART_Reference", "ART", ART_REference) Then
                                        ART_ID = .Insert("ART_ID", "ART")
                                    End If
                                End If
                            End If
                            .SQL = "INSERT INTO ART (ART_Reference, Art_Libelle, ART_ReferenceFRS, ART_Commentaire, "
                            .SQL += "TVA_ID, UNITE_ID, ART_FAM_ID, ART_Actif, ART_IsStock, ART_Stock, ART_IsStock_Alerte, ART_Stock_Alerte) VALUES ('"
                            .SQL += ART_REference_Parsed & "','" & ART_Libelle & "','" & ART_ReferenceFRS
                            .SQL += "','" & ART_Commentaire & "'," & ART_TVA_ID & "," & UNITE_ID & "," & ART_Fam_ID
                            ' New articles are inserted active, with no alert and a threshold of
                            ' 0.
                            .SQL += ",0," & ART_Stock_IsActif & "," & ART_Stock_SQL & ",0,0)"
                            ART_ID = .Insert("ART_ID", "ART")
                        Else
                            ' An existing article keeps its stored reference when the cell is
                            ' empty. Both updates set ART_Actif=0, so an archived article becomes
                            ' searchable again.
                            If ART_REference_Parsed = "" Then
                                .SQL = "UPDATE ART SET ART_Libelle='" & ART_Libelle & "',ART_ReferenceFRS='" & ART_ReferenceFRS
                                .SQL += "', ART_Commentaire='" & ART_Commentaire & "', TVA_ID=" & ART_TVA_ID & ", UNITE_ID=" & UNITE_ID &
                                        ", ART_FAM_ID=" & ART_Fam_ID & ", ART_Actif=0 WHERE ART_ID=" & ART_ID
                                .Execute()
                            Else
                                .SQL = "UPDATE ART SET ART_Reference='" & ART_REference_Parsed & "', ART_Libelle='" & ART_Libelle & "',ART_ReferenceFRS='" & ART_ReferenceFRS
                                .SQL += "', ART_Commentaire='" & ART_Commentaire & "', TVA_ID=" & ART_TVA_ID & ", UNITE_ID=" & UNITE_ID &
                                        ", ART_FAM_ID=" & ART_Fam_ID & ", ART_Actif=0 WHERE ART_ID=" & ART_ID
                                .Execute()
                            End If
                        End If
                        ' Every imported article ends with exactly one -1 price row, built from
                        ' the price column. Any tiers it had are removed.
                        If ART_ID <> "0" Then
                            .SQL = "DELETE * FROM ART_PRIX WHERE ART_ID=" & ART_ID
                            .Execute()
                            .SQL = "INSERT INTO ART_PRIX (ART_ID, ART_QTE_MIN, ART_QTE_MAX, ART_PRIX) VALUES ("
                            .SQL += ART_ID & ",-1,-1," & ART_PUHTSQL & ")"
                            .Execute()
                        End If
                        ' The row index advances only after a processed row. The empty-label
                        ' branch leaves the loop instead.
                        i += 1
                    End If
                Loop
                FRM.Close()
                .Dispose()

            End With
            DB = Nothing
            TVA = Nothing
            Unite = Nothing
            Book.Dispose()
            Book = Nothing
            Cursor.Current = Cursors.Default


            ' Stock may have changed for many articles, so the alert check runs over all of them.
            Me.CheckART_Stock_Alerte()
            R = True
        End If
' Reached from the error paths and after a normal import. Disposing here covers both.
Fin:
        FRM.Dispose()
        FRM = Nothing
        Return R
    End Function

    ''' <summary>
    ''' Opens the margin calculator with a price, a tax rate and the configured default margin.
    ''' Returns the price field as it stands when OK is pressed, or -1 on cancel, so the caller can
    ''' tell a cancellation from a price of 0. TVA_ID must hold a number because it goes through
    ''' CInt. It is passed ByRef, but this method never assigns it.
    ''' </summary>
    Public Function AfficherMarge(ByVal PuHT As Decimal, ByRef TVA_ID As String, ByVal ShowSelectionner As Boolean) As Decimal
        Dim R As Decimal = -1
        Dim FRM As New frmART_Marge
        FRM.txtPuHT.Text = ModNombre.FormatNombre(PuHT)
        FRM.lblTVA.Text = ModDatabase.GetConfigValeur("CONF_TAXE_TVA") & " :"
        Dim Taxe As New clsTVA
        Taxe.ChargeCombo(FRM.CmbTVA, CInt(TVA_ID))
        Taxe = Nothing
        FRM.txtMarge.Text = ModNombre.FormatNombre(ModDatabase.GetConfigValeur("ART_MARGE"), False, True)
        ' Called after the price, tax and margin fields have all been filled.
        FRM.CalcFromPuHT()
        FRM.CmdSelectionne.Visible = ShowSelectionner
        If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
            R = ModNombre.FaireNombre(FRM.txtPuHT.Text)
        End If
        FRM.Dispose()
        FRM = Nothing
        Return R
    End Function

    ''' <summary>
    ''' Opens the stock state form modally, after Init(1), and releases it on close.
    ''' CheckART_Stock_Alerte calls it when the user accepts.
    ''' </summary>
    Public Sub Stock_Afficher()
        Dim FRM As New frmART_Stock
        FRM.Init(1)
        FRM.ShowDialog()
        FRM.Dispose()
        FRM = Nothing
    End Sub

End Class
