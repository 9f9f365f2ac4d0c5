' Looks up one numeric value in an Excel workbook: the four stored ratios must match the header
' rows of a column, and the percentile picks the row to read in that column. The constructor only
' stores the inputs. Map opens the workbook through Excel interop, maps the percentile to a row,
' and scans the columns. It then closes the workbook, quits Excel and hands each COM object to
' FetchOutPut.releaseObject.
Imports Microsoft.Office.Interop.Excel
Public Class ExcelMasterSheet
    Public oAbRatio As Decimal = 0
    Public oKikbRatio As Decimal = 0
    Public oPecletNumber As Decimal = 0
    Public oRiRbRatio As Decimal = 0
    Public oPercent As Decimal = 0

    Public Sub New(ByVal abRatio As Decimal, _
                   ByVal kikbRatio As Decimal, _
                   ByVal pecletNumber As Decimal, _
                   ByVal rirbRatio As Decimal, _
                   ByVal percent As Decimal)

        oAbRatio = abRatio
        oKikbRatio = kikbRatio
        oPecletNumber = pecletNumber
        oRiRbRatio = rirbRatio
        oPercent = percent

    End Sub

    Public Function Map() As Decimal

        Dim result As Decimal = 0

        Dim xlapp As Microsoft.Office.Interop.Excel.Application
        Dim xlbook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlsheet As Microsoft.Office.Interop.Excel.Worksheet

        xlapp = New Microsoft.Office.Interop.Excel.Application()

        xlbook = xlapp.Workbooks.Open("c:\Ratios.xlsx")
        xlsheet = xlbook.Worksheets("sheet1")

        Dim i As Integer

        Dim rowNum As Decimal = 0

        ' Decimal cases match exactly, so 99.9 selects row 9, but 99.5 or 80 matches no case and
        ' leaves rowNum at 0.
        Select Case oPercent
            Case 85
                rowNum = 5
            Case 90
                rowNum = 6
            Case 95
                rowNum = 7
            Case 99
                rowNum = 8
            Case 99.9D
                rowNum = 9
            Case 99.99D
                rowNum = 10
            Case 100
                rowNum = 11
        End Select

        ' Scans columns 2 to 100, and every matching column raises its own message box; the last
        ' match is returned. A percentile with no row leaves the result at zero.
        For i = 2 To 100
            ' Because AndAlso short-circuits, no cells are read when rowNum is 0. Rows 1 to 4 of
            ' each column hold the ab, kikb, Peclet and ri/rb keys in that order.
            If rowNum > 0 _
                AndAlso oAbRatio = xlsheet.Cells(1, i).value _
                AndAlso oKikbRatio = xlsheet.Cells(2, i).value _
                AndAlso oPecletNumber = xlsheet.Cells(3, i).value _
                AndAlso oRiRbRatio = xlsheet.Cells(4, i).value Then

                MsgBox(xlsheet.Cells(rowNum, i).value)
                ' The cell value is converted implicitly to Decimal, so a non-numeric cell in the
                ' chosen row would fail here.
                result = xlsheet.Cells(rowNum, i).value

            End If
        Next

        ' The workbook is closed and Excel quit before the references are released, so that the
        ' Excel process can end.
        xlbook.Close()
        xlapp.Quit()
        FetchOutPut.releaseObject(xlapp)
        FetchOutPut.releaseObject(xlbook)
        FetchOutPut.releaseObject(xlsheet)

        Return result
    End Function

End Class
