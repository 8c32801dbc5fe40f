''' <summary>
''' Lets the user drag a non-root node onto another node with the left button. OnMouseDown records
''' the press point and pressed node. OnMouseMove tracks the hovered node and draws an arrow under
''' it once the pointer has moved. OnMouseUp then moves a copy of the pressed node under the hovered
''' one, between BeforeMove and AfterMove. SelectedNode also keeps the last selection.
''' </summary>
Public Class AllarexTreeview
    Inherits TreeView

    Public Event AfterMove(ByVal Node As TreeNode)
    Public Event BeforeMove(ByVal Node As TreeNode)

    Dim ButtonClicked As MouseButtons
    Dim Insert As Boolean = False
    Dim LastNewNode As TreeNode

    ''' <summary>
    ''' Pressed node and hovered drop target, shared by the three mouse handlers.
    ''' </summary>
    Friend OldNode, NewNode As TreeNode

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim NewTmpNode As TreeNode

        MyBase.OnMouseUp(e)
        ' Released where it was pressed: a click, not a drop.
        If Old_Y = e.Y And Old_X = e.X Then
            Insert = False
            Exit Sub
        End If

        If Insert Then

            If OldNode Is NewNode Then
                Me.Refresh()
                Insert = False
                Exit Sub
            End If

            If Not NewNode Is Nothing And Not OldNode Is Nothing Then
                RaiseEvent BeforeMove(OldNode)

                ' The clone carries the whole subtree; AfterMove receives this copy, not the
                ' removed original.
                NewTmpNode = OldNode.Clone
                ' Under Mono, a collection removes only its own nodes, and Insert does not bring an
                ' index past the last child back to the end.
                OldNode.Remove()

                ' The position is clamped to the target's child count: a target at index 5 with 2
                ' children gets the copy at position 2, the end.
                NewNode.Nodes.Insert(Math.Min(NewNode.Index, NewNode.Nodes.Count), NewTmpNode)
                RaiseEvent AfterMove(NewTmpNode)
                NewTmpNode.Parent.Expand()
            End If
            Insert = False
        End If

        ButtonClicked = e.Button
    End Sub
    Public Sub New()
        LabelEdit = True
        HideSelection = False
        ExpandAll()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not OldNode Is Nothing Then
            ' Root nodes cannot be dragged: nothing is tracked while one is pressed.
            If OldNode.Parent Is Nothing Then Exit Sub
        End If

        LastNewNode = NewNode

        NewNode = GetNodeAt(e.X, e.Y)

        If Not NewNode Is Nothing Then Me.Text = NewNode.Text

        If e.Button = Windows.Forms.MouseButtons.Left And Not NewNode Is Nothing Then
            If Old_Y = e.Y And Old_X = e.X Then Exit Sub

            ' Marks a real drag so that OnMouseUp performs the move.
            Insert = True
            Dim graphx As Graphics = Me.CreateGraphics
            Dim MyPen As Pen = New Pen(Color.Gray, 1)

            MyPen.StartCap = System.Drawing.Drawing2D.LineCap.NoAnchor
            MyPen.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
            graphx.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

            ' Refresh erases the arrow drawn under the previously hovered node.
            If Not LastNewNode Is Nothing And Not LastNewNode Is NewNode Then
                Me.Refresh()
            End If

            ' The arrow runs along the node's bottom edge from x=10 to 25 pixels left of the node;
            ' for Bounds.X=60 it ends at x=35.
            graphx.DrawLine(MyPen, 10, NewNode.Bounds.Bottom, NewNode.Bounds.X - 25, NewNode.Bounds.Bottom)
            MyPen.Dispose()
            graphx.Dispose()

        End If
    End Sub

    ' Sous Mono, une fois le handle détruit (fenêtre fermée), TreeView.SelectedNode rend le nœud
    ' choisi avant la création du handle : le dernier nœud sélectionné est gardé ici.
    Private NoeudSelectionne As TreeNode

    Public Shadows Property SelectedNode() As TreeNode
        Get
            ' The cache is used only before the handle exists, and only if the node still belongs
            ' to this tree.
            If Not Me.IsHandleCreated AndAlso NoeudSelectionne IsNot Nothing AndAlso NoeudSelectionne.TreeView Is Me Then Return NoeudSelectionne
            Return MyBase.SelectedNode
        End Get
        Set(ByVal Valeur As TreeNode)
            MyBase.SelectedNode = Valeur
            NoeudSelectionne = Valeur
        End Set
    End Property

    Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
        ' Caching before the base call lets AfterSelect handlers read the new node.
        NoeudSelectionne = e.Node
        MyBase.OnAfterSelect(e)
    End Sub

    Dim Old_X As Integer = 0
    Dim Old_Y As Integer = 0
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        Old_X = e.X
        Old_Y = e.Y
        OldNode = GetNodeAt(e.X, e.Y)
        MyBase.OnMouseDown(e)
    End Sub

End Class
