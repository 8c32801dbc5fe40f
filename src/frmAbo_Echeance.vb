' Lists the subscription schedule lines that are due, lets the user pick them and adjust their
' invoice numbers, and checks those numbers before closing with OK. Init must be called before the
' form is shown. It fills TabABO from ABO joined with ABODet, then looks up each line's template
' document: a client invoice with its gross TTC total, or a supplier invoice. The Col_ fields are
' column indexes shared by Init, the validation handler and the edit handlers. A number containing
' #NUMAUTO# cannot be edited and is left out of duplicate checks.
Imports VB = Microsoft.VisualBasic
Public Class frmAbo_Echeance

    ''' <summary>
    ''' Column indexes into TabABO. Row 0 is the header, so every loop over data runs from 1 to Rows
    ''' - 1.
    ''' </summary>
    Friend Col_ABODet_ID As Integer = 0
    Friend Col_Tiers_Type As Integer = 1
    Friend Col_Tiers_ID As Integer = 2
    Friend Col_Document_ID As Integer = 3
    Friend Col_AvertirDernier As Integer = 4
    Friend Col_Checked As Integer = 5
    Friend Col_Fact_Num As Integer = 6
    Friend Col_Libelle As Integer = 7
    Friend Col_Tiers As Integer = 8
    Friend Col_Montant As Integer = 9

    ''' <summary>
    ''' Client invoice number pattern: the configured prefix, with #NUMAUTO# appended when automatic
    ''' numbering is enabled. Init passes it to FormatCompoLibelle for each client row.
    ''' </summary>
    Friend Fact_Client_Num As String

    '************************************************************
    '* Nom             :  Init()                                *
    '* Paramètre(s)    :                                        *
    '* Retour          :  ---                                   *
    '* Descriptif      :  Initialisation du form                *
    '*                                                          *
    '* Cree le         :  09/01/2007                            *
    '* Modifie le      :  09/01/2007                            *
    '* Version         :  1.00.00                               *
    '*                                                          *
    '************************************************************
    Friend Sub Init()
        Dim DB As New ClsDatabase("")

        Dim Index As Integer
        Dim DBFact As New ClsDatabase("")
        Fact_Client_Num = GetConfigValeur("CONFIG_COMPO_PREFIXE_FACT")
        If GetConfigValeur("CONFIG_COMPO_NUMAUTO_FACT") = "1" Then Fact_Client_Num += "#NUMAUTO#"

        ' Resets the grid to the header row, so a second call to Init replaces the rows instead of
        ' adding to them.
        TabABO.Rows = 1

        ' A line is due when its date is today or earlier and ABODet_Document_ID is still 0. Lines
        ' are sorted oldest first.
        DB.SQL = "SELECT * FROM ABO, ABODet WHERE ABO.ABO_ID=ABODet.ABO_ID "
        DB.SQL += "AND ABODet_Date<=#" & FormatDateSQL(Now()) & "# "
        DB.SQL += "AND ABODet_Document_ID=0 "
        DB.SQL += "ORDER BY ABODet_Date ASC"
        DB.Reader()
        ' BeginInit and EndInit bracket the whole bulk fill, so the grid is not refreshed after
        ' each row.
        TabABO.BeginInit()
        While DB.Reader_Next()
            Index = TabABO.Rows
            TabABO.Rows += 1
            TabABO(Index, Col_ABODet_ID) = DB.Read("ABODet_ID")
            ' Every due line starts out selected.
            TabABO(Index, Col_Checked) = True

            TabABO(Index, Col_Libelle) = DB.Read("ABO_Libelle")
            TabABO(Index, Col_Tiers_Type) = DB.Read("TIERS_Type")
            TabABO(Index, Col_Document_ID) = DB.Read("DOCUMENT_ID")
            TabABO(Index, Col_AvertirDernier) = DB.Read("ABO_AvertirDernier")
            ' If the template lookup returns no row, the number, amount and party cells stay
            ' empty. Validation then stops on that empty number while the row is checked.
            If DB.Read("TIERS_Type") = clsAbo.eABO_Tiers_Type.Client Then
                DBFact.SQL = "SELECT FACT.FACT_TYPE, FACT.CLIENT_Nom, FACT.CLIENT_ID, FACT_PIED.FACT_PIED_Montant FROM FACT, FACT_PIED "
                DBFact.SQL += "WHERE FACT.FACT_ID=FACT_PIED.FACT_ID "
                DBFact.SQL += "AND FACT_PIED.FACT_PIED_Type='TOTALTTCBRUT' "
                DBFact.SQL += "AND FACT.FACT_ID=" & DB.Read("DOCUMENT_ID") & " "
                DBFact.Reader()

                ' FACT_TYPE 0 is formatted as a Facture and any other value as an Avoir, dated
                ' now. If the result still contains #NUMAUTO#, BeforeEdit locks the cell and
                ' validation skips it.
                If DBFact.Reader_Next Then

                    'Pour calcul du numéro automatique de la facture
                    TabABO(Index, Col_Fact_Num) = FormatCompoLibelle(Fact_Client_Num, IIf(DBFact.Read("FACT_TYPE") = 0, CompoDocument.Facture, CompoDocument.Avoir), Now())

                    TabABO(Index, Col_Montant) = DBFact.Read("FACT_PIED_Montant")
                    TabABO(Index, Col_Tiers) = "Client " & DBFact.Read("CLIENT_Nom")
                    TabABO(Index, Col_Tiers_ID) = DBFact.Read("CLIENT_ID")

                End If
                ' The inner reader is closed on every pass, so DBFact can be reused for the next
                ' row while the outer DB reader stays open.
                DBFact.Reader_Close()
            ElseIf DB.Read("TIERS_Type") = clsAbo.eABO_Tiers_Type.Fournisseur Then
                ' The supplier invoice is joined with FRS to get the supplier's name and ID for
                ' the row.
                DBFact.SQL = "SELECT FRS_FACT_Num, FRS_FACT_Montant, FRS.FRS_ID, FRS_Nom FROM FRS_FACT, FRS "
                DBFact.SQL += "WHERE FRS_FACT_ID=" & DB.Read("DOCUMENT_ID") & " "
                DBFact.SQL += "AND FRS.FRS_ID=FRS_FACT.FRS_ID"
                DBFact.Reader()
                If DBFact.Reader_Next Then
                    'on coupe les numéro à 50 car car car=50 max
                    TabABO(Index, Col_Fact_Num) = Mid(DBFact.Read("FRS_FACT_Num") & " du " & FormatDate(Now()), 1, 50)
                    TabABO(Index, Col_Montant) = DBFact.Read("FRS_FACT_Montant")
                    TabABO(Index, Col_Tiers) = "Fournisseur " & DBFact.Read("FRS_Nom")
                    TabABO(Index, Col_Tiers_ID) = DBFact.Read("FRS_ID")
                End If
                DBFact.Reader_Close()
            End If

        End While
        DB.Reader_Close()
        TabABO.EndInit()
        ' Both database objects are disposed only after the outer reader is closed.
        DBFact.Dispose()
        DBFact = Nothing
        DB.Dispose()
        DB = Nothing

    End Sub

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmdValider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Load

    End Sub

    ''' <summary>
    ''' Only checked rows are examined. An empty number stops validation and opens the editor on
    ''' that cell. Numbers without #NUMAUTO# are collected: client numbers go into Col_new, and
    ''' supplier rows go into Col_Still_Existing as pairs of supplier ID and number. Any failed
    ''' check shows a message and leaves the form open. Only a clean pass closes it with OK.
    ''' </summary>
    Private Sub cmdValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValider.Click
        Dim i As Integer

        Dim Col_Still_Existing As New Collection
        Dim Col_new As New Collection

        Dim j As Integer
        Dim ItemCurrent As ClsItem
        Dim ItemNext As ClsItem
        Dim MyClause As String
        For i = 1 To TabABO.Rows - 1
            If TabABO(i, Col_Checked) = True Then
                If TabABO(i, Col_Fact_Num) = "" Then
                    MsgBox("Vous devez un numéro de facture !")
                    TabABO.StartEditing(i, Col_Fact_Num)
                    Exit Sub
                End If

                If InStr(TabABO(i, Col_Fact_Num), "#NUMAUTO#") = 0 Then
                    If TabABO(i, Col_Tiers_Type) = clsAbo.eABO_Tiers_Type.Client Then
                        Col_new.Add(TabABO(i, Col_Fact_Num))

                    Else
                        Col_Still_Existing.Add(New ClsItem(TabABO(i, Col_Tiers_ID), TabABO(i, Col_Fact_Num)))
                    End If
                End If
            End If

        Next
        ' Supplier numbers clash only when the supplier ID and the number both match. For example,
        ' "A12" for supplier 3 and "A12" for supplier 5 both pass. Each pair is compared with the
        ' entries after it, then checked against FRS_FACT for the same supplier through the extra
        ' clause.
        For i = 1 To Col_Still_Existing.Count
            ItemCurrent = Col_Still_Existing(i)
            For j = i + 1 To Col_Still_Existing.Count
                ItemNext = Col_Still_Existing(j)
                If ItemNext.ID = ItemCurrent.ID Then
                    If ItemNext.Libelle = ItemCurrent.Libelle Then
                        MsgBox("Vous avez saisit deux fois le même numéro de facture fournisseur !")
                        Exit Sub
                    End If
                End If
            Next

            MyClause = " AND FRS_ID=" & ItemCurrent.ID & " "
            If IsDoublon("FRS_Fact_Num", "FRS_FACT", ItemCurrent.Libelle, MyClause) Then
                MsgBox("Un numéro de facture existe déja pour un fournisseur !")
                Exit Sub
            End If
        Next
        ' Client numbers must be unique across all clients. They are checked against the other
        ' entered numbers and then against FACT with no extra clause.
        For i = 1 To Col_new.Count
            For j = i + 1 To Col_new.Count
                If Col_new(j) = Col_new(i) Then
                    MsgBox("Vous avez saisit deux fois le même numéro de facture client !")
                    Exit Sub
                End If
            Next
            If IsDoublon("FACT_Num", "FACT", Col_new(i), "") Then
                MsgBox("Un numéro de facture client existe déja dans la liste saisie !")
                Exit Sub
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmdModifier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModifier.Load

    End Sub

    ''' <summary>
    ''' Row &lt; 1 means no data row is current. When the number is automatic, the editor opens on
    ''' the label instead, because BeforeEdit would refuse the number cell.
    ''' </summary>
    Private Sub cmdModifier_Click(ByVal sender As Object) Handles cmdModifier.Click

        If TabABO.Row < 1 Then Exit Sub

        If InStr(TabABO.Item(TabABO.Row, Col_Fact_Num), "#NUMAUTO#") > 0 Then
            TabABO.StartEditing(TabABO.Row, Col_Libelle)
        Else
            TabABO.StartEditing(TabABO.Row, Col_Fact_Num)
        End If

    End Sub

    Private Sub TabABO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabABO.Click

    End Sub

    Private Sub TabABO_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabABO.BeforeEdit
        ' This applies to any column: a cell whose text contains the #NUMAUTO# marker can never be
        ' edited.
        If InStr(TabABO.Item(e.Row, e.Col), "#NUMAUTO#") > 0 Then e.Cancel = True
    End Sub


    ''' <summary>
    ''' Each output option is ticked only when its configuration value is exactly "1". Any other
    ''' value leaves the checkbox as it already is.
    ''' </summary>
    Private Sub frmAbo_Echeance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GetConfigValeur("FACT_VALIDER_APERCU") = "1" Then chkFACT_VALIDER_APERCU.Checked = True
        If GetConfigValeur("FACT_VALIDER_IMPRIMER_1EX") = "1" Then chkFACT_VALIDER_IMPRIMER_1EX.Checked = True
        If GetConfigValeur("FACT_VALIDER_IMPRIMER_2EX") = "1" Then chkFACT_VALIDER_IMPRIMER_2EX.Checked = True
        If GetConfigValeur("FACT_VALIDER_MAIL") = "1" Then chkFACT_VALIDER_MAIL.Checked = True
        If GetConfigValeur("FACT_VALIDER_FAX") = "1" Then chkFACT_VALIDER_FAX.Checked = True
        If GetConfigValeur("FACT_VALIDER_PDF") = "1" Then chkFACT_VALIDER_PDF.Checked = True
    End Sub

    Private Sub cmdSelectionner_Aucun_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectionner_Aucun.Load

    End Sub

    Private Sub cmdSelectionner_Aucun_Click(ByVal sender As Object) Handles cmdSelectionner_Aucun.Click
        Dim i As Integer

        ' Clears the selection on all data rows. The header row is skipped.
        For i = 1 To TabABO.Rows - 1
            TabABO.Item(i, Col_Checked) = False
        Next
    End Sub

    Private Sub cmdSelectionner_Tous_Click(ByVal sender As Object) Handles cmdSelectionner_Tous.Click
        Dim i As Integer

        ' Selects all data rows again, matching the state Init leaves them in.
        For i = 1 To TabABO.Rows - 1
            TabABO.Item(i, Col_Checked) = True
        Next
    End Sub

    Private Sub chkFACT_VALIDER_MAIL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFACT_VALIDER_MAIL.CheckedChanged

    End Sub
End Class
