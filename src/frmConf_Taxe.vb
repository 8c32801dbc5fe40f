''' <summary>
''' Liste des taux de TVA, affichée par clsTVA.Afficher. Column 0 holds TVA_ID ("0" for a row
''' added here), column 1 the default marker, column 2 the label and column 3 the rate; row 0 is
''' the header. What is typed here is written on Valider; Convertir writes at once.
''' </summary>
Public Class frmConf_Taxe

    ''' <summary>
    ''' Every handler indexes the grid through these constants, so moving a column means changing
    ''' only its number here.
    ''' </summary>
    Private Const Col_TVA_ID As Integer = 0
    Private Const Col_Defaut As Integer = 1
    Private Const Col_Libelle As Integer = 2
    Private Const Col_Taux As Integer = 3
    ' Marque de la ligne par défaut, seule lue à l'enregistrement.
    Private ReadOnly Marque_Defaut As String = ChrW(&H2713)

    Private Sub frmConf_Taxe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabTVA(0, Col_Defaut) = "Défaut"
        TabTVA(0, Col_Libelle) = "Libellé"
        TabTVA(0, Col_Taux) = "Taux (%)"
        ' The ID column is hidden but still read by the save and by the conversion, where "0"
        ' marks a row not yet in the database.
        TabTVA.ColHidden(Col_TVA_ID) = True
        TabTVA.ColWidth(Col_Defaut) = 50
        TabTVA.ColWidth(Col_Libelle) = 200
        Charger()
    End Sub

    Private Sub Charger()
        Me.Cursor = Cursors.WaitCursor
        ' Resetting to one row keeps only the header, so each reload throws away anything typed
        ' but not yet validated, including after a conversion.
        TabTVA.Rows = 1
        Dim DB As New ClsDatabase("")
        DB.SQL = "SELECT * FROM TVA ORDER BY TVA_Taux"
        DB.Reader()
        While DB.Reader_Next
            TabTVA.Rows += 1
            TabTVA.Item(TabTVA.Rows - 1, Col_TVA_ID) = DB.Read("TVA_ID")
            ' Only a stored value of "1" shows the marker; any other value leaves the cell empty.
            If DB.Read("TVA_Defaut") = "1" Then
                TabTVA.Item(TabTVA.Rows - 1, Col_Defaut) = Marque_Defaut
            Else
                TabTVA.Item(TabTVA.Rows - 1, Col_Defaut) = ""
            End If
            TabTVA.Item(TabTVA.Rows - 1, Col_Libelle) = DB.Read("TVA_Libelle")
            ' The rate is shown formatted and parsed back with FaireNombre on save, so display and
            ' stored value go through the same number helpers.
            TabTVA.Item(TabTVA.Rows - 1, Col_Taux) = ModNombre.FormatNombre(DB.Read("TVA_Taux"))
        End While
        DB.Reader_Close()
        DB.Dispose()
        DB = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmdReferenceAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceAjouter.Click
        ' ID "0" makes the save insert this row.
        TabTVA.Rows += 1
        TabTVA.Item(TabTVA.Rows - 1, Col_TVA_ID) = "0"
        TabTVA.Item(TabTVA.Rows - 1, Col_Defaut) = ""
        TabTVA.Item(TabTVA.Rows - 1, Col_Libelle) = ""
        TabTVA.Item(TabTVA.Rows - 1, Col_Taux) = ModNombre.FormatNombre(0)
        TabTVA.Row = TabTVA.Rows - 1
        TabTVA.Col = Col_Libelle
        TabTVA.EditCell()
    End Sub

    Private Sub CmdReferenceModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceModifier.Click
        If TabTVA.Row < 1 Then Exit Sub
        ' Moving off the hidden ID and default columns stops BeforeEdit from cancelling the edit.
        If TabTVA.Col < Col_Libelle Then TabTVA.Col = Col_Libelle
        TabTVA.EditCell()
    End Sub

    Private Sub CmdReferenceSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReferenceSupprimer.Click
        If TabTVA.Row < 1 Then Exit Sub
        If TabTVA.Item(TabTVA.Row, Col_Defaut) = Marque_Defaut Then
            MsgBox("Vous ne pouvez pas supprimer le taux par défaut !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Etes-vous sûr de vouloir supprimer ce taux ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Removal only affects the grid; the database row is deleted on Valider, because its ID is
        ' then missing from the keep list.
        TabTVA.RemoveItem(TabTVA.Row)
    End Sub

    Private Sub cmdTVA_Defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTVA_Defaut.Click
        Dim i As Integer
        Dim Ligne As Integer = TabTVA.Row
        If Ligne < 1 Then Exit Sub
        ' Clearing every row first leaves the marker on the selected row alone, so at most one row
        ' is the default when saved.
        For i = 1 To TabTVA.Rows - 1
            TabTVA.Item(i, Col_Defaut) = ""
        Next
        TabTVA.Item(Ligne, Col_Defaut) = Marque_Defaut
        TabTVA.Row = Ligne
    End Sub

    ''' <summary>
    ''' Ouvre la conversion du taux sélectionné vers un nouveau taux ; frmTVA_Dupliquer writes to
    ''' the database itself, so the list is reloaded from it afterwards.
    ''' </summary>
    Private Sub cmdTVA_Dupliquer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTVA_Dupliquer.Click
        If TabTVA.Row < 1 Then Exit Sub
        ' A row added here has no database row yet to convert from.
        If CStr(TabTVA.Item(TabTVA.Row, Col_TVA_ID)) = "0" Then
            MsgBox("Vous devez d'abord valider ce nouveau taux !", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Frm As New frmTVA_Dupliquer
        Frm.Init(CInt(TabTVA.Item(TabTVA.Row, Col_TVA_ID)))
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then Charger()
        Frm.Dispose()
        Frm = Nothing
    End Sub

    Private Sub TabTVA_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabTVA.BeforeEdit
        ' Only the label and the rate are typed in; the default is set with its button.
        If e.Col < Col_Libelle Then e.Cancel = True
    End Sub

    Private Sub TabTVA_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabTVA.AfterEdit
        If e.Col = Col_Libelle Then
            ' The label is cut to 50 characters, the same limit used for the article
            ' characteristics.
            If Len(CStr(TabTVA(e.Row, e.Col))) > 50 Then TabTVA(e.Row, e.Col) = Mid(TabTVA(e.Row, e.Col), 1, 50)
        ElseIf e.Col = Col_Taux Then
            TabTVA(e.Row, e.Col) = ModNombre.FormatNombre(TabTVA(e.Row, e.Col), False, False)
        End If
    End Sub

    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Dim i As Integer
        Dim j As Integer

        'Vérification
        For i = 1 To TabTVA.Rows - 1
            If CStr(TabTVA.Item(i, Col_Libelle)) = "" Then
                MsgBox("Vous devez saisir le libellé du taux !", MsgBoxStyle.Information)
                TabTVA.Row = i
                TabTVA.Col = Col_Libelle
                TabTVA.EditCell()
                Exit Sub
            End If
            For j = 1 To i - 1
                ' Rates are compared as numbers, not text, so 5.5 and 5.50 count as the same rate;
                ' each pair is checked once, since j only runs below i.
                If ModNombre.FaireNombre(TabTVA.Item(j, Col_Taux)) = ModNombre.FaireNombre(TabTVA.Item(i, Col_Taux)) Then
                    MsgBox("Vous ne pouvez pas créer plusieurs types de taxe avec le même taux !", MsgBoxStyle.Information)
                    TabTVA.Row = i
                    TabTVA.Col = Col_Taux
                    TabTVA.EditCell()
                    Exit Sub
                End If
            Next
        Next

        Me.Cursor = Cursors.WaitCursor
        ' One database object is shared by the delete and by every sTVA_Memoriser call below.
        Dim DB As New ClsDatabase("")
        Dim TVA As clsTVA.sTVA

        ' Rows removed from the grid are deleted first; rows added here are not in the keep list
        ' yet, so they are inserted afterwards.
        Dim sSuppr As String = "DELETE * FROM TVA WHERE TVA_ID<>0"
        For i = 1 To TabTVA.Rows - 1
            If CStr(TabTVA.Item(i, Col_TVA_ID)) <> "0" Then
                ' Each kept ID adds one marker and one parameter in the same order; for example,
                ' keeping IDs 3 and 7 gives "TVA_ID<>0 AND TVA_ID<>? AND TVA_ID<>?" with
                ' parameters 3 then 7, and with no saved rows left every row with a nonzero ID is
                ' deleted.
                sSuppr &= " AND TVA_ID<>?"
                DB.Parametre(CLng(TabTVA.Item(i, Col_TVA_ID)))
            End If
        Next
        DB.SQL = sSuppr
        DB.Execute()

        'Insertion et mise à jour
        For i = 1 To TabTVA.Rows - 1
            ' TVA is reassigned for each row, so nothing set for one row, such as IsDefaut,
            ' carries over to the next.
            TVA = ModTVA.sTVA_Init()
            TVA.Id = CInt(TabTVA.Item(i, Col_TVA_ID))
            TVA.Libelle = CStr(TabTVA.Item(i, Col_Libelle))
            TVA.Taux = ModNombre.FaireNombre(TabTVA.Item(i, Col_Taux))
            If TabTVA.Item(i, Col_Defaut) = Marque_Defaut Then TVA.IsDefaut = 1
            ModTVA.sTVA_Memoriser(TVA, DB)
        Next
        DB.Dispose()
        DB = Nothing
        Me.Cursor = Cursors.Default

        ' OK is returned only after every row has been written.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
