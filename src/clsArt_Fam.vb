''' <summary>
''' Manages the hierarchy of article families stored in the ART_FAM table, where each row points to
''' its parent through ART_FAM_Parent and top-level rows have parent 0. TreeviewCharge builds a
''' TreeView level by level, and the move, rename, add and delete methods then write the user's tree
''' edits back to the table. Each TreeNode carries its family ID in Tag, and node labels are joined
''' with a three-backslash path separator that GetNomFamille later splits. Deletion is soft: it sets
''' ART_FAM_ACTIF to 1, and the loading queries keep only rows where it is 0. Selectionner and
''' Ajouter leave their result in the Art_Fam field for the caller to read.
''' </summary>
Public Class clsArt_Fam
    ''' <summary>
    ''' Holds one row found while loading a level, so its children can be loaded after the reader is
    ''' closed; Parent is the ID of this row, which becomes the parent filter for the next level.
    ''' </summary>
    Private Structure sFam_Charge
        Dim Parent As Integer ' Parent concerné
        Dim Niveau As Integer
        Dim Node As TreeNode
        Dim ART_FAM_ID_Defaut As String
    End Structure
    ''' <summary>
    ''' Mirrors one ART_FAM row with every column kept as a string; ART_FAM_Actif "0" marks an
    ''' active family.
    ''' </summary>
    Public Structure sART_FAM
        Dim ART_FAM_ID As String
        Dim ART_FAM_Libelle As String
        Dim ART_FAM_Parent As String
        Dim ART_FAM_Actif As String
    End Structure
    ''' <summary>
    ''' Result slot filled by Selectionner (the chosen family) and by Ajouter (the inserted family,
    ''' including its new ID).
    ''' </summary>
    Friend Art_Fam As clsArt_Fam.sART_FAM


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sélection d'articles
    ''' </summary>
    ''' <param name="Tree"></param>
    ''' <param name="ART_FAM_ID_Defaut"></param>
    ''' <remarks></remarks>
    Public Sub TreeviewCharge(ByVal Tree As TreeView, Optional ByVal ART_FAM_ID_Defaut As String = "")
        ' Reloads the whole tree from the table, selecting ART_FAM_ID_Defaut when given and
        ' otherwise the first top-level node.
        Cursor.Current = Cursors.WaitCursor
        Tree.BeginUpdate()
        Tree.Nodes.Clear()

        Dim DB As ClsDatabase = New ClsDatabase("")

        ' Starts from parent 0 at level 0, so top-level rows receive image index 1.
        TreeviewAfficheNiveau(DB, 0, Tree, 0, Nothing, ART_FAM_ID_Defaut)
        DB.Dispose() : DB = Nothing

        ' Three backslashes are used so that a single backslash inside a label is not read as a
        ' level break; TreeviewRename keeps this sequence out of labels.
        Tree.PathSeparator = "\\\"

        Tree.EndUpdate()
        ' Sorting is switched on after EndUpdate, so siblings are ordered by label text in
        ' addition to the ORDER BY of each query.
        Tree.Sorted = True
        If ART_FAM_ID_Defaut = "" Then Tree.SelectedNode = Tree.Nodes(0)
        Tree.Nodes(0).Expand()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Retourne l'ID de la racine des familles
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetRacine_ID() As String
        ' Returns the ID of the first row with parent 0, or "" when there is none.
        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim ART_FAM_ID As String = ""

        DB.SQL = "SELECT ART_FAM_ID FROM ART_FAM WHERE ART_FAM_Parent=0"
        DB.Reader()
        If DB.Reader_Next() Then
            ART_FAM_ID = CStr(DB.Read(0))
        End If
        DB.Reader_Close()
        DB.Dispose() : DB = Nothing

        Return ART_FAM_ID
    End Function

    ''' <summary>
    ''' Sélectionne l'absc du dialog
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Selectionner(ByVal ART_FAM_ID_Defaut As String) As Boolean
        Dim DIA_Select As frmArt_Fam_Selectionner = New frmArt_Fam_Selectionner
        ' Setting the structure to Nothing resets every field, so on cancel all fields of Art_Fam
        ' are Nothing.
        Art_Fam = Nothing

        'Charge le TreeView
        TreeviewCharge(DIA_Select.TreeCat, ART_FAM_ID_Defaut)

        If DIA_Select.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The tree only shows families whose Actif is 0, so the selected family is marked
            ' active.
            Art_Fam.ART_FAM_Actif = "0"
            Art_Fam.ART_FAM_ID = CStr(DIA_Select.TreeCat.SelectedNode.Tag)
            Art_Fam.ART_FAM_Libelle = DIA_Select.TreeCat.SelectedNode.Text
            If DIA_Select.TreeCat.SelectedNode.Parent IsNot Nothing Then
                Art_Fam.ART_FAM_Parent = CStr(DIA_Select.TreeCat.SelectedNode.Parent.Tag)
            Else
                ' A top-level node has no parent node, which matches the table's use of 0 for
                ' top-level rows.
                Art_Fam.ART_FAM_Parent = "0" 'Racine des familles
            End If
            Selectionner = True
        Else
            Selectionner = False
        End If

        DIA_Select.Dispose() : DIA_Select = Nothing

    End Function

    ''' <summary>
    ''' Retourne le nom complet de la famille à partir d'un node
    ''' </summary>
    ''' <param name="Noeud"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNomFamille(ByVal Noeud As TreeNode) As String
        Dim Retour As String = ""

        If Noeud Is Nothing Then
            Return ""
        End If

        ' For example "Familles\\\Boissons\\\Vins" loses its first 8 characters, becomes " -
        ' Boissons - Vins", then "Boissons - Vins"; the node "Familles" alone ends as "" and
        ' returns "<Racine>".
        Retour = Noeud.FullPath
        If Retour.StartsWith("Familles") Then
            Retour = Retour.Substring(8)
        End If

        Retour = Replace(Retour, "\\\", " - ")

        If Retour IsNot Nothing Then
            If Retour.StartsWith(" - ") Then
                Retour = Retour.Substring(3)
            End If
        End If

        If Retour = "" Then
            GetNomFamille = "<Racine>"
        Else
            GetNomFamille = Retour
        End If
    End Function

    ''' <summary>
    ''' Builds the same label from the database rather than from a node, opening one connection that
    ''' the recursive overload reuses.
    ''' </summary>
    Public Function GetNomFamille(ByVal ART_FAM_ID As String) As String
        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim Retour As String

        Retour = GetNomFamille(ART_FAM_ID, DB)
        If Retour = "" Then
            Retour = "<Racine>"
        End If

        DB.Dispose() : DB = Nothing

        Return Retour
    End Function
    Private Function GetNomFamille(ByVal ART_FAM_ID As String, ByVal DB As ClsDatabase) As String
        Dim Retour As String = ""
        Dim ART_FAM_Parent As Integer = 0
        Dim ART_FAM_Libelle As String = ""

        ' Walks up through the parents, for example ID 7 (Vins, parent 3), then 3 (Boissons,
        ' parent 1), then 1 (parent 0), which gives "" then "Boissons" then "Boissons - Vins".
        DB.SQL = "SELECT ART_FAM_Parent, ART_FAM_Libelle FROM ART_FAM WHERE ART_FAM_ID=" & ART_FAM_ID
        DB.Reader()
        If DB.Reader_Next Then
            ART_FAM_Parent = CInt(DB.Read("ART_FAM_Parent"))
            ART_FAM_Libelle = CStr(DB.Read("ART_FAM_Libelle"))
        End If
        ' The reader must be closed before the recursive call, because that call reuses the same
        ' DB object for its own query.
        DB.Reader_Close()

        ' A row with parent 0 contributes no text, so the top-level label never appears; an
        ' unknown ID also leaves the parent at 0 and returns "".
        If ART_FAM_Parent = 0 Then
            Retour = ""
        Else
            Retour = GetNomFamille(CStr(ART_FAM_Parent), DB)
            If Retour <> "" Then Retour = Retour & " - "
            Retour = Retour & ART_FAM_Libelle
        End If

        Return Retour
    End Function

    ''' <summary>
    ''' Affiches les fils
    ''' </summary>
    ''' <param name="DB"></param>
    ''' <param name="Parent"></param>
    ''' <param name="Tree"></param>
    ''' <param name="Niveau"></param>
    ''' <remarks></remarks>
    Private Sub TreeviewAfficheNiveau(ByVal DB As ClsDatabase, ByVal Parent As Integer, ByRef Tree As TreeView, ByVal Niveau As Integer, ByVal NoeudParent As TreeNode, ByVal ART_FAM_ID_Defaut As String)
        Dim Noeud As TreeNode = New TreeNode
        Dim Fam_Charge() As sFam_Charge = New sFam_Charge() {}

        ' Loads only the active children of Parent, ordered by label.
        DB.SQL = "SELECT ART_FAM_Libelle, ART_FAM_Actif, ART_FAM_ID FROM ART_FAM WHERE ART_FAM_ACTIF=0 AND ART_FAM_PARENT=" & CStr(Parent) & " ORDER BY ART_FAM_Libelle"
        DB.Reader()

        ' Levels cycle through image indexes 1, 2, 3, 0, 1 and so on, so the icon changes with
        ' depth; for example a great-grandchild of a top-level node gets 0.
        Niveau += 1
        If Niveau > 3 Then Niveau = 0

        While DB.Reader_Next
            Noeud = New TreeNode(CStr(DB.Read("ART_FAM_Libelle")), Niveau, Niveau)
            Noeud.Tag = DB.Read("ART_FAM_ID")


            If NoeudParent Is Nothing Then
                Tree.Nodes.Add(Noeud)
            Else
                NoeudParent.Nodes.Add(Noeud)
            End If

            ' Selection happens as the node is created, at whatever depth the default ID is found.
            If ART_FAM_ID_Defaut <> "" Then
                If ART_FAM_ID_Defaut = CStr(DB.Read("ART_FAM_ID")) Then
                    Tree.SelectedNode = Noeud
                End If
            End If

            ' Rows are collected first and loaded recursively only after the reader is closed,
            ' since every level shares the same DB object.
            ReDim Preserve Fam_Charge(Fam_Charge.Length)
            Fam_Charge(Fam_Charge.Length - 1).Parent = CInt(DB.Read("ART_FAM_ID"))
            Fam_Charge(Fam_Charge.Length - 1).Niveau = Niveau
            Fam_Charge(Fam_Charge.Length - 1).Node = Noeud
            Fam_Charge(Fam_Charge.Length - 1).ART_FAM_ID_Defaut = ART_FAM_ID_Defaut
        End While
        DB.Reader_Close()

        ' Depth-first: each child's whole subtree is loaded before the next sibling's.
        For I As Integer = 0 To Fam_Charge.Length - 1
            TreeviewAfficheNiveau(DB, Fam_Charge(I).Parent, Tree, Fam_Charge(I).Niveau, Fam_Charge(I).Node, Fam_Charge(I).ART_FAM_ID_Defaut)
        Next
        Noeud = Nothing
    End Sub

    ''' <summary>
    ''' Déplacement général
    ''' </summary>
    ''' <param name="Node"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TreeviewMove(ByRef Node As TreeNode) As Boolean
        ' With On Error Resume Next, a failing statement is skipped and the method carries on to
        ' the Quit label.
        On Error Resume Next
        Dim Retour As Boolean = False
        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim ART_FAM_ID As String
        Dim ART_FAM_ID_Destination As String
        Dim Index As Integer

        ART_FAM_ID = CStr(Node.Tag)
        ' Reads the node's new position in the tree after the drag, with "0" standing for a
        ' top-level place.
        If Node.Parent IsNot Nothing Then ART_FAM_ID_Destination = CStr(Node.Parent.Tag) Else ART_FAM_ID_Destination = "0" 'Parent

        If Node.Parent IsNot Nothing Then
            ' Gives the moved node the parent's image index plus one, wrapping after 3, matching
            ' the rule used while loading.
            Index = Node.Parent.SelectedImageIndex 'On va mettre le node dans le meme état que le parent
            Index += 1
            If Index > 3 Then Index = 0
            Node.SelectedImageIndex = Index
            Node.ImageIndex = Index
        End If

        ' Refuses to make a family the child of one of its own descendants, which would cut that
        ' branch off from the top level.
        If IsNodeFils(ART_FAM_ID, ART_FAM_ID_Destination) Then
            MsgBox("Operation interdite !", MsgBoxStyle.Critical)
            Retour = False
            GoTo Quit
        Else
            DB.SQL = "UPDATE ART_FAM SET ART_FAM_PARENT=" & ART_FAM_ID_Destination & " WHERE ART_FAM_ID=" & ART_FAM_ID
            ' Clearing Err first makes Retour reflect only the outcome of the UPDATE.
            Err.Clear()
            DB.Execute()
            Retour = (Err.Number = 0)
        End If

Quit:
        DB.Dispose() : DB = Nothing

        Return Retour

    End Function

    ''' <summary>
    ''' Teste le déplacement
    ''' </summary>
    ''' <param name="Noeud_ID"></param>
    ''' <param name="Noeud_destination_ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsNodeFils(ByVal Noeud_ID As String, ByVal Noeud_Destination_ID As String) As Boolean
        ' True when Noeud_Destination_ID is found anywhere below Noeud_ID.
        Dim Retour As Boolean = False

        Retour = GetFils(Noeud_ID, Noeud_Destination_ID)

        Return Retour
    End Function

    ''' <summary>
    ''' Recupère les fils
    ''' </summary>
    ''' <param name="Noeud_ID"></param>
    ''' <param name="Noeud_Destination_ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFils(ByVal Noeud_ID As String, ByVal Noeud_Destination_ID As String) As Boolean
        Dim Retour As Boolean = False
        ' A new connection is opened at each level because the recursion runs while this level's
        ' reader is still open.
        Dim DB As ClsDatabase = New ClsDatabase("")

        ' Searches the children regardless of ART_FAM_Actif and stops at the first match.
        DB.SQL = "SELECT ART_FAM_ID FROM ART_FAM WHERE ART_FAM_PARENT=" & Noeud_ID
        DB.Reader()
        While DB.Reader_Next
            If Noeud_Destination_ID = DB.Read(0) Then
                Retour = True
                Exit While
            Else
                Retour = GetFils(CStr(DB.Read(0)), Noeud_Destination_ID)
                If Retour Then Exit While
            End If
        End While
        DB.Reader_Close()

        DB.Dispose() : DB = Nothing

        Return Retour
    End Function
    ''' <summary>
    ''' Returns the IDs of every active descendant of ART_FAM_ID, excluding ART_FAM_ID itself, or an
    ''' empty array when it has none.
    ''' </summary>
    Public Function getART_FAM_ID_Fils(ByVal ART_FAM_ID As Integer, ByVal DB As ClsDatabase) As Integer()
        Dim Retour() As Integer = New Integer() {}

        getART_FAM_ID_Fils(ART_FAM_ID, Retour, DB)

        Return Retour
    End Function

    ''' <summary>
    ''' Retour tous les fils par récursivité
    ''' </summary>
    ''' <param name="ART_FAM_PARENT"></param>
    ''' <param name="Container"></param>
    ''' <remarks></remarks>
    Public Sub getART_FAM_ID_Fils(ByVal ART_FAM_PARENT As Integer, ByRef Container() As Integer, ByVal DB As ClsDatabase)
        ' Collects one level into Table and closes the reader before recursing, because the shared
        ' DB object is reused for each sublevel.
        Dim Table() As Integer = New Integer() {}
        Dim I As Integer

        DB.SQL = "SELECT ART_FAM_ID " &
                "FROM ART_FAM " &
                "WHERE ART_FAM_PARENT=" & ART_FAM_PARENT & " " &
                "AND ART_FAM_Actif=0"
        DB.Reader()
        While DB.Reader_Next
            ReDim Preserve Table(Table.Length)
            Table(Table.Length - 1) = CInt(DB.Read("ART_FAM_ID"))
        End While
        DB.Reader_Close()

        ' Pre-order: each child is appended before its own descendants, so parent 1 with children
        ' 3 and 5, where 3 has child 7, gives 3, 7, 5 when the query returns 3 first.
        For I = 0 To Table.Length - 1
            'Agrandit le container
            ReDim Preserve Container(Container.Length)
            Container(Container.Length - 1) = Table(I)
            getART_FAM_ID_Fils(Table(I), Container, DB)
        Next
    End Sub


    Public Function TreeviewRename(ByRef Node As TreeNode, ByVal ART_FAM_Libelle As String) As Boolean
        On Error Resume Next

        ' A label must be 1 to 50 characters long.
        If Node Is Nothing Then Return False
        If ART_FAM_Libelle = "" Then Return False
        If Len(ART_FAM_Libelle) > 50 Then Return False

        Dim DB As ClsDatabase = New ClsDatabase("")
        Dim ART_FAM_ID As String
        Dim Libelle As String

        ART_FAM_ID = CStr(Node.Tag)
        Libelle = ART_FAM_Libelle
        ' Doubles quotes so the label fits inside the single-quoted SQL literal.
        Libelle = Replace(Libelle, "'", "''")
        ' Keeps the path separator out of labels so GetNomFamille splits the tree path correctly.
        Libelle = Replace(Libelle, "\\\", "///") 'Interdit

        DB.SQL = "UPDATE ART_FAM SET ART_FAM_Libelle='" & Libelle & "'" &
            " WHERE ART_FAM_ID=" & ART_FAM_ID
        DB.Execute()
        DB.Dispose() : DB = Nothing

        Return True
    End Function


#Region "Ajouter"
    ''' <summary>
    ''' Ajoute via l'interface graph
    ''' </summary>
    ''' <param name="Tree"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Ajouter(ByVal Tree As TreeView) As Boolean
        ' Adds a child under the selected node after asking the user for the label, and returns
        ' False if nothing is selected or the insert is refused.
        If Tree Is Nothing Then Return False
        If Tree.SelectedNode Is Nothing Then Return False

        Dim Libelle As String
        Dim Noeud As TreeNode
        Dim NewImageIndex As Integer

        Libelle = InputBox("Veuillez saisir le nom de la famille à rajouter :", "Ajout d'une famille d'article")
        ' An empty input is refused by the other overload, so nothing is added to the tree.
        If Ajouter(Libelle, CStr(Tree.SelectedNode.Tag)) Then
            ' Same image rule as loading: parent's index plus one, wrapping from 3 back to 0.
            NewImageIndex = Tree.SelectedNode.SelectedImageIndex : NewImageIndex += 1 : If NewImageIndex > 3 Then NewImageIndex = 0
            ' Uses the label and new ID that the other overload left in Art_Fam.
            Noeud = New TreeNode(Art_Fam.ART_FAM_Libelle, NewImageIndex, NewImageIndex)
            Noeud.Tag = Art_Fam.ART_FAM_ID
            Tree.SelectedNode.Nodes.Add(Noeud)
        Else
            Return False
        End If

        Return True
    End Function

    Public Function Ajouter(ByVal ART_FAM_Libelle As String, ByVal ART_FAM_Parent As String) As Boolean
        ' The fields are filled before validation, so on a False return Art_Fam still holds the
        ' refused input, with ID "0".
        Art_Fam = Nothing
        Art_Fam.ART_FAM_Parent = ART_FAM_Parent
        Art_Fam.ART_FAM_Actif = "0"
        Art_Fam.ART_FAM_ID = "0"
        Art_Fam.ART_FAM_Libelle = ART_FAM_Libelle
        If Len(Art_Fam.ART_FAM_Libelle) > 50 Then Return False
        If Art_Fam.ART_FAM_Libelle = "" Then Return False

        Dim DB As ClsDatabase = New ClsDatabase("")

        DB.SQL = "INSERT INTO ART_FAM (ART_FAM_Libelle, ART_FAM_Parent, ART_FAM_Actif) VALUES ('"
        DB.SQL &= Replace(Art_Fam.ART_FAM_Libelle, "'", "''") & "'," & Art_Fam.ART_FAM_Parent & "," & Art_Fam.ART_FAM_Actif
        DB.SQL &= ")"

        ' DB.Insert returns the new ART_FAM_ID, which is stored so the caller can tag the new
        ' node.
        Art_Fam.ART_FAM_ID = DB.Insert("ART_FAM_ID", "ART_FAM")

        DB.Dispose() : DB = Nothing

        Return True
    End Function
#End Region

#Region "Supprimer"
    Public Function Supprimer(ByVal ART_FAM_ID As String) As Boolean
        ' Refuses an empty ID and "0", the parent value of top-level rows, then asks for
        ' confirmation.
        If ART_FAM_ID = "" Or ART_FAM_ID = "0" Then Return False
        Dim Result As Integer
        Result = MsgBox("Etes-vous sûr de vouloir supprimer cette famille et ses articles associés ?", MsgBoxStyle.YesNo)
        If Result = MsgBoxResult.No Then Return False

        Dim DB As ClsDatabase = New ClsDatabase("")

        ' Deletes the family, its active subfamilies and their articles through one shared
        ' connection.
        Supprimer_Fast(ART_FAM_ID, DB)

        DB.Dispose() : DB = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Supprime sans confirmation
    ''' </summary>
    ''' <param name="ART_FAM_ID"></param>
    ''' <param name="DB"></param>
    ''' <remarks></remarks>
    Public Sub Supprimer_Fast(ByVal ART_FAM_ID As String, ByVal DB As ClsDatabase)
        ' Deletes bottom-up: subfamilies first, then this family's articles, then the family
        ' itself, each by setting its Actif flag and not by removing the row.
        If ART_FAM_ID = "" Or ART_FAM_ID = "0" Then Exit Sub

        Dim Fam() As Integer = New Integer() {}
        Dim ART_ID() As Integer
        Dim I As Integer

        '************************
        '1) Recherche les sous famille 
        DB.SQL = "SELECT ART_FAM_ID " &
                "FROM ART_FAM " &
                "WHERE ART_FAM_ACTIF=0 " &
                "AND ART_FAM_Parent=" & ART_FAM_ID & " "
        ' The IDs are buffered and the reader closed before recursing, since the recursion reuses
        ' DB.
        DB.Reader()
        While DB.Reader_Next
            ReDim Preserve Fam(Fam.Length)
            Fam(Fam.Length - 1) = CInt(DB.Read("ART_FAM_ID"))
        End While
        DB.Reader_Close()
        '2) On boucle sur ces dernieres
        For I = 0 To Fam.Length - 1
            Supprimer_Fast(CStr(Fam(I)), DB)
        Next

        '************************
        '3) On supprime maintenant les articles associés
        ReDim ART_ID(-1)
        Dim Regle_Article As clsArt = New clsArt
        DB.SQL = "SELECT ART_ID " &
                "FROM ART " &
                "WHERE ART_ACTIF=0 " &
                "AND ART_FAM_ID=" & ART_FAM_ID & " "
        DB.Reader()
        While DB.Reader_Next
            ReDim Preserve ART_ID(ART_ID.Length)
            ART_ID(ART_ID.Length - 1) = CInt(DB.Read("ART_ID"))
        End While
        DB.Reader_Close()
        'On boucle sur ces derniers
        For I = 0 To ART_ID.Length - 1
            ' Each active article of this family is passed to clsArt.Supprimer with the same
            ' connection and False as third argument.
            Regle_Article.Supprimer(CStr(ART_ID(I)), DB, False)
        Next
        Regle_Article = Nothing

        '************************
        '4) Et enfin, on supprime cette famille
        DB.SQL = "UPDATE ART_FAM SET ART_FAM_ACTIF=1 WHERE ART_FAM_ID=" & ART_FAM_ID
        ' Marks the family inactive, which hides it from every loading query above.
        DB.Execute()
    End Sub

    Public Function Supprimer(ByVal Tree As TreeView) As Boolean
        If Tree Is Nothing Then Return False
        If Tree.SelectedNode Is Nothing Then Return False
        ' A top-level node cannot be deleted from the tree.
        If Tree.SelectedNode.Parent Is Nothing Then Return False

        If Supprimer(Tree.SelectedNode.Tag) = True Then
            Tree.SelectedNode.Remove()
            ' After removing the node, selection moves back to the first top-level node.
            Tree.SelectedNode = Tree.Nodes(0)
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
