Imports Microsoft.Office.Interop.Excel
Imports System.IO

''' <summary>
''' Finds the pre-computed run for one set of inputs in DataFiles\SimulationNumbers.xlsx, which lists
''' every combination the menus offer, a row each: run, σ², a/b, K/Kb, Peclet number (as text), R/Rb,
''' instantaneous (1 or 0) and flushing (1 or 0).
''' </summary>
Public Class FetchSimulationNum
    Private oCurDir As String = Directory.GetCurrentDirectory()
    Private sExcelPath As String = String.Format("{0}{1}", oCurDir, "\DataFiles\")
    Public oEntity As SimulationObj = Nothing

    Public Sub New(ByVal Entity As SimulationObj)
        oEntity = Entity
    End Sub

    ''' <summary>
    ''' Returns the run number of the first matching row, or 0 when no row matches.
    ''' </summary>
    Public Function Action() As Integer
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "SimulationNumbers.xlsx")
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        Dim simulationNum As Integer = 0
        Dim r As Integer = 2

        ' Row 1 holds the headers; the list ends at the first empty run cell.
        While worksheet.Cells(r, 1).value IsNot Nothing
            If oEntity.oVariance = CDec(worksheet.Cells(r, 2).value) _
                AndAlso oEntity.oAbRatio = CDec(worksheet.Cells(r, 3).value) _
                AndAlso oEntity.oKiKbRatio = CDec(worksheet.Cells(r, 4).value) _
                AndAlso oEntity.oPe = CStr(worksheet.Cells(r, 5).value) _
                AndAlso oEntity.oRiRb = CDec(worksheet.Cells(r, 6).value) _
                AndAlso oEntity.oInjectionInstan = CBool(worksheet.Cells(r, 7).value) _
                AndAlso oEntity.oInjectionFlushing = CBool(worksheet.Cells(r, 8).value) Then
                simulationNum = CInt(worksheet.Cells(r, 1).value)
                Exit While
            End If
            r += 1
        End While

        workbook.Close()
        excelObj.Quit()
        FetchOutPut.releaseObject(excelObj)
        FetchOutPut.releaseObject(workbook)
        FetchOutPut.releaseObject(worksheet)
        Return simulationNum
    End Function

End Class
