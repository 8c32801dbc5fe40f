''' <summary>
''' Adds a small search icon to the header of one column of a FlexGrid, and when the icon is
''' clicked, turns it into a search bar that finds text in that column. While idle, Ajuste keeps the
''' icon inside the right edge of the column's header cell, and the timer calls it again on each
''' tick. Clicking the icon runs AfficheRecherche, which stops the timer and stretches the control
''' over the whole header cell. Enter or the search picture runs Rechercher. The cancel picture
''' shrinks the control back to 14×14, restarts the timer and places it again.
''' </summary>
Public Class AllarexLoupe

    ''' <summary>
    ''' Index of the grid column the control is attached to. Setting it through a_Col moves the
    ''' control at once.
    ''' </summary>
    Private Col As Integer = 0
    ''' <summary>
    ''' The grid being watched. Ajuste does nothing while this is Nothing.
    ''' </summary>
    Private Tab As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
    End Sub

    Private Sub PicOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOff.Click, PicOn.Click
        AfficheRecherche()

    End Sub
    ''' <summary>
    ''' Hover effect: the "on" picture replaces the "off" one while the mouse is over it, and
    ''' MouseLeave or MouseUp swaps them back.
    ''' </summary>
    Private Sub PicOff_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOff.MouseEnter
        PicOff.Visible = False
        PicOn.Visible = True
        Me.Refresh()
    End Sub
    Private Sub PicOn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOn.MouseLeave
        PicOff.Visible = True
        PicOn.Visible = False
        Me.Refresh()
    End Sub
    Private Sub PicOff_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicOff.MouseUp, PicOn.MouseUp
        PicOff.Visible = True
        PicOn.Visible = False
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The timer is stopped first, because a tick would run Ajuste and pull the widened control
    ''' back to its icon position.
    ''' </summary>
    Public Sub AfficheRecherche()
        'On Error Resume Next
        Me.Timer.Enabled = False
        ' The control covers header row 0 exactly, starting at the left edge of the column.
        Me.Height = Tab.RowHeight(0)
        Me.Top = Tab.Top
        Me.Left = Tab.Left + Tab.ColPos(Col)
        ' When the last column stretches to fill the grid, its own ColWidth is not its drawn
        ' width. The width is instead measured from the scrollable area, corrected by the furthest
        ' scroll offset and the current one, minus the column's start.
        If Col = Tab.Cols - 1 And Tab.ExtendLastCol Then
            Dim plargeur As Integer
            plargeur = (Tab.ScrollableRectangle.Width - GetMaxScrollBar(Tab)) + Tab.ScrollPosition.X
            plargeur = plargeur - Tab.ColPos(Col)
            Me.Width = plargeur
        Else
            Me.Width = Tab.ColWidth(Col) - 2
        End If
        txtRecherche.Text = ""
        ' The text box takes the width left over after both state pictures and a 10-pixel margin.
        ' The search and cancel pictures go right after it, each 5 pixels apart and centred
        ' vertically with a 2-pixel drop.
        txtRecherche.Width = Me.Width - PicOn.Width - PicOff.Width - 10
        txtRecherche.Height = Me.Height
        txtRecherche.Top = 0
        txtRecherche.Left = 0
        PicRecherche.Top = (Me.Height - PicRecherche.Height) \ 2 + 2
        PicRecherche.Left = txtRecherche.Width + 5
        PicAnnuler.Top = (Me.Height - PicAnnuler.Height) \ 2 + 2
        PicAnnuler.Left = PicRecherche.Left + PicRecherche.Width + 5
        PicBordure.Top = 0
        PicBordure.Left = txtRecherche.Width - 3
        PicBordure.Width = Me.Width
        txtRecherche.Visible = True
        PicRecherche.Visible = True
        PicAnnuler.Visible = True
        PicBordure.Visible = True
        txtRecherche.Focus()

    End Sub

    Public Property a_Col() As Integer
        Get
            Return Col
        End Get
        Set(ByVal Value As Integer)
            Col = Value
            Ajuste()
        End Set
    End Property

    Public Property a_Tab() As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Get
            Return Tab
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
            Tab = Value
            Ajuste()
        End Set
    End Property

    ''' <summary>
    ''' Puts the control at the header's top (3 pixels down) and 30 pixels in from the right edge of
    ''' the column. It is hidden when the column has no width, is scrolled out of view or is hidden,
    ''' or when the new position would fall outside the grid's visible area.
    ''' </summary>
    Public Sub Ajuste()
        'On Error Resume Next
        If Tab Is Nothing Then Exit Sub
        If Tab.ColWidth(Col) < 1 Then
            Me.Visible = False
        Else
            If Not Tab.ColIsVisible(Col) Then
                Me.Visible = False
            Else
                If Tab.ColHidden(Col) Then
                    Me.Visible = False
                Else
                    Me.Visible = True
                End If
            End If
        End If
        If Me.Visible Then
            Me.Top = Tab.Top + Tab.RowPos(0) + 3
            ' Stretched last column: the right edge comes from the scroll extent. For example, a
            ' width of 500, a GetMaxScrollBar of -200, a ScrollPosition.X of -50 and a Left of 10
            ' give 500+200-50+10-30 = 630.
            If Col = GetLastVisibleCol() And Tab.ExtendLastCol Then

                Dim plargeur As Integer
                plargeur = Tab.ScrollableRectangle.Width - GetMaxScrollBar(Tab) + Tab.ScrollPosition.X
                plargeur = plargeur + Tab.Left
                plargeur = plargeur - 30
                Me.Left = plargeur
            Else
                ' A column whose ColPos is 0 gets the horizontal scroll offset added here. Other
                ' columns use ColPos alone.
                If Tab.ColPos(Col) = 0 Then
                    Me.Left = Tab.ColPos(Col) + Tab.Left + Tab.ColWidth(Col) - 30 + Tab.ScrollPosition.X
                Else
                    Me.Left = Tab.ColPos(Col) + Tab.Left + Tab.ColWidth(Col) - 30
                End If
            End If

            ' Hidden if its right edge reaches the visible area's right edge, or its left edge is
            ' at or before the grid's left edge. Otherwise it is raised above the grid.
            If Me.Left + Me.Width >= Tab.Left + Tab.ScrollableRectangle.Width Or Me.Left <= Tab.Left Then
                Me.Visible = False
            Else
                Me.Visible = True
                Me.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest index whose column is either not hidden or wider than 1 pixel. If none
    ''' qualify, it falls back to the last column.
    ''' </summary>
    Private Function GetLastVisibleCol() As Integer

        Dim lVisibleCol As Integer = Tab.Cols - 1

        For n As Integer = 0 To Tab.Cols - 1

            If Not Tab.ColHidden(n) Then

                lVisibleCol = n

            ElseIf Tab.ColWidth(n) > 1 Then

                lVisibleCol = n

            End If

        Next

        Return lVisibleCol

    End Function

    ''' <summary>
    ''' Copies the grid's size, rows, columns and widths into a throwaway grid, with hidden columns
    ''' set to width 0. It then asks that grid to scroll 100000 pixels left of its current position
    ''' and reads back the position the grid accepted, which is the furthest horizontal offset the
    ''' layout allows.
    ''' </summary>
    Private Function GetMaxScrollBar(ByVal Flex As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) As Integer
        ' On Error Resume Next
        Dim fg As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Dim lPosition As Integer

        fg.Width = Flex.Width
        fg.Height = Flex.Height
        fg.Rows = Flex.Rows
        fg.ScrollBars = ScrollBars.Both
        fg.Cols = Flex.Cols
        fg.ExtendLastCol = True

        For n As Integer = 0 To fg.Cols - 1
            If Flex.ColHidden(n) Then
                fg.ColWidth(n) = 0
            Else
                fg.ColWidth(n) = Flex.ColWidth(n)
            End If

        Next

        fg.ScrollPosition = New Point(fg.ScrollPosition.X - 100000, fg.ScrollPosition.Y)
        lPosition = fg.ScrollPosition.X

        fg.Dispose()

        fg = Nothing

        Return lPosition

    End Function

    Private Sub TailleInitiale()
        Me.Width = 14
        Me.Height = 14
    End Sub

    Private Sub AllarexLoupe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PicOff.Visible = True
        PicOn.Visible = False

    End Sub

    ''' <summary>
    ''' Undoes AfficheRecherche: hides the search controls, shrinks the control to icon size,
    ''' restarts the timer and places the icon again.
    ''' </summary>
    Private Sub PicAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAnnuler.Click

        txtRecherche.Visible = False
        PicRecherche.Visible = False
        PicAnnuler.Visible = False
        PicBordure.Visible = False

        TailleInitiale()

        PicOff.Visible = True
        PicOn.Visible = False
        Timer.Enabled = True
        Ajuste()

    End Sub

    Private Sub PicRecherche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicRecherche.Click
        Rechercher()
    End Sub
    ''' <summary>
    ''' Case-insensitive substring search in column Col. It starts on the row after the current one
    ''' and runs to the end, then wraps from row 1 up to the row before the current one, so the
    ''' current row itself is never tested. The first match becomes the grid's current row.
    ''' </summary>
    Private Sub Rechercher()
        Dim txt As String
        Dim lRow As Integer
        Dim lRechercherEn As Integer
        Dim lRechercherJusquEn As Integer

        ' Nothing is searched when there are no data rows, fewer than two columns, or empty search
        ' text.
        If Tab.Rows = Tab.FixedRows Then Exit Sub

        txt = UCase(txtRecherche.Text)

        If Tab.Cols < 2 Then Exit Sub

        If txt = "" Then Exit Sub

        ' When the current row is already the last one, only the wrapped pass from row 1 runs.
        If Not (Tab.Row + 1 = Tab.Rows) Then
            lRechercherEn = Tab.Row + 1
            lRechercherJusquEn = Tab.Rows - 1
            For lRow = lRechercherEn To lRechercherJusquEn
                If InStr(UCase(Tab(lRow, Col)), txt) > 0 Then
                    Tab.Row = lRow
                    Exit Sub
                End If
            Next
        End If

        For lRow = 1 To Tab.Row - 1
            If InStr(UCase(Tab(lRow, Col)), txt) > 0 Then
                Tab.Row = lRow
                Exit Sub
            End If
        Next

        MsgBox("Aucune occurence trouvée.", MsgBoxStyle.Information)

    End Sub

    Private Sub txtRecherche_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRecherche.KeyUp
        If e.KeyCode = Keys.Enter Then
            Rechercher()
        End If
    End Sub

    ''' <summary>
    ''' Re-placing the icon on each tick keeps it aligned after column resizing or scrolling.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Ajuste()
    End Sub

End Class
