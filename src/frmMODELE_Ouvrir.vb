''' <summary>
''' Fills a list box with the models from the MODELE table, sorted by label, and lets the user
''' confirm one with the button or a double-click, cancel, open a context menu with a right-click,
''' or delete the selected model. ChargeModele has to be called to fill the list before the form is
''' used. Confirming sets DialogResult to OK only when an item is selected, so the caller can read
''' the selected ClsItem afterwards.
''' </summary>
Public Class frmMODELE_Ouvrir
    Public Sub ChargeModele(Optional ByVal MODELE_ID As Integer = -1)
        '--- Déclarations ---
        Dim Var_DB As ClsDatabase
        Dim db_msg As String = ""
        Var_DB = New ClsDatabase(db_msg)

        '--- Charge les modèles ---
        Me.lstModele.BeginUpdate()
        Me.lstModele.Items.Clear()

        Var_DB.SQL = "SELECT MODELE_ID, MODELE_Libelle FROM MODELE ORDER BY MODELE_Libelle"
        Var_DB.Reader()
        Me.lstModele.ValueMember = "ID"
        Me.lstModele.DisplayMember = "Libelle"

        While Var_DB.Reader_Next
            ' Column 0, the id, and column 1, the label, are both turned into strings for ClsItem.
            Me.lstModele.Items.Add(New ClsItem(CStr(Var_DB.Read(0)), CStr(Var_DB.Read(1))))
        End While

        Var_DB.Reader_Close()
        Me.lstModele.EndUpdate()

        '--- Désallocation mémoire ---
        Var_DB.Dispose()
        Var_DB = Nothing
    End Sub

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        If IsNothing(Me.lstModele.SelectedItem) Then
            MsgBox("Vous devez sélectionner un modèle !")
            Exit Sub
        End If

        ' On a form shown modally, setting DialogResult closes the form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdAnnuler_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lstModele_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstModele.SelectedIndexChanged
    End Sub
    Private Sub lstModele_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstModele.DoubleClick
        ' A double-click uses the same check as the button, so an empty selection shows the same
        ' message.
        CmdModifier_Click(sender, e)
    End Sub
    Private Sub lstModele_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstModele.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ctxMenu.Show(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
        End If
    End Sub

    Private Sub cmdMODELE_Supprimer_Click(sender As Object, e As EventArgs) Handles cmdMODELE_Supprimer.Click
        If IsNothing(Me.lstModele.SelectedItem) Then Exit Sub
        ' The id was stored as a string when the list was filled, so CInt converts it back.
        If MODELE_Supprimer(CInt(CType(lstModele.SelectedItem, ClsItem).ID)) = True Then
            ' The item is removed only when the delete succeeds, using the index that still points
            ' to it.
            Me.lstModele.Items.RemoveAt(lstModele.SelectedIndex)
        End If
    End Sub


End Class
