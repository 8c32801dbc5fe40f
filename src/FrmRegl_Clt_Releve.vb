''' <summary>
''' Lists, in the grid TabREGL, the REGLDet rows with REGL_ID 0 and Tiers_Type 1 whose document type
''' is 1, 2 or 5, oldest due date first, and shows their summed amount in lblTotal. cmdClient.Tag
''' holds the client filter, with "-1" meaning all clients. Init or the client picker sets that Tag,
''' and REGL_Actualiser reads it when Load or the picker runs it. The three list exports send the
''' grid, the cmdClient text and the total parsed back from lblTotal. The document print and PDF
''' handlers walk the selected grid rows and choose a quote or invoice class from each row's type
''' column.
''' </summary>
Public Class FrmRegl_Clt_Releve
    ''' <summary>
    ''' These column indexes are shared: REGL_Actualiser writes the grid with them, and the document
    ''' handlers and exports read it back, so any reordering must stay consistent across all of
    ''' them.
    ''' </summary>
    Private Const Col_Document_ID As Integer = 0
    Private Const Col_Document_Type As Integer = 1
    Private Const Col_Regl_Libelle As Integer = 2
    Private Const Col_Regl_Echeance As Integer = 3
    Private Const Col_Regl_Montant As Integer = 4

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only stores the filter in cmdClient.Tag and the caption. The grid changes on the next
    ''' REGL_Actualiser, which Load runs.
    ''' </summary>
    Public Sub Init(Optional CLT_ID As String = "-1")
        If CLT_ID = "-1" Then
            cmdClient.Text = "De tous les clients"
            cmdClient.Tag = "-1"
        Else
            Dim cltEnCours As New ClsClient(CLT_ID)
            cmdClient.Text = "Du client " & cltEnCours.ClientEnCours.Client_Nom & " (" & cltEnCours.ClientEnCours.Client_Num & ")"
            cmdClient.Tag = CLT_ID
            cltEnCours = Nothing
        End If
    End Sub

    Private Sub frmCLT_Fact_Gestion_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        TabREGL.AutoSizeCols(30)
    End Sub


    ''' <summary>
    ''' Empties the grid, runs the query, appends one row per record and sums Montant into lblTotal.
    ''' It can run again safely because each call rebuilds the grid from scratch.
    ''' </summary>
    Public Sub REGL_Actualiser()
        Dim dbs As String
        Dim dbRequest As ClsDatabase
        Dim ModeReglement As clsRegl

        Dim index As Integer, Echeance As Date, total As Decimal

        dbs = ""

        dbRequest = New ClsDatabase(dbs)
        ModeReglement = New clsRegl

        total = CDec(0)
        ' Resetting to one row keeps header row 0 and drops earlier data, so repeated refreshes do
        ' not pile up rows.
        TabREGL.Rows = 1


        dbRequest.SQL = "SELECT REGLDet_ID, REGLDetLibelle, Document_Type, Document_ID, "
        dbRequest.SQL += "Echeance_Date, Montant FROM REGLDet "
        dbRequest.SQL += "WHERE (Document_Type=" & 2 & " "
        dbRequest.SQL += "OR Document_Type=" & 1 & " "
        dbRequest.SQL += "OR Document_Type=" & 5 & ") "
        dbRequest.SQL += "AND REGL_ID=0 "
        dbRequest.SQL += "AND Tiers_Type=" & 1 & " "

        ' "-1" leaves every client in. Otherwise Val followed by CLng turns the Tag into a number
        ' before it goes into the SQL, so a Tag of "42" adds "AND TIERS_ID=42".
        If cmdClient.Tag <> "-1" Then
            dbRequest.SQL &= "AND TIERS_ID=" & CLng(Val(CStr(cmdClient.Tag))) & " "
        End If

        ' ORDER BY must be appended last, after the optional TIERS_ID filter, for the SQL to stay
        ' valid.
        dbRequest.SQL += "ORDER BY Echeance_Date ASC"
        dbRequest.Reader()

        With TabREGL
            .BeginInit()
            Do While dbRequest.Reader_Next
                ' The new row's index is the row count before the increment: with only the header,
                ' Rows is 1, so the record goes into row 1 and Rows becomes 2.
                index = .Rows
                .Rows += 1

                .Item(index, Col_Document_ID) = dbRequest.Read("Document_ID")
                .Item(index, Col_Document_Type) = dbRequest.Read("Document_Type")
                .Item(index, Col_Regl_Libelle) = dbRequest.Read("REGLDetLibelle")

                Echeance = CDate(dbRequest.Read("Echeance_Date"))

                ' Both dates pass through FaireDate before they are compared. An earlier due date
                ' is painted red as overdue; otherwise the same text keeps the default colour.
                If FaireDate(Echeance) < FaireDate(Now) Then
                    .Item(index, Col_Regl_Echeance) = "Le " & FormatDate(Echeance)
                    .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, index, Col_Regl_Echeance) = Color.Red
                ElseIf FaireDate(Echeance) >= FaireDate(Now) Then
                    .Item(index, Col_Regl_Echeance) = "Le " & FormatDate(Echeance)
                End If

                .Item(index, Col_Regl_Montant) = dbRequest.Read("Montant")

                ' The total is summed from the raw Montant values, not from the grid text, and
                ' ends up in lblTotal.
                total += dbRequest.Read("Montant")
            Loop
            dbRequest.Reader_Close()

            .EndInit()
            .AutoSizeCols(30)
            .Refresh()
        End With

        ' The exports read this formatted text back with FaireNombre, so their column total is the
        ' one from the last refresh.
        lblTotal.Text = FormatNombre(total)

        ModeReglement = Nothing
        dbRequest.Dispose()
        dbRequest = Nothing
    End Sub

    ''' <summary>
    ''' Prints the grid as it stands, with the client caption as the subtitle and the amount column
    ''' total taken from lblTotal.
    ''' </summary>
    Private Sub cmdImprimer_Click(sender As Object) Handles cmdImprimer.Click

        Dim ExportClient As New clsFlexExport

        With ExportClient
            .Tableau = TabREGL
            .Titre = "Relevé des factures clients"
            .SousTitre = cmdClient.Text
            .Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
            .Imprimer()
        End With

        ExportClient = Nothing

    End Sub

    ''' <summary>
    ''' Same setup as printing, but exports to Excel.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object) Handles cmdExcel.Click

        Dim ExportClient As New clsFlexExport

        With ExportClient
            .Tableau = TabREGL
            .Titre = "Relevé des factures clients"
            .SousTitre = cmdClient.Text
            .Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
            .Excel()
        End With

        ExportClient = Nothing

    End Sub

    ''' <summary>
    ''' Same setup as printing, but exports to PDF.
    ''' </summary>
    Private Sub cmdPdf_Click(sender As Object) Handles cmdPdf.Click

        Dim ExportClient As New clsFlexExport

        With ExportClient
            .Tableau = TabREGL
            .Titre = "Relevé des factures clients"
            .SousTitre = cmdClient.Text
            .Col_Total(Col_Regl_Montant) = FaireNombre(lblTotal.Text)
            .Pdf()
        End With

        ExportClient = Nothing

    End Sub

    Private Sub FrmRegl_Clt_Releve_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call REGL_Actualiser()

    End Sub


    Private Sub cmdReleve_Liste_Imprimer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdReleve_Liste_Imprimer.LinkClicked
        Call cmdImprimer_Click(sender)
    End Sub

    Private Sub cmdDOC_Imprimer_Click(sender As Object) Handles cmdDOC_Imprimer.Click

        ' A Row below 1 means the header or no data row, so there is nothing to print.
        If TabREGL.Row < 1 Then Exit Sub

        Dim index As Integer

        Dim docFac As clsFact, docDevis As clsDevis
        docFac = New clsFact
        docDevis = New clsDevis

        ' When Row equals RowSel only one row is selected. Otherwise the range runs from the lower
        ' to the higher of the two, since RowSel can sit above Row.
        If TabREGL.RowSel = TabREGL.Row Then

            ' Only rows whose type matches CLT_Devis or CLT_Facture are printed. Rows of any other
            ' type are skipped without notice.
            If TabREGL(TabREGL.Row, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Devis Then
                docDevis.Imprimer(TabREGL(TabREGL.Row, Col_Document_ID), True)
            ElseIf TabREGL(TabREGL.Row, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Facture Then
                docFac.Imprimer(TabREGL(TabREGL.Row, Col_Document_ID), True)
            End If

        Else

            ' Only a multi-row selection asks for confirmation before each document is printed in
            ' turn.
            If MsgBox("Etes-vous sûr de vouloir imprimer tous les documents sélectionnés ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                For index = Math.Min(TabREGL.Row, TabREGL.RowSel) To Math.Max(TabREGL.Row, TabREGL.RowSel)

                    If TabREGL(index, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Devis Then
                        docDevis.Imprimer(TabREGL(index, Col_Document_ID), True)
                    ElseIf TabREGL(index, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Facture Then
                        docFac.Imprimer(TabREGL(index, Col_Document_ID), True)
                    End If

                Next
            End If
        End If

        docFac = Nothing
        docDevis = Nothing

    End Sub

    Private Sub cmdDOC_Imprimer_Selection_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdDOC_Imprimer_Selection.LinkClicked
        Call cmdDOC_Imprimer_Click(sender)
    End Sub

    ''' <summary>
    ''' Mirrors the print handler's row selection, but writes PDFs instead of printing.
    ''' </summary>
    Private Sub cmdDOC_PDF_Click(sender As Object) Handles cmdDOC_PDF.Click
        If TabREGL.Row < 1 Then Exit Sub

        Dim index As Integer

        Dim docFac As clsFact, docDevis As clsDevis
        docFac = New clsFact
        docDevis = New clsDevis

        If TabREGL.RowSel = TabREGL.Row Then

            If TabREGL(TabREGL.Row, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Devis Then
                docDevis.Pdf(TabREGL(TabREGL.Row, Col_Document_ID), "")
            ElseIf TabREGL(TabREGL.Row, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Facture Then
                docFac.Pdf(TabREGL(TabREGL.Row, Col_Document_ID), "")
            End If

        Else

            Dim strDir As String, FICpdf As String
            ' A range needs a target folder, and an empty answer cancels the whole batch.
            strDir = SelectFolder("", "Veuillez sélectionner l'emplacement où enregistrer vos fichiers PDFs : ", True)
            FICpdf = ""
            If strDir <> "" Then

                For index = Math.Min(TabREGL.Row, TabREGL.RowSel) To Math.Max(TabREGL.Row, TabREGL.RowSel)

                    If TabREGL(index, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Devis Then
                        ' The path is the folder text, then the document number passed through
                        ' FormatFichier, then ".pdf". No separator is added here between folder
                        ' and name.
                        FICpdf = strDir & FormatFichier(docDevis.GetDevis_Num(TabREGL(index, Col_Document_ID))) & ".pdf"
                        docDevis.Pdf(TabREGL(index, Col_Document_ID), FICpdf)
                    ElseIf TabREGL(index, Col_Document_Type) = clsRegl.eReglDet_Document_Type.CLT_Facture Then
                        FICpdf = strDir & FormatFichier(docFac.GetFact_Num(TabREGL(index, Col_Document_ID))) & ".pdf"
                        docFac.Pdf(TabREGL(index, Col_Document_ID), FICpdf)
                    End If

                    ' Waits, pumping window messages, until the requested file appears on disk
                    ' before moving to the next row. The wait is skipped while no file name has
                    ' been built yet.
                    While FICpdf <> "" AndAlso IO.File.Exists(FICpdf) = False
                        Application.DoEvents()
                    End While

                Next

            End If

        End If

        docFac = Nothing
        docDevis = Nothing

    End Sub

    ''' <summary>
    ''' Opens the client picker with the current Tag as the selection. Only a confirmed choice
    ''' updates the caption and Tag and refreshes the grid.
    ''' </summary>
    Private Sub cmdClient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdClient.LinkClicked
        Dim cltSel As ClsClient
        cltSel = New ClsClient

        If cltSel.SelectionnerClient(True, CStr(cmdClient.Tag)) Then
            ' A Client_ID of "-1" is the all-clients choice, the same convention Init and
            ' REGL_Actualiser use.
            If cltSel.ClientEnCours.Client_ID = "-1" Then
                cmdClient.Text = "De tous les clients"
            Else
                cmdClient.Text = "Du client " & cltSel.ClientEnCours.Client_Nom & " (" & cltSel.ClientEnCours.Client_Num & ")"
            End If
            cmdClient.Tag = cltSel.ClientEnCours.Client_ID

            Call REGL_Actualiser()

        End If

        cltSel = Nothing

    End Sub
End Class
