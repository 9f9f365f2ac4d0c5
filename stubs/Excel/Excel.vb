' Stand-in for Microsoft.Office.Interop.Excel: there is no Excel and no COM on this machine. It holds
' only the members that FetchOutPut, FetchSimulationNum and ExcelMasterSheet call, and hands the
' work to NPOI. An .xlsx or .xls file opens as that workbook; an empty file as a new workbook with
' one sheet, of the kind its name asks for; any other file as plain text, one sheet named after the
' file with a line a row in column A. Save writes each back in its own format.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlTextParsingType
        xlDelimited = 1
        xlFixedWidth = 2
    End Enum

    Public Enum XlTextQualifier
        xlTextQualifierDoubleQuote = 1
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>
        ''' Visible, DisplayAlerts and CutCopyMode are only stored and never read, whereas in Excel
        ''' they show the window, suppress prompts and cancel copy mode.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public Property CutCopyMode As Object

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        Public Function Open(ByVal Filename As String) As Workbook
            Dim oBook As New Workbook(Filename)
            Add(oBook)
            Return oBook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly oPath As String
        Private ReadOnly bText As Boolean
        Friend ReadOnly oBook As IWorkbook

        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(ByVal Filename As String)
            oPath = Filename
            Dim data As Byte() = File.ReadAllBytes(Filename)
            If data.Length = 0 Then
                oBook = If(Path.GetExtension(Filename).Equals(".xlsx", StringComparison.OrdinalIgnoreCase), CType(New XSSFWorkbook(), IWorkbook), New HSSFWorkbook())
                oBook.CreateSheet("Sheet1")
            ElseIf data.Length >= 4 AndAlso data(0) = &H50 AndAlso data(1) = &H4B Then
                oBook = New XSSFWorkbook(New MemoryStream(data))
            ElseIf data.Length >= 4 AndAlso data(0) = &HD0 AndAlso data(1) = &HCF AndAlso data(2) = &H11 AndAlso data(3) = &HE0 Then
                oBook = New HSSFWorkbook(New MemoryStream(data))
            Else
                bText = True
                oBook = New XSSFWorkbook()
                Dim oSheet As ISheet = oBook.CreateSheet(Path.GetFileNameWithoutExtension(Filename))
                Dim lines As String() = File.ReadAllLines(Filename)
                For r As Integer = 0 To lines.Length - 1
                    oSheet.CreateRow(r).CreateCell(0).SetCellValue(lines(r))
                Next
            End If
            Worksheets = New Sheets(Me)
        End Sub

        Public Sub Save()
            If bText Then
                Dim oSheet As ISheet = oBook.GetSheetAt(0)
                Dim lines As New List(Of String)
                For r As Integer = 0 To oSheet.LastRowNum
                    Dim oRow As IRow = oSheet.GetRow(r)
                    Dim fields As New List(Of String)
                    If oRow IsNot Nothing Then
                        For c As Integer = 0 To oRow.LastCellNum - 1
                            fields.Add(Convert.ToString(Range.CellValue(oRow.GetCell(c)), CultureInfo.InvariantCulture))
                        Next
                    End If
                    lines.Add(String.Join(vbTab, fields))
                Next
                File.WriteAllLines(oPath, lines)
            Else
                Using oStream As New FileStream(oPath, FileMode.Create, FileAccess.Write)
                    oBook.Write(oStream)
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Close does nothing here, unlike Excel, which closes the workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly oWorkbook As Workbook

        Friend Sub New(ByVal Book As Workbook)
            oWorkbook = Book
        End Sub

        ''' <summary>
        ''' A sheet by its position from 1, or by its name regardless of case, as in Excel.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Dim oBook As IWorkbook = oWorkbook.oBook
                If TypeOf Index Is String Then
                    For i As Integer = 0 To oBook.NumberOfSheets - 1
                        If String.Equals(oBook.GetSheetName(i), CStr(Index), StringComparison.OrdinalIgnoreCase) Then
                            Return New Worksheet(oBook.GetSheetAt(i))
                        End If
                    Next
                    ' Excel raises a COMException for a sheet name it lacks; this stub raises
                    ' ArgumentException.
                    Throw New ArgumentException("No sheet named " & CStr(Index))
                End If
                Return New Worksheet(oBook.GetSheetAt(CInt(Index) - 1))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly oSheet As ISheet

        Friend Sub New(ByVal Sheet As ISheet)
            oSheet = Sheet
        End Sub

        ''' <summary>
        ''' Every cell of the sheet; Cells(row, column) counts both from 1.
        ''' </summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(oSheet, 0, 0, -1, -1)
            End Get
        End Property

        ''' <summary>
        ''' One cell by its A1 address. Setting it sets that cell's value.
        ''' </summary>
        Public Property Range(ByVal Cell1 As Object) As Object
            Get
                Dim oRef As New CellReference(CStr(Cell1))
                Return New Range(oSheet, oRef.Row, oRef.Col, oRef.Row, oRef.Col)
            End Get
            Set(ByVal value As Object)
                Dim oRange As Range = CType(Range(Cell1), Range)
                oRange.Value = If(TypeOf value Is Range, CType(value, Range).Value, value)
            End Set
        End Property

        Public ReadOnly Property UsedRange As Range
            Get
                Dim lastCol As Integer = 0
                For r As Integer = 0 To oSheet.LastRowNum
                    Dim oRow As IRow = oSheet.GetRow(r)
                    If oRow IsNot Nothing Then lastCol = Math.Max(lastCol, oRow.LastCellNum - 1)
                Next
                ' The range always starts at A1 here, where Excel's UsedRange starts at the first
                ' used row and column.
                Return New Range(oSheet, 0, 0, oSheet.LastRowNum, lastCol)
            End Get
        End Property

        ''' <summary>
        ''' Activate does nothing here; Excel makes the sheet the active one.
        ''' </summary>
        Public Sub Activate()
        End Sub
    End Class

    ''' <summary>
    ''' A block of cells from (top, left) to (bottom, right), counted from 0; a bottom of -1 means the
    ''' whole sheet.
    ''' </summary>
    Public Class Range
        Private ReadOnly oSheet As ISheet
        Private ReadOnly iTop, iLeft, iBottom, iRight As Integer

        Friend Sub New(ByVal Sheet As ISheet, ByVal Top As Integer, ByVal Left As Integer, ByVal Bottom As Integer, ByVal Right As Integer)
            oSheet = Sheet
            iTop = Top
            iLeft = Left
            iBottom = Bottom
            iRight = Right
        End Sub

        Default Public ReadOnly Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
            Get
                Dim r As Integer = iTop + CInt(RowIndex) - 1
                Dim c As Integer = iLeft + CInt(ColumnIndex) - 1
                Return New Range(oSheet, r, c, r, c)
            End Get
        End Property

        ''' <summary>
        ''' The first cell's value: a number as Double, text as String, an empty cell as Nothing.
        ''' </summary>
        Public Property Value As Object
            Get
                ' Excel gives a two-dimensional array for a block of several cells and sets every
                ' cell of it; the getter and setter here touch only the top-left cell.
                Dim oRow As IRow = oSheet.GetRow(iTop)
                Return CellValue(If(oRow Is Nothing, Nothing, oRow.GetCell(iLeft)))
            End Get
            Set(ByVal value As Object)
                Dim oRow As IRow = If(oSheet.GetRow(iTop), oSheet.CreateRow(iTop))
                Dim oCell As ICell = If(oRow.GetCell(iLeft), oRow.CreateCell(iLeft))
                If value Is Nothing Then
                    oCell.SetBlank()
                ElseIf TypeOf value Is Boolean Then
                    oCell.SetCellValue(CBool(value))
                ElseIf TypeOf value Is String Then
                    oCell.SetCellValue(CStr(value))
                ElseIf IsNumeric(value) Then
                    oCell.SetCellValue(Convert.ToDouble(value))
                Else
                    oCell.SetCellValue(Convert.ToString(value))
                End If
            End Set
        End Property

        Friend Shared Function CellValue(ByVal oCell As ICell) As Object
            If oCell Is Nothing Then Return Nothing
            ' A date-formatted number comes back as a Double and an error cell as Nothing, where
            ' Excel's Value gives a Date and an error code.
            Dim kind As CellType = If(oCell.CellType = CellType.Formula, oCell.CachedFormulaResultType, oCell.CellType)
            Select Case kind
                Case CellType.Numeric
                    Return oCell.NumericCellValue
                Case CellType.String
                    Return oCell.StringCellValue
                Case CellType.Boolean
                    Return oCell.BooleanCellValue
                Case Else
                    Return Nothing
            End Select
        End Function

        ''' <summary>
        ''' Gives every cell that holds a value in this range the number format.
        ''' </summary>
        Public WriteOnly Property NumberFormat As Object
            Set(ByVal value As Object)
                ' The new style replaces each cell's whole style and cells never created are
                ' skipped; Excel changes only the number format, on every cell of the range.
                Dim oStyle As ICellStyle = oSheet.Workbook.CreateCellStyle()
                oStyle.DataFormat = oSheet.Workbook.CreateDataFormat().GetFormat(CStr(value))
                For Each oCell As ICell In CellsWithin()
                    oCell.CellStyle = oStyle
                Next
            End Set
        End Property

        Private Iterator Function CellsWithin() As IEnumerable(Of ICell)
            Dim lastRow As Integer = If(iBottom < 0, oSheet.LastRowNum, iBottom)
            For r As Integer = iTop To lastRow
                Dim oRow As IRow = oSheet.GetRow(r)
                If oRow Is Nothing Then Continue For
                For Each oCell As ICell In oRow.Cells.ToArray()
                    If oCell.ColumnIndex >= iLeft AndAlso (iRight < 0 OrElse oCell.ColumnIndex <= iRight) Then Yield oCell
                Next
            Next
        End Function

        ''' <summary>
        ''' Splits the text of the range's first column into fields at each run of blanks, as fixed-width
        ''' columns are laid out, and writes them from Destination on: numbers as numbers, a field in
        ''' double quotes without its quotes.
        ''' </summary>
        Public Function TextToColumns(Optional ByVal Destination As Object = Nothing, Optional ByVal DataType As XlTextParsingType = XlTextParsingType.xlDelimited,
                                      Optional ByVal TextQualifier As XlTextQualifier = XlTextQualifier.xlTextQualifierDoubleQuote,
                                      Optional ByVal ConsecutiveDelimiter As Object = Nothing, Optional ByVal Tab As Object = Nothing,
                                      Optional ByVal Semicolon As Object = Nothing, Optional ByVal Comma As Object = Nothing,
                                      Optional ByVal Space As Object = Nothing, Optional ByVal Other As Object = Nothing,
                                      Optional ByVal OtherChar As Object = Nothing, Optional ByVal FieldInfo As Object = Nothing,
                                      Optional ByVal DecimalSeparator As Object = Nothing, Optional ByVal ThousandsSeparator As Object = Nothing,
                                      Optional ByVal TrailingMinusNumbers As Object = Nothing) As Object
            ' All arguments but Destination are ignored; Excel splits as DataType, the delimiter
            ' flags and FieldInfo say.
            Dim oTarget As Range = If(TryCast(Destination, Range), Me)
            Dim lastRow As Integer = If(iBottom < 0, oSheet.LastRowNum, iBottom)
            For r As Integer = iTop To lastRow
                Dim text As String = TryCast(Me.Item(r - iTop + 1, 1).Value, String)
                If text Is Nothing Then Continue For
                Dim fields As String() = Regex.Split(text.Trim(), "\s+")
                For f As Integer = 0 To fields.Length - 1
                    Dim field As String = fields(f)
                    If field.Length >= 2 AndAlso field.StartsWith("""") AndAlso field.EndsWith("""") Then field = field.Substring(1, field.Length - 2)
                    Dim number As Double
                    Dim oCell As Range = New Range(oSheet, oTarget.iTop + r - iTop, oTarget.iLeft + f, 0, 0)
                    oCell.Value = If(Double.TryParse(field, NumberStyles.Float, CultureInfo.InvariantCulture, number), CObj(number), field)
                Next
            Next
            Return True
        End Function
    End Class

End Namespace
