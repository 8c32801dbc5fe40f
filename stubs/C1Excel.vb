' Stands in for ComponentOne's spreadsheet library (C1.C1Excel, imported with C1.Lib.Excel):
' a workbook of sheets, cells and styles read from and written to .xls (HSSF) and .xlsx (XSSF)
' files through NPOI. Only what the program's files use is here.
Imports System.IO
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel

Namespace C1.C1Excel

    Public Enum FileFormat
        [Default] ' Excel 97-2003 (.xls)
        OpenXml   ' Excel 2007 and later (.xlsx)
    End Enum

    Public Enum XLLineStyleEnum
        None
        Thin
    End Enum

    Public Enum XLAlignHorzEnum
        Undefined
        Left
        Center
        Right
    End Enum

    Public Enum XLAlignVertEnum
        Undefined
        Center
    End Enum

    Public Class C1XLBook
        Implements IDisposable

        Private mSheets As New XLSheetCollection

        Public Sub New()
            mSheets.Add(New XLSheet("Sheet1"))
        End Sub

        Public ReadOnly Property Sheets As XLSheetCollection
            Get
                Return mSheets
            End Get
        End Property

        ' 1440 twips to the inch, 96 pixels to the inch.
        Public Shared Function PixelsToTwips(ByVal pixels As Double) As Integer
            Return CInt(pixels * 15)
        End Function

        ''' <summary>
        ''' Only cell values come back from the file in this stub. Styles, column widths and print
        ''' footers are not read, so after Load each cell's Style is Nothing and each column's Width
        ''' is 0. ComponentOne's library loads cell formatting along with the values.
        ''' </summary>
        Public Sub Load(ByVal fileName As String)
            Dim wb As IWorkbook
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                wb = WorkbookFactory.Create(fs)
            End Using
            mSheets.Clear()
            For s As Integer = 0 To wb.NumberOfSheets - 1
                Dim src As ISheet = wb.GetSheetAt(s)
                Dim sheet As New XLSheet(src.SheetName)
                For Each row As IRow In src
                    For Each cell As ICell In row.Cells
                        Dim v As Object = LireValeur(cell, cell.CellType)
                        If v IsNot Nothing Then sheet(row.RowNum, cell.ColumnIndex).Value = v
                    Next
                Next
                mSheets.Add(sheet)
            Next
            wb.Close()
        End Sub

        Private Shared Function LireValeur(ByVal cell As ICell, ByVal type As CellType) As Object
            Select Case type
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                    Return cell.NumericCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case CellType.Formula
                    Return LireValeur(cell, cell.CachedFormulaResultType)
            End Select
            Return Nothing
        End Function

        Public Sub Save(ByVal fileName As String, ByVal format As FileFormat)
            Dim wb As IWorkbook
            If format = FileFormat.OpenXml Then
                wb = New XSSFWorkbook()
            Else
                wb = New HSSFWorkbook()
            End If
            Dim styles As New Dictionary(Of String, ICellStyle)
            For Each sheet As XLSheet In mSheets
                Dim dst As ISheet = wb.CreateSheet(sheet.Name)
                For Each col As KeyValuePair(Of Integer, XLColumn) In sheet.Columns.Items
                    If col.Value.Width > 0 Then
                        ' Excel counts widths in 1/256 of a character of about 7 pixels.
                        dst.SetColumnWidth(col.Key, Math.Min(255 * 256, CInt(col.Value.Width / 15 / 7 * 256)))
                    End If
                Next
                For Each item As KeyValuePair(Of Long, XLCell) In sheet.Cells
                    Dim r As Integer = CInt(item.Key >> 16)
                    Dim c As Integer = CInt(item.Key And &HFFFF)
                    Dim row As IRow = If(dst.GetRow(r), dst.CreateRow(r))
                    Dim cell As ICell = row.CreateCell(c)
                    EcrireValeur(cell, item.Value.Value)
                    Dim st As ICellStyle = StyleNPOI(wb, styles, item.Value.Style, TypeOf item.Value.Value Is Date)
                    If st IsNot Nothing Then cell.CellStyle = st
                Next
                If sheet.PrintSettings.Footer <> "" Then dst.Footer.Center = sheet.PrintSettings.Footer
            Next
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
            wb.Close()
        End Sub

        Private Shared Sub EcrireValeur(ByVal cell As ICell, ByVal v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Exit Sub
            Select Case Type.GetTypeCode(v.GetType)
                Case TypeCode.String
                    cell.SetCellValue(CStr(v))
                Case TypeCode.Boolean
                    cell.SetCellValue(CBool(v))
                Case TypeCode.DateTime
                    cell.SetCellValue(CDate(v))
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    cell.SetCellValue(CDbl(v))
                Case Else
                    cell.SetCellValue(v.ToString)
            End Select
        End Sub

        ' One NPOI style per XLStyle as it stands when the book is saved (and one more for dates
        ' written without a format, so that they show as dates and not as serial numbers).
        Private Shared Function StyleNPOI(ByVal wb As IWorkbook, ByVal cache As Dictionary(Of String, ICellStyle), ByVal s As XLStyle, ByVal isDate As Boolean) As ICellStyle
            Dim dateSansFormat As Boolean = isDate AndAlso (s Is Nothing OrElse s.Format = "")
            If s Is Nothing AndAlso Not dateSansFormat Then Return Nothing
            Dim key As String = If(s Is Nothing, "-", s.Id.ToString) & If(dateSansFormat, "d", "")
            Dim st As ICellStyle = Nothing
            If cache.TryGetValue(key, st) Then Return st
            st = wb.CreateCellStyle()
            If s IsNot Nothing Then
                st.BorderBottom = Bordure(s.BorderBottom)
                st.BorderLeft = Bordure(s.BorderLeft)
                st.BorderRight = Bordure(s.BorderRight)
                st.BorderTop = Bordure(s.BorderTop)
                Select Case s.AlignHorz
                    Case XLAlignHorzEnum.Left : st.Alignment = HorizontalAlignment.Left
                    Case XLAlignHorzEnum.Center : st.Alignment = HorizontalAlignment.Center
                    Case XLAlignHorzEnum.Right : st.Alignment = HorizontalAlignment.Right
                End Select
                If s.AlignVert = XLAlignVertEnum.Center Then st.VerticalAlignment = VerticalAlignment.Center
                st.WrapText = s.WordWrap
                If s.Font IsNot Nothing Then
                    Dim f As IFont = wb.CreateFont()
                    ' The name asked for, not the one the system put in its place.
                    f.FontName = If(s.Font.OriginalFontName <> "", s.Font.OriginalFontName, s.Font.Name)
                    f.FontHeightInPoints = s.Font.SizeInPoints
                    f.IsBold = s.Font.Bold
                    f.IsItalic = s.Font.Italic
                    f.IsStrikeout = s.Font.Strikeout
                    If s.Font.Underline Then f.Underline = FontUnderlineType.Single
                    st.SetFont(f)
                End If
                If s.Format <> "" Then st.DataFormat = wb.CreateDataFormat().GetFormat(s.Format)
            End If
            If dateSansFormat Then
                st.DataFormat = wb.CreateDataFormat().GetFormat(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.ToLower)
            End If
            cache(key) = st
            Return st
        End Function

        Private Shared Function Bordure(ByVal l As XLLineStyleEnum) As BorderStyle
            If l = XLLineStyleEnum.Thin Then Return BorderStyle.Thin
            Return BorderStyle.None
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mSheets.Clear()
        End Sub
    End Class

    Public Class XLSheetCollection
        Implements IEnumerable

        Private mList As New List(Of XLSheet)

        Default Public ReadOnly Property Item(ByVal index As Integer) As XLSheet
            Get
                Return mList(index)
            End Get
        End Property

        Friend Sub Add(ByVal sheet As XLSheet)
            mList.Add(sheet)
        End Sub

        Friend Sub Clear()
            mList.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class XLSheet
        Friend Name As String
        ' Cells by position: row in the high bits, column in the low 16 bits, in row order.
        Friend Cells As New SortedDictionary(Of Long, XLCell)
        Private mColumns As New XLColumnCollection
        Private mPrintSettings As New XLPrintSettings

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        ' A cell that holds nothing yet is created on first use, reading or writing.
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As XLCell
            Get
                Dim key As Long = (CLng(row) << 16) Or col
                Dim cell As XLCell = Nothing
                If Not Cells.TryGetValue(key, cell) Then
                    cell = New XLCell
                    Cells(key) = cell
                End If
                Return cell
            End Get
        End Property

        Public ReadOnly Property Columns As XLColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property PrintSettings As XLPrintSettings
            Get
                Return mPrintSettings
            End Get
        End Property
    End Class

    Public Class XLCell
        Public Property Value As Object
        Public Property Style As XLStyle

        Public ReadOnly Property Text As String
            Get
                If Value Is Nothing Then Return ""
                Return CStr(Value)
            End Get
        End Property
    End Class

    Public Class XLColumnCollection
        Friend Items As New SortedDictionary(Of Integer, XLColumn)

        Default Public ReadOnly Property Item(ByVal index As Integer) As XLColumn
            Get
                Dim col As XLColumn = Nothing
                If Not Items.TryGetValue(index, col) Then
                    col = New XLColumn
                    Items(index) = col
                End If
                Return col
            End Get
        End Property
    End Class

    Public Class XLColumn
        ''' <summary>Width in twips; 0 keeps Excel's default width.</summary>
        Public Property Width As Integer
    End Class

    Public Class XLPrintSettings
        ''' <summary>Page footer, with Excel's codes (&amp;P for the page number).</summary>
        Public Property Footer As String = ""
    End Class

    Public Class XLStyle
        Private Shared mNextId As Integer
        Friend Id As Integer

        Public Property Font As Font
        Public Property AlignHorz As XLAlignHorzEnum
        Public Property AlignVert As XLAlignVertEnum
        Public Property BorderBottom As XLLineStyleEnum
        Public Property BorderLeft As XLLineStyleEnum
        Public Property BorderRight As XLLineStyleEnum
        Public Property BorderTop As XLLineStyleEnum
        Public Property WordWrap As Boolean
        ''' <summary>Excel number format ("@" for text, "#,##0.00", ...); empty for General.</summary>
        Public Property Format As String = ""

        ''' <summary>
        ''' This stub ignores the book argument, so the style is tied to no book and only takes the
        ''' next id from a counter shared by all styles. In ComponentOne's library, the style
        ''' belongs to the book it is created for.
        ''' </summary>
        Public Sub New(ByVal book As C1XLBook)
            mNextId += 1
            Id = mNextId
        End Sub

        ''' <summary>A copy of the style, with an id of its own, to be changed apart from it.</summary>
        Public Function Clone() As Object
            Dim Copie As XLStyle = CType(MemberwiseClone(), XLStyle)
            mNextId += 1
            Copie.Id = mNextId
            Return Copie
        End Function

        ''' <summary>Turns a .NET format string (as a grid column carries it) into an Excel one.</summary>
        Public Shared Function FormatDotNetToXL(ByVal fmt As String, ByVal type As Type) As String
            If fmt Is Nothing OrElse fmt = "" Then Return ""
            Dim nf As Globalization.NumberFormatInfo = Globalization.CultureInfo.CurrentCulture.NumberFormat
            If type Is GetType(Date) Then
                Dim df As Globalization.DateTimeFormatInfo = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
                Select Case fmt
                    Case "d" : Return df.ShortDatePattern.ToLower
                    Case "D" : Return df.LongDatePattern.ToLower
                    Case "g" : Return df.ShortDatePattern.ToLower & " " & df.ShortTimePattern.Replace("H", "h")
                    Case "G" : Return df.ShortDatePattern.ToLower & " " & df.LongTimePattern.Replace("H", "h")
                    Case "t" : Return df.ShortTimePattern.Replace("H", "h")
                    Case "T" : Return df.LongTimePattern.Replace("H", "h")
                End Select
                Return fmt
            End If
            ' Standard numeric formats: one letter and an optional count of decimals.
            If fmt.Length <= 3 AndAlso Char.IsLetter(fmt(0)) AndAlso (fmt.Length = 1 OrElse IsNumeric(fmt.Substring(1))) Then
                Dim n As Integer = If(fmt.Length > 1, CInt(fmt.Substring(1)), -1)
                Dim dec As String
                Select Case Char.ToUpper(fmt(0))
                    Case "N"c
                        Return "#,##0" & Decimales(If(n < 0, nf.NumberDecimalDigits, n))
                    Case "F"c
                        Return "0" & Decimales(If(n < 0, nf.NumberDecimalDigits, n))
                    Case "D"c
                        Return If(n > 0, New String("0"c, n), "0")
                    Case "P"c
                        Return "0" & Decimales(If(n < 0, nf.PercentDecimalDigits, n)) & "%"
                    Case "E"c
                        Return "0" & Decimales(If(n < 0, 6, n)) & "E+00"
                    Case "C"c
                        dec = "#,##0" & Decimales(If(n < 0, nf.CurrencyDecimalDigits, n))
                        Dim sym As String = """" & nf.CurrencySymbol & """"
                        Select Case nf.CurrencyPositivePattern
                            Case 0 : Return sym & dec
                            Case 1 : Return dec & sym
                            Case 2 : Return sym & " " & dec
                            Case Else : Return dec & " " & sym
                        End Select
                    Case "G"c
                        Return "General"
                End Select
            End If
            Return fmt
        End Function

        Private Shared Function Decimales(ByVal n As Integer) As String
            If n <= 0 Then Return ""
            Return "." & New String("0"c, n)
        End Function
    End Class

End Namespace
