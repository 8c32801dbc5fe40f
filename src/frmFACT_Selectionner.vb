''' <summary>
''' Lets the user choose a client, lists that client's invoices with their gross total from the
''' invoice footer, and closes with OK once an invoice row is chosen. The chosen client's ID is kept
''' in cmdClient.Tag, where "0" means no client; Init and the link label set it and then call
''' ChargeTab to refill the grid. Selectionner, reached from the button or a double click, checks
''' both the client and the row before returning OK, while cmdAnnuler returns Cancel.
''' </summary>
Public Class frmFACT_Selectionner
    ''' <summary>
    ''' Grid column indexes that ChargeTab writes to; they are public, so changing one moves that
    ''' value to another column.
    ''' </summary>
    Public Col_Fact_ID As Integer = 0
    Public Col_Fact_Date As Integer = 1
    Public Col_Fact_Num As Integer = 2
    Public Col_Fact_MontantTTC As Integer = 3

    ''' <summary>
    ''' With the default "0", nothing is loaded and cmdClient.Tag keeps its current value.
    ''' </summary>
    Public Sub Init(Optional ByVal CLT_ID As String = "0")
        Dim Cltt As ClsClient

        If CLT_ID <> "0" Then
            Cltt = New ClsClient(CLT_ID)

            cmdClient.Text = Cltt.ClientEnCours.Client_Nom & " (" & Cltt.ClientEnCours.Client_Num & ")"
            cmdClient.Tag = Cltt.ClientEnCours.Client_ID
            ChargeTab()

            Cltt = Nothing
        End If

    End Sub

    Public Sub ChargeTab()
        ' Cutting back to one row keeps only the header, so a form with no client shows an empty
        ' list.
        TabFact.Rows = 1
        If cmdClient.Tag = "0" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim Ligne As Integer
        Dim cDB As New ClsDatabase
        cDB.SQL = "SELECT FACT.FACT_ID, FACT.FACT_Date, FACT.FACT_Num, FACT.CLIENT_Nom, FACT_PIED.FACT_PIED_Montant FROM FACT, FACT_PIED "
        cDB.SQL &= "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
        cDB.SQL &= "AND FACT_PIED.FACT_PIED_Type='TOTALTTCBRUT' "
        ' Only footer lines of type TOTALTTCBRUT are joined, so an invoice appears once for each
        ' such line.
        cDB.SQL &= "AND CLIENT_ID=" & cmdClient.Tag & " "
        cDB.SQL &= "ORDER BY FACT.FACT_Date"

        cDB.Reader()
        TabFact.BeginInit()
        Do While cDB.Reader_Next
            ' The new row's index equals the old row count, so the first record goes into row 1,
            ' just below the header.
            Ligne = TabFact.Rows
            TabFact.Rows = Ligne + 1
            TabFact.Item(Ligne, Col_Fact_ID) = cDB.Read("Fact_ID")
            TabFact.Item(Ligne, Col_Fact_Num) = cDB.Read("Fact_Num")
            TabFact.Item(Ligne, Col_Fact_Date) = cDB.Read("Fact_Date")
            TabFact.Item(Ligne, Col_Fact_MontantTTC) = cDB.Read("Fact_PIED_Montant")
        Loop

        cDB.Reader_Close()

        TabFact.EndInit()
        TabFact.Refresh()

        cDB.Dispose()
        cDB = Nothing
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdSelectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner.Click
        Selectionner()

    End Sub

    Private Sub Selectionner()
        If Me.cmdClient.Tag = "0" Then
            MsgBox("Vous devez sélectionner un client !")
            Exit Sub
        End If

        ' Row 0 is the header, so any value below 1 means no invoice is selected.
        If TabFact.Row < 1 Then
            MsgBox("Vous devez sélectionner une facture")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub TabFact_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFact.DoubleClick
        Selectionner()

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    Private Sub cmdClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdClient.LinkClicked
        'SELECTION DU CLIENT   
        Dim cC As New ClsClient

        ' The grid is reloaded only when the selection returns True; the current Tag is passed to
        ' it.
        If cC.SelectionnerClient(False, cmdClient.Tag) = True Then
            cmdClient.Text = cC.ClientEnCours.Client_Nom & " (" & cC.ClientEnCours.Client_Num & ")"
            cmdClient.Tag = cC.ClientEnCours.Client_ID
            ChargeTab()

        End If
        cC = Nothing

    End Sub


End Class
