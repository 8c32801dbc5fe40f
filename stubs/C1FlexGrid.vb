' Stands in for ComponentOne's grid control (C1.Win.C1FlexGrid, C1.Win.C1FlexGrid.Classic): a
' C1FlexGridClassic built on the WinForms DataGridView, with the members, enums and event args
' the program's files use. Row 0 is the header row (the DataGridView column headers), data row r
' is DataGridView row r - 1, column c is DataGridView column c; the first FixedCols columns are
' frozen and drawn in the fixed colours. Cells are edited in an editor of the grid's own (a text
' box, or a combo box when the column has a ColComboList), raising BeforeEdit, KeyUpEdit and
' AfterEdit; Boolean values are drawn and ticked as check boxes. ColumnInfo is read for the
' column count, the fixed columns and, per column "n{Key:Value;...}", Name, Caption, Width,
' Visible, DataType, Format and TextAlign; StyleInfo is read for named styles "Name{...}"
' (BackColor, ForeColor, Font, WordWrap) used by SetCellStyle and the Normal style's WordWrap.
Option Strict Off

Imports System.Text.RegularExpressions

Namespace C1.Win.C1FlexGrid

    Public Enum AutoSearchEnum
        None
        FromTop
        FromCursor
    End Enum

    Public Enum FocusRectEnum
        None
        Light
    End Enum

    Public Enum ShowSortPositionEnum
        None
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public Property Cancel As Boolean
    End Class

    Public Class KeyEditEventArgs
        Inherits KeyEventArgs

        Public Sub New(row As Integer, col As Integer, keyData As Keys)
            MyBase.New(keyData)
            Me.Row = row
            Me.Col = col
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
    End Class

    Public Class RangeEventArgs
        Inherits EventArgs

        Public Property Cancel As Boolean
    End Class

    ''' <summary>What GetCellStyleDisplay tells of a cell: its data type and display format.</summary>
    Public Class CellStyle
        Friend Sub New(dataType As Type, format As String)
            Me.DataType = dataType
            Me.Format = format
        End Sub

        Public ReadOnly Property DataType As Type
        Public ReadOnly Property Format As String
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Classic

    Public Enum AllowUserResizeSettings
        flexResizeNone
        flexResizeBoth
    End Enum

    Public Enum AlignmentSettings
        flexAlignGeneral
        flexAlignLeftTop
        flexAlignLeftCenter
        flexAlignLeftBottom
        flexAlignCenterTop
        flexAlignCenterCenter
        flexAlignCenterBottom
        flexAlignRightTop
        flexAlignRightCenter
        flexAlignRightBottom
    End Enum

    Public Enum CellPropertySettings
        flexcpText
        flexcpPicture
        flexcpBackColor
        flexcpForeColor
        flexcpFont
        flexcpFontBold
        flexcpLeft
        flexcpTop
        flexcpWidth
        flexcpHeight
    End Enum

    Public Enum EditableSettings
        flexEDNone = 0
        flexEDKbdMouse = 2
    End Enum

    Public Enum GridStyleSettings
        flexGridExcel
        flexGridRaisedSoft
        Both
    End Enum

    Public Enum SelModeSettings
        Free = 0
        flexSelectionByRow = 1
        flexSelectionListBox = 3
    End Enum

    Public Class C1FlexGridClassic
        Inherits DataGridView

        ''' <summary>What the grid keeps for a column, in the DataGridView column's Tag.</summary>
        Private Class InfoColonne
            Public Largeur As Integer   ' width as set; 0 hides the column
            Public Masquee As Boolean
            Public Type As Type
            Public Format As String = ""
            Public Alignement As AlignmentSettings
            Public ListeCombo As String = ""
        End Class

        Public Event BeforeEdit As EventHandler(Of C1.Win.C1FlexGrid.RowColEventArgs)
        Public Event AfterEdit As EventHandler(Of C1.Win.C1FlexGrid.RowColEventArgs)
        Public Event KeyUpEdit As EventHandler(Of C1.Win.C1FlexGrid.KeyEditEventArgs)
        Public Event BeforeSelChange As EventHandler(Of C1.Win.C1FlexGrid.RangeEventArgs)
        Public Event AfterAddRow As EventHandler(Of C1.Win.C1FlexGrid.RowColEventArgs)

        Private mLignes As Integer = 1          ' Rows, header included
        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer
        Private mAncre As Integer = -1          ' row where a shift-extended selection started
        Private mLigneSansCurseur As Integer = -1
        Private mCol As Integer = -1
        Private mColSel As Integer = -1
        Private mSynchro As Boolean
        Private mGel As Boolean                 ' between BeginUpdate (or BeginInit) and EndUpdate: no drawing
        Private mSelMode As SelModeSettings
        Private mAllowSelection As Boolean = True
        Private mExtendLastCol As Boolean
        Private mAllowUserResizing As AllowUserResizeSettings
        Private mBackColorFixed As Color = SystemColors.Control
        Private mForeColorFixed As Color = SystemColors.ControlText
        Private mColumnInfo As String = ""
        Private mStyleInfo As String = ""
        Private mDecalageX As Integer
        Private mRecherche As String = ""
        Private mRechercheHeure As Date

        Private mEditeur As Control
        Private mLigneEdit, mColEdit As Integer

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeColumns = False
            AllowUserToResizeRows = False
            Me.ReadOnly = True
            EditMode = DataGridViewEditMode.EditProgrammatically
            RowHeadersVisible = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            EnableHeadersVisualStyles = False
            MyBase.SelectionMode = DataGridViewSelectionMode.CellSelect
            AppliquerCouleursFixes()
            AddHandler VerticalScrollBar.VisibleChanged, Sub() AppliquerLargeurs()
            ' A new grid has 10 columns: the designers hand it to loupes (a_Col up to 9) before
            ' they set its Cols.
            Cols = 10
        End Sub

#Region "Rows, columns and cells"

        Public Shadows Property Rows As Integer
            Get
                Return mLignes
            End Get
            Set(value As Integer)
                FinirEdition(False)
                mLignes = Math.Max(value, 0)
                SynchroniserLignes()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return MyBase.Columns.Count
            End Get
            Set(value As Integer)
                FinirEdition(False)
                While MyBase.Columns.Count > Math.Max(value, 0)
                    MyBase.Columns.RemoveAt(MyBase.Columns.Count - 1)
                End While
                While MyBase.Columns.Count < value
                    Dim colonne As New DataGridViewTextBoxColumn With {
                        .SortMode = DataGridViewColumnSortMode.NotSortable, .MinimumWidth = 2}
                    colonne.Tag = New InfoColonne With {.Largeur = colonne.Width}
                    MyBase.Columns.Add(colonne)
                End While
                SynchroniserLignes()
                AppliquerColonnesFixes()
                AppliquerLargeurs()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(value As Integer)
                ' Only shows or hides the header row. Row 0 stays the header, and a value above 1
                ' adds no fixed rows. This is unlike ComponentOne's grid, where FixedRows sets how
                ' many rows at the top are fixed, and 0 makes row 0 a data row.
                mFixedRows = value
                ColumnHeadersVisible = value > 0
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(value As Integer)
                mFixedCols = value
                AppliquerColonnesFixes()
            End Set
        End Property

        ''' <summary>Cell value; row 0 is the header text.</summary>
        Default Public Shadows Property Item(row As Integer, col As Integer) As Object
            Get
                If row = 0 Then Return MyBase.Columns(col).HeaderText
                Return MyBase.Rows(row - 1).Cells(col).Value
            End Get
            Set(value As Object)
                If row = 0 Then
                    MyBase.Columns(col).HeaderText = If(value Is Nothing, "", CStr(value))
                    Return
                End If
                Dim cellule = MyBase.Rows(row - 1).Cells(col)
                Dim type = Info(col).Type
                ' Like the grid it stands in for, a typed column converts what it is given; what
                ' does not convert is kept as it is.
                If type IsNot Nothing AndAlso value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso
                   Not type.IsInstanceOfType(value) AndAlso Not (TypeOf value Is String AndAlso CStr(value) = "") Then
                    Try
                        value = Convert.ChangeType(value, type)
                    Catch ex As Exception
                    End Try
                End If
                If TypeOf value Is String AndAlso CStr(value).IndexOfAny({ChrW(10), ChrW(13)}) >= 0 Then
                    cellule.Style.WrapMode = DataGridViewTriState.True
                End If
                cellule.Value = value
            End Set
        End Property

        Default Public Shadows Property Item(row As Integer, colName As String) As Object
            Get
                Return Me(row, MyBase.Columns(colName).Index)
            End Get
            Set(value As Object)
                Me(row, MyBase.Columns(colName).Index) = value
            End Set
        End Property

        Public Property Cell(setting As CellPropertySettings, row1 As Integer, col1 As Integer,
                             Optional row2 As Integer = -1, Optional col2 As Integer = -1) As Object
            Get
                Select Case setting
                    Case CellPropertySettings.flexcpText : Return Texte(row1, col1)
                    Case CellPropertySettings.flexcpPicture : Return TryCast(CelluleDe(row1, col1).Tag, Image)
                    Case CellPropertySettings.flexcpBackColor : Return CelluleDe(row1, col1).InheritedStyle.BackColor
                    Case CellPropertySettings.flexcpForeColor : Return CelluleDe(row1, col1).InheritedStyle.ForeColor
                    Case CellPropertySettings.flexcpFont : Return PoliceDe(CelluleDe(row1, col1))
                    Case CellPropertySettings.flexcpFontBold : Return PoliceDe(CelluleDe(row1, col1)).Bold
                    Case CellPropertySettings.flexcpLeft : Return GetCellRect(row1, col1).Left
                    Case CellPropertySettings.flexcpTop : Return GetCellRect(row1, col1).Top
                    Case CellPropertySettings.flexcpWidth : Return GetCellRect(row1, col1).Width
                    Case CellPropertySettings.flexcpHeight : Return GetCellRect(row1, col1).Height
                End Select
                Return Nothing
            End Get
            Set(value As Object)
                If row2 < 0 Then row2 = row1
                If col2 < 0 Then col2 = col1
                For r = Math.Min(row1, row2) To Math.Max(row1, row2)
                    For c = Math.Min(col1, col2) To Math.Max(col1, col2)
                        Dim cellule = CelluleDe(r, c)
                        Select Case setting
                            Case CellPropertySettings.flexcpText : Me(r, c) = value
                            Case CellPropertySettings.flexcpPicture
                                cellule.Tag = value
                                If r > 0 Then InvalidateCell(c, r - 1)
                            Case CellPropertySettings.flexcpBackColor : cellule.Style.BackColor = CType(value, Color)
                            Case CellPropertySettings.flexcpForeColor : cellule.Style.ForeColor = CType(value, Color)
                            Case CellPropertySettings.flexcpFont : cellule.Style.Font = CType(value, Font)
                            Case CellPropertySettings.flexcpFontBold
                                Dim police = PoliceDe(cellule)
                                cellule.Style.Font = New Font(police, If(CBool(value), police.Style Or FontStyle.Bold, police.Style And Not FontStyle.Bold))
                        End Select
                    Next
                Next
            End Set
        End Property

        ''' <summary>Applies the named style of StyleInfo (BackColor, ForeColor, Font) to a cell.</summary>
        Public Sub SetCellStyle(row As Integer, col As Integer, styleName As String)
            Dim cellule = CelluleDe(row, col)
            For Each paire In StyleNomme(styleName)
                Try
                    Select Case paire.Key
                        Case "BackColor" : cellule.Style.BackColor = CType(New ColorConverter().ConvertFromInvariantString(paire.Value), Color)
                        Case "ForeColor" : cellule.Style.ForeColor = CType(New ColorConverter().ConvertFromInvariantString(paire.Value), Color)
                        Case "Font" : cellule.Style.Font = CType(New FontConverter().ConvertFromInvariantString(paire.Value), Font)
                    End Select
                Catch ex As Exception
                End Try
            Next
        End Sub

        Public Function GetCellStyleDisplay(row As Integer, col As Integer) As C1.Win.C1FlexGrid.CellStyle
            Return New C1.Win.C1FlexGrid.CellStyle(Info(col).Type, If(row = 0, "", Info(col).Format))
        End Function

        Public Sub RemoveItem(row As Integer)
            FinirEdition(False)
            MyBase.Rows.RemoveAt(row - 1)
            mLignes -= 1
        End Sub

        ''' <summary>First row from rowStart (wrapping to row 1 if asked) whose text in col matches.</summary>
        Public Function FindRow(item As Object, rowStart As Integer, col As Integer, caseSensitive As Boolean,
                                fullMatch As Boolean, wrap As Boolean) As Integer
            Dim cherche = CStr(item)
            Dim comparaison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim debut = Math.Max(rowStart, 1)
            For passe = 0 To If(wrap, 1, 0)
                For r = If(passe = 0, debut, 1) To If(passe = 0, mLignes - 1, debut - 1)
                    Dim t = Texte(r, col)
                    If If(fullMatch, String.Equals(t, cherche, comparaison), t.StartsWith(cherche, comparaison)) Then Return r
                Next
            Next
            Return -1
        End Function

#End Region

#Region "Column settings"

        ''' <summary>Width in pixels as set (or as the user dragged it); 0 hides the column.</summary>
        Public Property ColWidth(col As Integer) As Integer
            Get
                Return Info(col).Largeur
            End Get
            Set(value As Integer)
                Info(col).Largeur = Math.Max(value, 0)
                AppliquerLargeurs()
            End Set
        End Property

        Public Property ColHidden(col As Integer) As Boolean
            Get
                Return Info(col).Masquee
            End Get
            Set(value As Boolean)
                Info(col).Masquee = value
                AppliquerLargeurs()
            End Set
        End Property

        Public Property ColDataType(col As Integer) As Type
            Get
                Return Info(col).Type
            End Get
            Set(value As Type)
                Info(col).Type = value
            End Set
        End Property

        Public Property ColFormat(col As Integer) As String
            Get
                Return Info(col).Format
            End Get
            Set(value As String)
                Info(col).Format = If(value, "")
                InvalidateColumn(col)
            End Set
        End Property

        Public Property ColAlignment(col As Integer) As AlignmentSettings
            Get
                Return Info(col).Alignement
            End Get
            Set(value As AlignmentSettings)
                Info(col).Alignement = value
                MyBase.Columns(col).DefaultCellStyle.Alignment = VersAlignement(value)
            End Set
        End Property

        ''' <summary>Items offered by the cell editor of the column, separated by "|".</summary>
        Public Property ColComboList(col As Integer) As String
            Get
                Return Info(col).ListeCombo
            End Get
            Set(value As String)
                Info(col).ListeCombo = If(value, "")
            End Set
        End Property

        ''' <summary>Left of the column in the client area, after horizontal scrolling.</summary>
        Public Function ColPos(col As Integer) As Integer
            Dim x = 0
            For i = 0 To col - 1
                If MyBase.Columns(i).Visible Then x += MyBase.Columns(i).Width
            Next
            If Not MyBase.Columns(col).Frozen Then x -= ScrollX()
            Return x
        End Function

        ''' <summary>Whether some of the column shows in the client area.</summary>
        Public Function ColIsVisible(col As Integer) As Boolean
            Dim x = ColPos(col)
            Return MyBase.Columns(col).Visible AndAlso x + MyBase.Columns(col).Width > 0 AndAlso x < ScrollableRectangle.Width
        End Function

        Public Property RowHeight(row As Integer) As Integer
            Get
                If row = 0 Then Return ColumnHeadersHeight
                Return MyBase.Rows(row - 1).Height
            End Get
            Set(value As Integer)
                If row = 0 Then
                    ColumnHeadersHeight = Math.Max(value, 4)
                Else
                    MyBase.Rows(row - 1).Height = Math.Max(value, MyBase.Rows(row - 1).MinimumHeight)
                End If
            End Set
        End Property

        Public Function RowPos(row As Integer) As Integer
            If row = 0 Then Return 0
            Dim y = If(ColumnHeadersVisible, ColumnHeadersHeight, 0)
            For i = 0 To row - 2
                If MyBase.Rows(i).Visible Then y += MyBase.Rows(i).Height
            Next
            Return y - VerticalScrollingOffset
        End Function

        Public Sub AutoSizeCols()
            AutoSizeCols(0, MyBase.Columns.Count - 1, 0)
        End Sub

        Public Sub AutoSizeCols(extraSpace As Integer)
            AutoSizeCols(0, MyBase.Columns.Count - 1, extraSpace)
        End Sub

        ''' <summary>Fits the columns to their widest text (header included), plus extraSpace.</summary>
        Public Sub AutoSizeCols(col1 As Integer, col2 As Integer, extraSpace As Integer)
            For c = col1 To col2
                Dim largeur = 0
                For r = 0 To Math.Min(mLignes, MyBase.Rows.Count + 1) - 1
                    Dim cellule = CelluleDe(r, c)
                    Dim image = TryCast(cellule.Tag, Image)
                    Dim contenu = If(TypeOf cellule.Value Is Boolean, "", Texte(r, c))
                    largeur = Math.Max(largeur, TextRenderer.MeasureText(contenu, PoliceDe(cellule)).Width + If(image Is Nothing, 0, image.Width + 3))
                Next
                Info(c).Largeur = largeur + 8 + extraSpace
            Next
            AppliquerLargeurs()
        End Sub

        Public Sub AutoSizeCol(col As Integer)
            AutoSizeCols(col, col, 0)
        End Sub

        ''' <summary>Fits each row to its text, and to the pictures its cells hold.</summary>
        Public Sub AutoSizeRows()
            For r = 1 To MyBase.Rows.Count
                Dim hauteur = 0
                For Each cellule As DataGridViewCell In MyBase.Rows(r - 1).Cells
                    If Not cellule.OwningColumn.Visible Then Continue For
                    Dim image = TryCast(cellule.Tag, Image)
                    Dim contenu = If(TypeOf cellule.Value Is Boolean, "", Texte(r, cellule.ColumnIndex))
                    Dim drapeaux = TextFormatFlags.NoPrefix Or If(cellule.InheritedStyle.WrapMode = DataGridViewTriState.True, TextFormatFlags.WordBreak, 0)
                    Dim taille = TextRenderer.MeasureText(If(contenu = "", " ", contenu), PoliceDe(cellule),
                                                          New Size(Math.Max(cellule.OwningColumn.Width - 6, 1), Integer.MaxValue), drapeaux)
                    hauteur = Math.Max(hauteur, Math.Max(taille.Height + 6, If(image Is Nothing, 0, image.Height + 2)))
                Next
                If hauteur > 0 Then RowHeight(r) = hauteur
            Next
        End Sub

#End Region

#Region "Cursor and selection"

        ''' <summary>Current row; -1 when there is none. In a selection extended with Shift it stays
        ''' where the selection started, and RowSel is the other end.</summary>
        Public Property Row As Integer
            Get
                Dim courante = CurrentCell
                If courante Is Nothing Then Return mLigneSansCurseur
                If mAncre >= 1 AndAlso mAncre < mLignes AndAlso mAncre <> courante.RowIndex + 1 AndAlso
                   (MyBase.Rows(mAncre - 1).Selected OrElse MyBase.Rows(mAncre - 1).Cells(courante.ColumnIndex).Selected) Then Return mAncre
                Return courante.RowIndex + 1
            End Get
            Set(value As Integer)
                mAncre = value
                mLigneSansCurseur = If(value = 0, 0, -1)
                PlacerCurseur(value, mCol)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return Math.Min(mCol, MyBase.Columns.Count - 1)
            End Get
            Set(value As Integer)
                mCol = value
                If CurrentCell IsNot Nothing Then PlacerCurseur(Row, value)
            End Set
        End Property

        Public ReadOnly Property RowSel As Integer
            Get
                If CurrentCell Is Nothing Then Return mLigneSansCurseur
                Return CurrentCell.RowIndex + 1
            End Get
        End Property

        ''' <summary>Other end of the selected columns; in free selection the cells of the current
        ''' row from Col to ColSel are selected.</summary>
        Public Property ColSel As Integer
            Get
                Return If(mColSel < 0, Col, mColSel)
            End Get
            Set(value As Integer)
                mColSel = value
                Dim ligne = Row
                If mSelMode <> SelModeSettings.Free OrElse ligne < 1 Then Return
                For c = Math.Min(Col, value) To Math.Max(Col, value)
                    If c >= 0 AndAlso c < MyBase.Columns.Count AndAlso MyBase.Columns(c).Visible Then MyBase.Rows(ligne - 1).Cells(c).Selected = True
                Next
            End Set
        End Property

        ''' <summary>Number of selected rows; SelectedRow(i) gives them in ascending order.</summary>
        Public Shadows ReadOnly Property SelectedRows As Integer
            Get
                Return LignesSelectionnees().Count
            End Get
        End Property

        Public ReadOnly Property SelectedRow(index As Integer) As Integer
            Get
                Return LignesSelectionnees()(index)
            End Get
        End Property

        Public Shadows Property SelectionMode As SelModeSettings
            Get
                Return mSelMode
            End Get
            Set(value As SelModeSettings)
                mSelMode = value
                ' flexSelectionByRow and flexSelectionListBox both map to FullRowSelect here. With
                ' MultiSelect on, either mode lets Ctrl+click pick rows that are apart.
                ' ComponentOne's grid keeps that to the list-box mode and selects one block of
                ' rows in flexSelectionByRow.
                MyBase.SelectionMode = If(value = SelModeSettings.Free, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            End Set
        End Property

        Public Property AllowSelection As Boolean
            Get
                Return mAllowSelection
            End Get
            Set(value As Boolean)
                mAllowSelection = value
                MultiSelect = value
            End Set
        End Property

        Public Property AllowBigSelection As Boolean

        ''' <summary>Scroll offsets as negative numbers (X scrolled 30 px gives -30); setting X is
        ''' kept within what the columns allow.</summary>
        Public Property ScrollPosition As Point
            Get
                Return New Point(-ScrollX(), -VerticalScrollingOffset)
            End Get
            Set(value As Point)
                ' Only X is applied and value.Y is ignored, unlike ComponentOne's grid, where
                ' setting ScrollPosition also scrolls vertically.
                Dim largeur = 0
                For Each colonne As DataGridViewColumn In MyBase.Columns
                    If colonne.Visible Then largeur += colonne.Width
                Next
                mDecalageX = Math.Min(Math.Max(-value.X, 0), Math.Max(largeur - ScrollableRectangle.Width, 0))
                If IsHandleCreated Then
                    Try
                        HorizontalScrollingOffset = mDecalageX
                    Catch ex As Exception
                    End Try
                End If
            End Set
        End Property

        ''' <summary>The client area less the scroll bars shown.</summary>
        Public ReadOnly Property ScrollableRectangle As Rectangle
            Get
                Return New Rectangle(0, 0, ClientSize.Width - If(VerticalScrollBar.Visible, VerticalScrollBar.Width, 0),
                                     ClientSize.Height - If(HorizontalScrollBar.Visible, HorizontalScrollBar.Height, 0))
            End Get
        End Property

        ''' <summary>Cell bounds in the client area; empty for a cell not shown, or one the grid no
        ''' longer has (callers look up buttons of removed rows before checking them).</summary>
        Public Function GetCellRect(row As Integer, col As Integer, Optional show As Boolean = False) As Rectangle
            If row < 0 OrElse row > MyBase.Rows.Count OrElse col < 0 OrElse col >= MyBase.Columns.Count Then Return Rectangle.Empty
            If show AndAlso row > 0 AndAlso Not MyBase.Rows(row - 1).Displayed Then FirstDisplayedScrollingRowIndex = row - 1
            Return GetCellDisplayRectangle(col, row - 1, False)
        End Function

#End Region

#Region "Editing"

        Public Property Editable As EditableSettings

        Public Sub EditCell()
            StartEditing(Row, Col)
        End Sub

        ''' <summary>Opens the editor on a cell once BeforeEdit lets it; a Boolean cell is ticked or
        ''' unticked instead.</summary>
        Public Sub StartEditing(row As Integer, col As Integer)
            FinirEdition(True)
            If row < 1 OrElse row >= mLignes OrElse col < 0 OrElse col >= MyBase.Columns.Count Then Return
            Me.Row = row
            Me.Col = col
            If TypeOf Me(row, col) Is Boolean Then
                Basculer(row, col)
                Return
            End If
            Dim rect = GetCellRect(row, col)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            Dim avant As New C1.Win.C1FlexGrid.RowColEventArgs(row, col)
            RaiseEvent BeforeEdit(Me, avant)
            If avant.Cancel Then Return
            AjouterSiDerniere(row, col)

            Dim editeur As Control
            If Info(col).ListeCombo <> "" Then
                Dim liste As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}
                For Each element In Info(col).ListeCombo.Split("|"c)
                    If element <> "" Then liste.Items.Add(element)
                Next
                editeur = liste
            Else
                editeur = New TextBox With {.Multiline = True, .BorderStyle = BorderStyle.None}
            End If
            Dim valeur = Me(row, col)
            editeur.Font = PoliceDe(CelluleDe(row, col))
            editeur.Text = If(valeur Is Nothing OrElse IsDBNull(valeur), "", CStr(valeur))
            editeur.Bounds = rect
            AddHandler editeur.PreviewKeyDown, AddressOf Editeur_PreviewKeyDown
            AddHandler editeur.KeyDown, AddressOf Editeur_KeyDown
            AddHandler editeur.KeyUp, AddressOf Editeur_KeyUp
            AddHandler editeur.Leave, Sub() FinirEdition(True)
            mEditeur = editeur
            mLigneEdit = row
            mColEdit = col
            Controls.Add(editeur)
            editeur.Focus()
            CObj(editeur).SelectAll()
        End Sub

        ''' <summary>The open cell editor, or Nothing.</summary>
        Public ReadOnly Property Editor As Control
            Get
                Return mEditeur
            End Get
        End Property

        Public Property EditText As String
            Get
                Return If(mEditeur Is Nothing, "", mEditeur.Text)
            End Get
            Set(value As String)
                If mEditeur IsNot Nothing Then mEditeur.Text = value
            End Set
        End Property

        Public Property EditSelStart As Integer
            Get
                Return If(mEditeur Is Nothing, 0, CObj(mEditeur).SelectionStart)
            End Get
            Set(value As Integer)
                If mEditeur IsNot Nothing Then CObj(mEditeur).SelectionStart = value
            End Set
        End Property

        Public Property EditSelLength As Integer
            Get
                Return If(mEditeur Is Nothing, 0, CObj(mEditeur).SelectionLength)
            End Get
            Set(value As Integer)
                If mEditeur IsNot Nothing Then CObj(mEditeur).SelectionLength = value
            End Set
        End Property

        ''' <summary>Closes the editor; when kept, its text goes into the cell (converted to the
        ''' column's data type if it can be) and AfterEdit is raised.</summary>
        Private Sub FinirEdition(garder As Boolean)
            If mEditeur Is Nothing Then Return
            Dim editeur = mEditeur
            mEditeur = Nothing
            If garder AndAlso mLigneEdit < mLignes AndAlso mColEdit < MyBase.Columns.Count Then
                Me(mLigneEdit, mColEdit) = editeur.Text
            Else
                garder = False
            End If
            If editeur.ContainsFocus Then Focus()
            Controls.Remove(editeur)
            editeur.Dispose()
            If garder Then RaiseEvent AfterEdit(Me, New C1.Win.C1FlexGrid.RowColEventArgs(mLigneEdit, mColEdit))
        End Sub

        Private Sub Basculer(row As Integer, col As Integer)
            Dim avant As New C1.Win.C1FlexGrid.RowColEventArgs(row, col)
            RaiseEvent BeforeEdit(Me, avant)
            If avant.Cancel Then Return
            AjouterSiDerniere(row, col)
            Me(row, col) = Not CBool(Me(row, col))
            RaiseEvent AfterEdit(Me, New C1.Win.C1FlexGrid.RowColEventArgs(row, col))
        End Sub

        ''' <summary>With AllowAddNew the last row is the new-row template: editing it adds a row
        ''' below and raises AfterAddRow for it.</summary>
        Private Sub AjouterSiDerniere(row As Integer, col As Integer)
            If Not AllowAddNew OrElse row <> mLignes - 1 Then Return
            Rows = mLignes + 1
            RaiseEvent AfterAddRow(Me, New C1.Win.C1FlexGrid.RowColEventArgs(row, col))
        End Sub

        Private Sub Editeur_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs)
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then e.IsInputKey = True
        End Sub

        ''' <summary>Enter keeps the text, Escape drops it; Ctrl+Enter or Shift+Enter starts a new
        ''' line in a text editor.</summary>
        Private Sub Editeur_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                If (e.Control OrElse e.Shift) AndAlso TypeOf sender Is TextBox Then
                    DirectCast(sender, TextBox).SelectedText = vbCrLf
                Else
                    FinirEdition(True)
                End If
            ElseIf e.KeyCode = Keys.Escape Then
                e.SuppressKeyPress = True
                FinirEdition(False)
            End If
        End Sub

        Private Sub Editeur_KeyUp(sender As Object, e As KeyEventArgs)
            If mEditeur IsNot Nothing Then RaiseEvent KeyUpEdit(Me, New C1.Win.C1FlexGrid.KeyEditEventArgs(mLigneEdit, mColEdit, e.KeyData))
        End Sub

#End Region

#Region "Settings kept for looks or for the designers"

        Public Property ExtendLastCol As Boolean
            Get
                Return mExtendLastCol
            End Get
            Set(value As Boolean)
                mExtendLastCol = value
                AppliquerLargeurs()
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                DefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
                DefaultCellStyle.ForeColor = value
            End Set
        End Property

        Public Property BackColorAlternate As Color
            Get
                Return AlternatingRowsDefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                AlternatingRowsDefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Property BackColorBkg As Color
            Get
                Return BackgroundColor
            End Get
            Set(value As Color)
                BackgroundColor = value
            End Set
        End Property

        Public Property BackColorSel As Color
            Get
                Return DefaultCellStyle.SelectionBackColor
            End Get
            Set(value As Color)
                DefaultCellStyle.SelectionBackColor = value
            End Set
        End Property

        Public Property ForeColorSel As Color
            Get
                Return DefaultCellStyle.SelectionForeColor
            End Get
            Set(value As Color)
                DefaultCellStyle.SelectionForeColor = value
            End Set
        End Property

        Public Property BackColorFixed As Color
            Get
                Return mBackColorFixed
            End Get
            Set(value As Color)
                mBackColorFixed = value
                AppliquerCouleursFixes()
            End Set
        End Property

        Public Property ForeColorFixed As Color
            Get
                Return mForeColorFixed
            End Get
            Set(value As Color)
                mForeColorFixed = value
                AppliquerCouleursFixes()
            End Set
        End Property

        Public Property AllowUserResizing As AllowUserResizeSettings
            Get
                Return mAllowUserResizing
            End Get
            Set(value As AllowUserResizeSettings)
                mAllowUserResizing = value
                AllowUserToResizeColumns = value = AllowUserResizeSettings.flexResizeBoth
                AllowUserToResizeRows = value = AllowUserResizeSettings.flexResizeBoth
            End Set
        End Property

        Public Property AutoClipboard As Boolean
            Get
                Return ClipboardCopyMode <> DataGridViewClipboardCopyMode.Disable
            End Get
            Set(value As Boolean)
                ' Only copying is handled here, and the DataGridView does it. ComponentOne's grid,
                ' with AutoClipboard on, also handles cut, paste and Delete.
                ClipboardCopyMode = If(value, DataGridViewClipboardCopyMode.EnableWithoutHeaderText, DataGridViewClipboardCopyMode.Disable)
            End Set
        End Property

        ''' <summary>Typing in a grid that is not editable moves to the next row whose text in the
        ''' current column starts with what was typed (from row 1 with FromTop).</summary>
        Public Property AutoSearch As C1.Win.C1FlexGrid.AutoSearchEnum
        Public Property FocusRect As C1.Win.C1FlexGrid.FocusRectEnum = C1.Win.C1FlexGrid.FocusRectEnum.Light
        Public Property ShowSortPosition As C1.Win.C1FlexGrid.ShowSortPositionEnum
        Public Property AllowAddNew As Boolean
        ''' <summary>
        ''' This setting and the ones below it are stored and never read in this stub. Delete
        ''' removes no rows, no error marks show, fixed grid lines keep their look, and OutlineCol,
        ''' TreeColor and the node pictures draw no outline tree, as they do in ComponentOne's grid.
        ''' </summary>
        Public Property AllowDelete As Boolean
        Public Property ShowErrors As Boolean
        Public Property GridColorFixed As Color
        Public Property GridLinesFixed As GridStyleSettings
        Public Property TreeColor As Color
        Public Property OutlineCol As Integer = -1
        Public Property NodeOpenPicture As Image
        Public Property NodeClosedPicture As Image

        ''' <summary>"Cols,FixedCols,...,Columns:" then "n{Key:Value;...}" per column.</summary>
        Public Property ColumnInfo As String
            Get
                ' Returns the string as it was last set, not one rebuilt from the columns' current
                ' widths, captions and types. ComponentOne's grid writes out the current column
                ' settings.
                Return mColumnInfo
            End Get
            Set(value As String)
                mColumnInfo = If(value, "")
                Dim debut = mColumnInfo.IndexOf("Columns:")
                Dim entete = If(debut < 0, mColumnInfo, mColumnInfo.Substring(0, debut)).Split(","c)
                Dim nombre As Integer
                If Integer.TryParse(entete(0), nombre) Then Cols = nombre
                If entete.Length > 1 AndAlso Integer.TryParse(entete(1), nombre) Then FixedCols = nombre
                If debut < 0 Then Return
                For Each bloc As Match In Regex.Matches(mColumnInfo.Substring(debut + 8), "(\d+)\{([^}]*)\}")
                    Dim c = CInt(bloc.Groups(1).Value)
                    If c >= MyBase.Columns.Count Then Continue For
                    For Each paire In Proprietes(bloc.Groups(2).Value)
                        Try
                            Select Case paire.Key
                                Case "Name" : MyBase.Columns(c).Name = paire.Value
                                Case "Caption" : Me(0, c) = paire.Value
                                Case "Width" : ColWidth(c) = CInt(paire.Value)
                                Case "Visible" : ColHidden(c) = Not CBool(paire.Value)
                                Case "DataType" : ColDataType(c) = Type.GetType(paire.Value)
                                Case "Format" : ColFormat(c) = paire.Value
                                Case "TextAlign" : ColAlignment(c) = CType([Enum].Parse(GetType(AlignmentSettings), "flexAlign" & paire.Value), AlignmentSettings)
                            End Select
                        Catch ex As Exception
                        End Try
                    Next
                Next
            End Set
        End Property

        ''' <summary>Named styles "Name{Key:Value;...}", separated by tabs.</summary>
        Public Property StyleInfo As String
            Get
                Return mStyleInfo
            End Get
            Set(value As String)
                mStyleInfo = If(value, "")
                ' Only the Normal style's WordWrap takes effect when StyleInfo is set. Other named
                ' styles recolour nothing until SetCellStyle names them, whereas ComponentOne's
                ' grid applies its styles as soon as StyleInfo is set.
                Dim normal = StyleNomme("Normal")
                If normal.ContainsKey("WordWrap") AndAlso normal("WordWrap") = "True" Then DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End Set
        End Property

#End Region

#Region "Init and update"

        Public Sub BeginInit()
            BeginUpdate()
        End Sub

        Public Sub EndInit()
            EndUpdate()
        End Sub

        Public Sub BeginUpdate()
            mGel = True
        End Sub

        Public Sub EndUpdate()
            mGel = False
            AppliquerLargeurs()
            Invalidate()
        End Sub

#End Region

#Region "DataGridView overrides"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not mGel Then MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If mSynchro OrElse CurrentCell Is Nothing Then Return
            mLigneSansCurseur = -1
            mCol = CurrentCell.ColumnIndex
            If Not (MultiSelect AndAlso (ModifierKeys And Keys.Shift) = Keys.Shift) Then mAncre = CurrentCell.RowIndex + 1
        End Sub

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            ' Raised only when the left button goes down on a data row, and its arguments carry no
            ' range. Keyboard moves and code that sets Row raise nothing, unlike ComponentOne's
            ' grid, which raises BeforeSelChange for each selection change and gives the new
            ' range.
            If e.RowIndex >= 0 AndAlso e.Button = MouseButtons.Left Then
                Dim avant As New C1.Win.C1FlexGrid.RangeEventArgs
                RaiseEvent BeforeSelChange(Me, avant)
                If avant.Cancel Then Return
            End If
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.Button = MouseButtons.Left AndAlso PeutEditer(e.RowIndex + 1, e.ColumnIndex) AndAlso
               TypeOf Me(e.RowIndex + 1, e.ColumnIndex) Is Boolean Then Basculer(e.RowIndex + 1, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If PeutEditer(e.RowIndex + 1, e.ColumnIndex) AndAlso Not TypeOf Me(e.RowIndex + 1, e.ColumnIndex) Is Boolean Then
                StartEditing(e.RowIndex + 1, e.ColumnIndex)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F2 AndAlso CurrentCell IsNot Nothing AndAlso PeutEditer(CurrentCell.RowIndex + 1, CurrentCell.ColumnIndex) Then
                StartEditing(CurrentCell.RowIndex + 1, CurrentCell.ColumnIndex)
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>A typed character opens the editor with it (or ticks a Boolean cell with the
        ''' space bar); in a grid that is not editable it feeds AutoSearch.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse CurrentCell Is Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            Dim r = CurrentCell.RowIndex + 1, c = CurrentCell.ColumnIndex
            If PeutEditer(r, c) Then
                e.Handled = True
                If TypeOf Me(r, c) Is Boolean Then
                    If e.KeyChar = " "c Then Basculer(r, c)
                    Return
                End If
                StartEditing(r, c)
                If mEditeur IsNot Nothing Then
                    mEditeur.Text = e.KeyChar
                    CObj(mEditeur).SelectionStart = 1
                End If
            ElseIf Editable = EditableSettings.flexEDNone AndAlso AutoSearch <> C1.Win.C1FlexGrid.AutoSearchEnum.None Then
                If (Now - mRechercheHeure).TotalSeconds > 1 Then mRecherche = ""
                mRecherche &= e.KeyChar
                mRechercheHeure = Now
                Dim trouvee = FindRow(mRecherche, If(AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop, 1, r), c, False, False, False)
                If trouvee > 0 Then Row = trouvee
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnRowHeightChanged(e As DataGridViewRowEventArgs)
            MyBase.OnRowHeightChanged(e)
            If mEditeur IsNot Nothing Then mEditeur.Bounds = GetCellRect(mLigneEdit, mColEdit)
        End Sub

        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            FinirEdition(True)
            MyBase.OnScroll(e)
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            AppliquerLargeurs()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            If mSynchro Then Return
            Info(e.Column.Index).Largeur = e.Column.Width
            AppliquerLargeurs()
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.FormattingApplied Then Return
            Dim cellule = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If e.ColumnIndex < mFixedCols AndAlso (Not cellule.HasStyle OrElse cellule.Style.BackColor.IsEmpty) Then
                e.CellStyle.BackColor = mBackColorFixed
                e.CellStyle.SelectionBackColor = mBackColorFixed
                e.CellStyle.ForeColor = mForeColorFixed
                e.CellStyle.SelectionForeColor = mForeColorFixed
            End If
            If TypeOf e.Value Is Boolean Then
                e.Value = ""
                e.FormattingApplied = True
            ElseIf Info(e.ColumnIndex).Format <> "" AndAlso TypeOf e.Value Is IFormattable Then
                e.Value = DirectCast(e.Value, IFormattable).ToString(Info(e.ColumnIndex).Format, Nothing)
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>Draws Boolean values as check boxes, a cell's picture left of its text, and no
        ''' focus rectangle when FocusRect is None.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim parties = e.PaintParts
            If FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None Then parties = parties And Not DataGridViewPaintParts.Focus
            Dim image = TryCast(MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag, Image)
            Dim r = e.CellBounds
            If TypeOf e.Value Is Boolean Then
                e.Paint(e.ClipBounds, parties And Not DataGridViewPaintParts.ContentForeground)
                Dim boite As New Rectangle(r.X + (r.Width - 13) \ 2, r.Y + (r.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(e.Graphics, boite, If(CBool(e.Value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                e.Handled = True
            ElseIf image IsNot Nothing Then
                e.Paint(e.ClipBounds, parties And Not DataGridViewPaintParts.ContentForeground)
                Dim etat = e.Graphics.Save()
                e.Graphics.SetClip(Rectangle.Intersect(r, e.ClipBounds))
                e.Graphics.DrawImage(image, r.X + 1, r.Y + (r.Height - image.Height) \ 2, image.Width, image.Height)
                Dim couleur = If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font,
                                      New Rectangle(r.X + image.Width + 3, r.Y, r.Width - image.Width - 3, r.Height), couleur,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoPrefix)
                e.Graphics.Restore(etat)
                e.Handled = True
            ElseIf TypeOf e.FormattedValue Is String AndAlso CStr(e.FormattedValue).Contains("&") Then
                ' Mono's cell painting takes "&" for a mnemonic prefix: the text is drawn as it is.
                e.Paint(e.ClipBounds, parties And Not DataGridViewPaintParts.ContentForeground)
                Dim couleur = If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                Dim drapeaux = TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
                If e.CellStyle.Alignment.ToString().EndsWith("Right") Then drapeaux = drapeaux Or TextFormatFlags.Right
                If e.CellStyle.Alignment.ToString().EndsWith("Center") Then drapeaux = drapeaux Or TextFormatFlags.HorizontalCenter
                TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, r, couleur, drapeaux)
                e.Handled = True
            ElseIf parties <> e.PaintParts Then
                e.Paint(e.ClipBounds, parties)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            MyBase.OnDataError(False, e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mEditeur IsNot Nothing Then mEditeur.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

#Region "Helpers"

        Private Function Info(col As Integer) As InfoColonne
            Return DirectCast(MyBase.Columns(col).Tag, InfoColonne)
        End Function

        Private Function CelluleDe(row As Integer, col As Integer) As DataGridViewCell
            If row = 0 Then Return MyBase.Columns(col).HeaderCell
            Return MyBase.Rows(row - 1).Cells(col)
        End Function

        Private Function PoliceDe(cellule As DataGridViewCell) As Font
            Return If(cellule.InheritedStyle.Font, Font)
        End Function

        ''' <summary>The cell's text as shown: its value in the column's format.</summary>
        Private Function Texte(row As Integer, col As Integer) As String
            Dim valeur = Me(row, col)
            If valeur Is Nothing OrElse IsDBNull(valeur) Then Return ""
            If row > 0 AndAlso Info(col).Format <> "" AndAlso TypeOf valeur Is IFormattable Then
                Return DirectCast(valeur, IFormattable).ToString(Info(col).Format, Nothing)
            End If
            Return CStr(valeur)
        End Function

        Private Function PeutEditer(row As Integer, col As Integer) As Boolean
            Return Editable <> EditableSettings.flexEDNone AndAlso row >= 1 AndAlso row < mLignes AndAlso
                   col >= mFixedCols AndAlso col < MyBase.Columns.Count
        End Function

        Private Function ScrollX() As Integer
            Return If(IsHandleCreated, HorizontalScrollingOffset, mDecalageX)
        End Function

        Private Function LignesSelectionnees() As List(Of Integer)
            Dim lignes As New List(Of Integer)
            For Each cellule As DataGridViewCell In SelectedCells
                If Not lignes.Contains(cellule.RowIndex + 1) Then lignes.Add(cellule.RowIndex + 1)
            Next
            lignes.Sort()
            Return lignes
        End Function

        ''' <summary>Keeps the DataGridView rows at Rows - 1 (it can hold none without columns).</summary>
        Private Sub SynchroniserLignes()
            If MyBase.Columns.Count = 0 Then Return
            Dim voulues = Math.Max(mLignes - 1, 0)
            If voulues = 0 Then
                MyBase.Rows.Clear()
            ElseIf MyBase.Rows.Count < voulues Then
                Dim Vide As Boolean = (MyBase.Rows.Count = 0)
                MyBase.Rows.Add(voulues - MyBase.Rows.Count)
                ' As in the Classic grid, the first rows added put the cursor on row 1.
                If Vide AndAlso CurrentCell Is Nothing AndAlso mLigneSansCurseur = -1 Then PlacerCurseur(1, mCol)
            Else
                While MyBase.Rows.Count > voulues
                    MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
                End While
            End If
        End Sub

        ''' <summary>Moves the DataGridView current cell to (row, col); a hidden column is replaced
        ''' by the first shown one, and a row out of the data rows leaves no current cell.</summary>
        Private Sub PlacerCurseur(ligne As Integer, col As Integer)
            mSynchro = True
            Try
                If ligne < 1 OrElse ligne >= mLignes OrElse MyBase.Rows.Count < ligne Then
                    CurrentCell = Nothing
                    Return
                End If
                If col < 0 OrElse col >= MyBase.Columns.Count OrElse Not MyBase.Columns(col).Visible Then
                    Dim premiere = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                    If premiere Is Nothing Then Return
                    col = premiere.Index
                End If
                CurrentCell = MyBase.Rows(ligne - 1).Cells(col)
                ClearSelection()
                If MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                    MyBase.Rows(ligne - 1).Selected = True
                Else
                    CurrentCell.Selected = True
                End If
            Finally
                mSynchro = False
            End Try
        End Sub

        ''' <summary>Shows the columns that are neither hidden nor 0 wide at their widths; with
        ''' ExtendLastCol the last one shown fills what is left of the client area.</summary>
        Private Sub AppliquerLargeurs()
            If MyBase.Columns.Count = 0 OrElse mSynchro Then Return
            mSynchro = True
            Try
                Dim ligneCourante = If(CurrentCell Is Nothing, -1, CurrentCell.RowIndex)
                Dim derniere As DataGridViewColumn = Nothing
                Dim total = 0
                For Each colonne As DataGridViewColumn In MyBase.Columns
                    Dim info = DirectCast(colonne.Tag, InfoColonne)
                    Dim visible = Not info.Masquee AndAlso info.Largeur > 0
                    If colonne.Visible <> visible Then colonne.Visible = visible
                    If visible Then
                        Dim largeur = Math.Max(info.Largeur, colonne.MinimumWidth)
                        If colonne.Width <> largeur Then colonne.Width = largeur
                        total += largeur
                        derniere = colonne
                    End If
                Next
                If mExtendLastCol AndAlso derniere IsNot Nothing Then
                    Dim reste = ScrollableRectangle.Width - total
                    If reste > 0 Then derniere.Width += reste
                End If
                If CurrentCell Is Nothing AndAlso ligneCourante >= 0 AndAlso ligneCourante < MyBase.Rows.Count Then
                    Dim premiere = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                    If premiere IsNot Nothing Then CurrentCell = MyBase.Rows(ligneCourante).Cells(premiere.Index)
                End If
            Finally
                mSynchro = False
            End Try
        End Sub

        Private Sub AppliquerColonnesFixes()
            ' Their colours are put on in OnCellFormatting, over the alternate and selection ones.
            For Each colonne As DataGridViewColumn In MyBase.Columns
                colonne.Frozen = colonne.Index < mFixedCols
            Next
            Invalidate()
        End Sub

        Private Sub AppliquerCouleursFixes()
            ColumnHeadersDefaultCellStyle.BackColor = mBackColorFixed
            ColumnHeadersDefaultCellStyle.SelectionBackColor = mBackColorFixed
            ColumnHeadersDefaultCellStyle.ForeColor = mForeColorFixed
            ColumnHeadersDefaultCellStyle.SelectionForeColor = mForeColorFixed
            AppliquerColonnesFixes()
        End Sub

        Private Function StyleNomme(nom As String) As Dictionary(Of String, String)
            Dim bloc = Regex.Match(mStyleInfo, "(^|\t)\s*" & Regex.Escape(nom) & "\{([^}]*)\}")
            Return If(bloc.Success, Proprietes(bloc.Groups(2).Value), New Dictionary(Of String, String))
        End Function

        ''' <summary>"Key:Value;Key:""Value"";" as pairs.</summary>
        Private Shared Function Proprietes(contenu As String) As Dictionary(Of String, String)
            Dim paires As New Dictionary(Of String, String)
            For Each element In contenu.Split(";"c)
                Dim deuxPoints = element.IndexOf(":"c)
                If deuxPoints > 0 Then paires(element.Substring(0, deuxPoints).Trim()) = element.Substring(deuxPoints + 1).Trim().Trim(""""c)
            Next
            Return paires
        End Function

        Private Shared Function VersAlignement(alignement As AlignmentSettings) As DataGridViewContentAlignment
            Select Case alignement
                Case AlignmentSettings.flexAlignLeftTop : Return DataGridViewContentAlignment.TopLeft
                Case AlignmentSettings.flexAlignLeftCenter : Return DataGridViewContentAlignment.MiddleLeft
                Case AlignmentSettings.flexAlignLeftBottom : Return DataGridViewContentAlignment.BottomLeft
                Case AlignmentSettings.flexAlignCenterTop : Return DataGridViewContentAlignment.TopCenter
                Case AlignmentSettings.flexAlignCenterCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case AlignmentSettings.flexAlignCenterBottom : Return DataGridViewContentAlignment.BottomCenter
                Case AlignmentSettings.flexAlignRightTop : Return DataGridViewContentAlignment.TopRight
                Case AlignmentSettings.flexAlignRightCenter : Return DataGridViewContentAlignment.MiddleRight
                Case AlignmentSettings.flexAlignRightBottom : Return DataGridViewContentAlignment.BottomRight
            End Select
            Return DataGridViewContentAlignment.NotSet
        End Function

#End Region

    End Class

End Namespace
