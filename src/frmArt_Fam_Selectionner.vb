''' <summary>
''' A dialog for choosing an article family in the TreeCat tree, which also lets the user add,
''' rename, delete and drag families through clsArt_Fam. Each handler creates its own clsArt_Fam and
''' passes it the tree or the affected node, so no state is kept between handlers. The dialog ends
''' with OK from Selectionner or a double-click, and with Cancel from Annuler.
''' </summary>
Public Class frmArt_Fam_Selectionner

    Private Sub cmdFAM_Ajouter_Click(ByVal sender As Object) Handles cmdFAM_Ajouter.Click
        Dim c_art_fam As New clsArt_Fam
        c_art_fam.Ajouter(TreeCat)
        c_art_fam = Nothing
    End Sub


    Private Sub cmdFAM_Modifier_Click(ByVal sender As Object) Handles cmdFAM_Modifier.Click
        ' BeginEdit needs a selected node, so without one the click does nothing. The new name is
        ' checked later in AfterLabelEdit.
        If TreeCat.SelectedNode Is Nothing = False Then
            TreeCat.SelectedNode.BeginEdit()
        End If
    End Sub


    Private Sub cmdFAM_Supprimer_Click(ByVal sender As Object) Handles cmdFAM_Supprimer.Click
        Dim c_art_fam As New clsArt_Fam
        c_art_fam.Supprimer(TreeCat)
        c_art_fam = Nothing
    End Sub


    Private Sub TreeCat_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeCat.AfterLabelEdit
        Dim c_art_fam As New clsArt_Fam
        ' If TreeviewRename rejects the label, CancelEdit puts the node's previous text back.
        If c_art_fam.TreeviewRename(e.Node, e.Label) = False Then
            e.CancelEdit = True
        End If
    End Sub


    Private Sub TreeCat_AfterMove(ByVal Node As System.Windows.Forms.TreeNode) Handles TreeCat.AfterMove
        Dim c_art_fam As New clsArt_Fam
        ' If TreeviewMove fails, TreeviewCharge rebuilds TreeCat so the dragged position is not
        ' left on screen.
        If c_art_fam.TreeviewMove(Node) = False Then
            c_art_fam.TreeviewCharge(TreeCat, "")
        End If
        c_art_fam = Nothing
    End Sub


    Private Sub cmdAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdSelectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectionner.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TreeCat_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeCat.DoubleClick
        ' A double-click gives the same result as clicking Selectionner.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmArt_Fam_Selectionner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SendToBack moves the group box to the back of the z-order so it does not cover the other
        ' controls.
        AllarexGroupBox5.SendToBack()
    End Sub

    Private Sub cmdSelectionner_Load(sender As Object, e As EventArgs) Handles cmdSelectionner.Load

    End Sub
End Class
