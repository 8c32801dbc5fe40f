''' <summary>
''' A modal dialog for picking an article: a family tree drives a grid of articles, and the dialog
''' closes with OK on a double-click or the select button, or with Cancel. ART_Load prepares it
''' before it is shown. It loads the tree, stores the stock-only flag and restores column visibility
''' from the XML config. The right-click column menu toggles those same settings and writes them
''' back. Selecting a node builds a SQL query and passes it to clsArt.Flex_Charge to fill the grid,
''' while search, edit, rename and move are handed to clsArt and clsArt_Fam.
''' </summary>
Public Class frmART_Selectionner
    ''' <summary>
    ''' AfterSelect reads this flag every time it runs, and adds the ART_IsStock=1 condition when it
    ''' is True.
    ''' </summary>
    Public ART_IsStock As Boolean = False
    Private Sub cmdAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnuler.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub TreeART_FAM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeART_Fam.AfterSelect
        Dim REQUETE As String = ""

        ' Returns one row per article with the highest of its ART_PRIX prices; the TTC value is
        ' that price times (1 + rate/100), so 10.00 at rate 20 gives 12.00. The LEFT JOINs keep
        ' articles that have no price, rate or unit, and their price columns then come out NULL.
        REQUETE = "SELECT ART.ART_ID, ART_Libelle, ART_Reference, ART_ReferenceFRS, UNITE_LIBELLE, MAX(ART_PRIX) AS PRIX, (MAX(ART_PRIX)* (1+(TVA_Taux/100))) AS PRIX_TTC  "
        REQUETE = REQUETE & "FROM (((ART "
        REQUETE = REQUETE & "LEFT JOIN ART_PRIX ON (ART.ART_ID=ART_PRIX.ART_ID)) "
        REQUETE = REQUETE & "LEFT JOIN TVA ON (ART.TVA_ID=TVA.TVA_ID)) "
        REQUETE = REQUETE & "LEFT JOIN UNITE ON (ART.UNITE_ID=UNITE.UNITE_ID)) "
        REQUETE = REQUETE & "WHERE ART_ACTIF=0  "

        If ART_IsStock = True Then
            REQUETE = REQUETE & "AND ART_IsStock=1 "
        End If

        ' The family id comes from the Tag of the tree's SelectedNode, not from e, so the callers
        ' that pass dummy or Nothing arguments still reload the family that is currently selected.
        REQUETE = REQUETE & "AND ART_FAM_ID=" & TreeART_Fam.SelectedNode.Tag & " "
        ' Every column that is not aggregated must be grouped, including TVA_Taux, which the TTC
        ' expression uses.
        REQUETE = REQUETE & "GROUP BY ART.ART_ID, ART_Libelle, ART_Reference, ART_ReferenceFRS, UNITE_Libelle, TVA_Taux  "
        REQUETE = REQUETE & "ORDER BY ART_Reference, ART_Libelle "

        Dim cnx As New clsArt
        cnx.Flex_Charge(REQUETE, TreeART_Fam, TabArt)
        cnx = Nothing
        TabArt.AutoSizeCols(10)
    End Sub
    Private Sub TreeART_FAM_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeART_Fam.AfterLabelEdit
        Dim Art_Fam As New clsArt_Fam

        ' A False result cancels the edit, so the node keeps its previous label.
        If Not Art_Fam.TreeviewRename(e.Node, e.Label) Then
            e.CancelEdit = True
        End If

        Art_Fam = Nothing
    End Sub
    Private Sub TreeART_FAM_AfterMove(ByVal Node As System.Windows.Forms.TreeNode) Handles TreeART_Fam.AfterMove
        Dim Art_Fam As New clsArt_Fam

        ' When the move is refused, the whole tree is reloaded and the grid refreshed, so the
        ' display matches the stored families again.
        If Not Art_Fam.TreeviewMove(Node) Then
            Art_Fam.TreeviewCharge(TreeART_Fam, "")
            TreeART_FAM_AfterSelect(New Object, New TreeViewEventArgs(New TreeNode))
        End If

        Art_Fam = Nothing
    End Sub
    Private Sub TabArt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabArt.MouseDown
        ' Opens the column menu at the cursor, using coordinates relative to the grid.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mnuART_Col.Show(CType(sender, Control), New Point(e.X, e.Y))
        Else
            ' No Operation
        End If
    End Sub
    Private Sub cmdART_Rechercher_Click(ByVal sender As Object) Handles cmdART_Rechercher.Click
        Dim cnx As New clsArt
        ' Searches by the typed text; the tree and grid are handed over so Flex_Recherche can fill
        ' the grid.
        cnx.Flex_Recherche(txtART_Rechercher.Text, TreeART_Fam, TabArt)
        cnx = Nothing
    End Sub
    ''' <summary>
    ''' For each grid column 1 to 6, the column is shown and its menu item checked only when the
    ''' config value is exactly "1"; any other value, including a missing one, hides it. The keys
    ''' must match those written by the column-menu handler, and column 0 is never touched.
    ''' </summary>
    Public Sub ART_Load(Optional ByVal Only_IsStock As Boolean = False)
        Dim cnx As New clsArt_Fam

        cnx.TreeviewCharge(TreeART_Fam, "")
        cnx = Nothing
        ART_IsStock = Only_IsStock
        Dim Sys_File As New ClsConfigXML

        If Sys_File.GetValue("COL_ART", "Col_Art_Reference") = "1" Then
            TabArt.ColHidden(1) = False
            mnuArt_Reference.Checked = True
        Else
            TabArt.ColHidden(1) = True
            mnuArt_Reference.Checked = False
        End If

        If Sys_File.GetValue("COL_ART", "Col_Art_ReferenceFRS") = "1" Then
            TabArt.ColHidden(2) = False
            mnuArt_ReferenceFRS.Checked = True
        Else
            TabArt.ColHidden(2) = True
            mnuArt_ReferenceFRS.Checked = False
        End If

        If Sys_File.GetValue("COL_ART", "Col_Art_Libelle") = "1" Then
            TabArt.ColHidden(3) = False
            mnuArt_Libelle.Checked = True
        Else
            TabArt.ColHidden(3) = True
            mnuArt_Libelle.Checked = False
        End If

        If Sys_File.GetValue("COL_ART", "Col_Art_Unite") = "1" Then
            TabArt.ColHidden(4) = False
            mnuArt_Unite.Checked = True
        Else
            TabArt.ColHidden(4) = True
            mnuArt_Unite.Checked = False
        End If

        If Sys_File.GetValue("COL_ART", "Col_Art_Prix") = "1" Then
            TabArt.ColHidden(5) = False
            mnuArt_Prix.Checked = True
        Else
            TabArt.ColHidden(5) = True
            mnuArt_Prix.Checked = False
        End If
        If Sys_File.GetValue("COL_ART", "Col_Art_PrixTTC") = "1" Then
            TabArt.ColHidden(6) = False
            mnuART_PrixTTC.Checked = True
        Else
            TabArt.ColHidden(6) = True
            mnuART_PrixTTC.Checked = False
        End If
        Sys_File = Nothing

        TabArt.AutoSizeCols(30)
    End Sub

    Private Sub TabArt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabArt.Click
    End Sub
    
    Private Sub TabArt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabArt.DoubleClick
        ' Double-click and the select button share one closing path.
        Selectionner()
    End Sub
    Private Sub CmdSelectionne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelectionne.Load

    End Sub
    Private Sub Selectionner()
        ' The caller of ShowDialog receives OK.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub CmdSelectionne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelectionne.Click
        Selectionner()
    End Sub

    Private Sub cmdModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModifier.Load

    End Sub

    Private Sub cmdModifier_Click(ByVal sender As System.Object) Handles cmdModifier.Click
        ' Rows below 1 are ignored; column 0 holds ART_ID, the first column of the query, and that
        ' id is what Modifier receives.
        If TabArt.Row < 1 Then Exit Sub
        Dim cnx As New clsArt

        ' After a successful edit, the grid is reloaded for the selected family. Passing Nothing
        ' as e works because AfterSelect never reads its arguments.
        If cnx.Modifier(TabArt(TabArt.Row, 0)) Then
            Dim e As System.Windows.Forms.TreeViewEventArgs
            e = Nothing
            Call TreeART_FAM_AfterSelect(sender, e)
        End If

        cnx = Nothing
    End Sub


    Private Sub frmART_Selectionner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moves both group boxes behind the other controls so they do not cover them.
        AllarexGroupBox1.SendToBack()
        AllarexGroupBox5.SendToBack()
    End Sub
    Private Sub mnuArt_Unite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuArt_Unite.Click, _
        mnuArt_Reference.Click, mnuArt_ReferenceFRS.Click, mnuArt_Libelle.Click, mnuArt_Prix.Click, mnuART_PrixTTC.Click
        Dim obj As MenuItem
        obj = CType(sender, MenuItem)
        Dim Sys_File As New ClsConfigXML
        ' The check mark is flipped by hand before it is read below.
        If obj.Checked = False Then
            obj.Checked = True
        Else
            obj.Checked = False
        End If
        ' The case is chosen by the menu caption, so a renamed caption no longer matches any case
        ' and only its check mark changes. Each case hides its column when unchecked and stores
        ' "1" or "0" under the key that ART_Load reads.
        Select Case obj.Text
            Case "Référence"
                TabArt.ColHidden(1) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_Reference", IIf(obj.Checked = True, "1", "0"))
            Case "Référence fournisseur"
                TabArt.ColHidden(2) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_ReferenceFRS", IIf(obj.Checked = True, "1", "0"))
            Case "Désignation"
                TabArt.ColHidden(3) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_Libelle", IIf(obj.Checked = True, "1", "0"))
            Case "Unité"
                TabArt.ColHidden(4) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_Unite", IIf(obj.Checked = True, "1", "0"))
            Case "Prix unitaire HT"
                TabArt.ColHidden(5) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_Prix", IIf(obj.Checked = True, "1", "0"))

            Case "Prix unitaire TTC"
                TabArt.ColHidden(6) = IIf(obj.Checked = True, False, True)
                Sys_File.SetValue("COL_ART", "Col_Art_PrixTTC", IIf(obj.Checked = True, "1", "0"))

        End Select
        TabArt.AutoSizeCols(30)
        Sys_File = Nothing
    End Sub

    Private Sub txtART_Rechercher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtART_Rechercher.KeyDown
        ' Pressing Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            cmdART_Rechercher_Click(sender)

        End If
    End Sub
    Private Sub cmdFAM_Ajouter_Click(ByVal sender As Object)

    End Sub
End Class
