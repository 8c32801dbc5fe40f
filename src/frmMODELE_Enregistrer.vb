' Lets the user choose a name for saving a model, listing the existing models from the MODELE
' table so that one can be picked or overwritten. ChargeModele fills lstModele and can preset the
' name, and selecting an entry copies its label into txtModele_Nom. On confirmation the name is
' matched case-insensitively against the listed labels, and txtModele_Nom.Tag receives either the
' matching ID, once overwriting is accepted, or "-1" for a new name. ChargeModele should run
' first, since the duplicate check only scans the list items.
Imports vb = Microsoft.VisualBasic

Public Class frmMODELE_Enregistrer

    Private Sub cmdAnnuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Load

    End Sub

    Private Sub CmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Load

    End Sub

    Private Sub PictureBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click

    End Sub

    Private Sub frmMODELE_Enregistrer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' When a row's ID equals MODELE_ID, its label goes into txtModele_Nom; with the default -1 the
    ''' box is left as it was unless some row has that ID.
    ''' </summary>
    Public Sub ChargeModele(Optional ByVal MODELE_ID As Integer = -1)
        Dim cDb As ClsDatabase, Err As String = ""

        cDb = New ClsDatabase(Err)

        ' Repainting is suspended while the list is rebuilt, and clearing first keeps repeated
        ' calls from duplicating entries.
        lstModele.BeginUpdate()
        lstModele.Items.Clear()

        cDb.SQL = "SELECT MODELE_ID, MODELE_Libelle FROM MODELE ORDER BY MODELE_Libelle"
        cDb.Reader()

        lstModele.ValueMember = "ID"
        lstModele.DisplayMember = "Libelle"

        Do While cDb.Reader_Next
            ' IDs are stored as strings, which is why deletion converts them back with CInt.
            lstModele.Items.Add(New ClsItem(CStr(cDb.Read(0)), CStr(cDb.Read(1))))
            If cDb.Read(0) = MODELE_ID Then
                txtModele_Nom.Text = CStr(cDb.Read(1))
            End If
        Loop
        cDb.Reader_Close()
        lstModele.EndUpdate()

        cDb.Dispose()
        cDb = Nothing
    End Sub


    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub CmdModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdModifier.Click
        Dim Index As Integer, Nom As String

        If txtModele_Nom.Text = "" Then
            vb.MsgBox("Vous devez sélectionner un nom de fichier !")
            txtModele_Nom.Focus()
            Exit Sub
        End If

        ' Both sides are upper-cased, so "Modele1" and "MODELE1" count as the same model.
        Nom = vb.UCase(txtModele_Nom.Text)

        ' % Vérification .. modèle existant ...
        For Index = 0 To lstModele.Items.Count - 1
            If Nom = vb.UCase(CType(lstModele.Items.Item(Index), ClsItem).Libelle) Then
                If vb.MsgBox("Voulez-vous écraser le modèle existant ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    txtModele_Nom.Tag = CType(lstModele.Items.Item(Index), ClsItem).ID
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                    Exit Sub
                Else
                    ' Answering No keeps the dialog open so another name can be typed.
                    txtModele_Nom.Focus()
                    Exit Sub
                End If
            End If
        Next

        ' Unlike the overwrite branch, Close isn't called; setting DialogResult alone ends a form
        ' shown with ShowDialog.
        txtModele_Nom.Tag = "-1"

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub lstModele_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstModele.SelectedIndexChanged
        If IsNothing(lstModele.SelectedItem) Then
            txtModele_Nom.Text = ""
        Else
            txtModele_Nom.Text = CType(lstModele.SelectedItem, ClsItem).Libelle
        End If
    End Sub

    Private Sub lstModele_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstModele.DoubleClick
        ' The double-clicked entry's label is already in the name box, so this leads straight to
        ' the overwrite prompt.
        CmdModifier_Click(sender, e)
    End Sub

    Private Sub lstModele_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstModele.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ctxMenu.Show(Windows.Forms.Cursor.Position.X, Windows.Forms.Cursor.Position.Y)
        End If
    End Sub

    Private Sub cmdMODELE_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMODELE_Supprimer.Click
        If IsNothing(lstModele.SelectedItem) Then
            Exit Sub
        End If

        ' The item is removed only when the delete reports success, keeping the list in step with
        ' the table.
        If ModModele.MODELE_Supprimer(CInt(CType(lstModele.SelectedItem, ClsItem).ID)) Then
            lstModele.Items.RemoveAt(lstModele.SelectedIndex)
        End If
    End Sub
End Class
