' Reads mass-flux results for one simulation out of Excel workbooks through COM interop and writes
' them to an Excel file the user picks. The simulation number in oEntity picks a worksheet column
' in the reference workbooks under DataFiles. Each reader checks that row 1 of that column holds
' the same number before appending rows to the public lists. The continuous readers instead load
' .dat files from the ContinuousInjection folder. Callers pass the filled lists to the export
' methods, and every method that opens a workbook closes it, quits Excel and releases the COM
' references on its normal path.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop.Excel
Imports System.IO

Public Class FetchOutPut
    Private sMeanStatsRow As Integer = 3
    Private sSTDStatsRow As Integer = 4
    Private sMaxForLoop As Integer = 8000
    ''' <summary>
    ''' Last worksheet row read for cumulative curves: rows 3 to 103 give 101 points in
    ''' MassFluxCumEnd, and the continuous reader stops one row earlier at 102 because its data
    ''' starts at row 2.
    ''' </summary>
    Private sMaxCumRows As Integer = 103
    Private oCurDir As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' Built from the process working directory, so the DataFiles workbooks are found relative to
    ''' wherever the program was started, not necessarily the executable's folder.
    ''' </summary>
    Private sExcelPath As String = String.Format("{0}{1}", oCurDir, "\DataFiles\")

    ''' <summary>
    ''' Its oSimulationNum selects the worksheet column in every reader, in both exporters and in
    ''' GetStats.
    ''' </summary>
    Public oEntity As OutPutObj = Nothing
    ''' <summary>
    ''' Filled by MassFluxCumEnd or MassFluxCumEnd_Continuous; nothing in this class clears these
    ''' lists, so a second read appends after the first set.
    ''' </summary>
    Public xCords As List(Of Decimal) = New List(Of Decimal)
    Public yCords As List(Of Decimal) = New List(Of Decimal)
    ''' <summary>
    ''' Label and value pairs from the fractions readers; each index in oPercentsColumn matches the
    ''' same index in oPercentValues.
    ''' </summary>
    Public oPercentsColumn As List(Of String) = New List(Of String)
    Public oPercentValues As List(Of Decimal) = New List(Of Decimal)

#Region "Constructor "
    Public Sub New(ByVal Entity As OutPutObj)
        MyBase.New()
        oEntity = Entity
    End Sub
#End Region

#Region "Public Functions"

    'Gather start of simulation outPut and doesn't export anythin additionally
    Public Sub Action()
        ' Each read opens and quits its own Excel instance in turn, and neither exports, so the
        ' filled lists must be passed to the export methods afterwards.
        Me.MassFluxFractionsEnd()
        Me.MassFluxCumEnd()
    End Sub

    'Gather start of simulation outPut and exports right away
    Public Sub ActionContinuous()
        Me.MassFluxFractionsEnd_Continuous()
        Me.MassFluxCumEnd_Continuous()
    End Sub

    'Discrete Mass Fraction values
    Public Sub MassFluxFractionsEnd()
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "MassFluxFractionsEnd.xlsx")
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        Dim colNum As Integer = 0

        ' Column mapping example: simulation 5 maps to column 6 and 2999 to column 3000, while
        ' 3000 maps to column 1933, so numbers from 3000 up use a separate run of columns starting
        ' there.
        If (oEntity.oSimulationNum < 3000) Then
            colNum = oEntity.oSimulationNum + 1
        ElseIf (oEntity.oSimulationNum >= 3000) Then
            colNum = oEntity.oSimulationNum - 1067
        End If

        ' Row 1 of the chosen column must hold the same simulation number; otherwise nothing is
        ' read and the lists keep whatever they held before.
        If (oEntity.oSimulationNum = worksheet.Cells(1, colNum).value) Then
            ' Rows 3 through 23 give 21 entries, with column 1 holding the labels that every
            ' simulation column shares.
            For z As Integer = 3 To 23
                oPercentsColumn.Add(worksheet.Cells(z, 1).value)
                oPercentValues.Add(worksheet.Cells(z, colNum).value)
            Next
        End If

        ' Closed without saving, since this method only reads; Close and Quit come before
        ' releasing the references so the hidden instance can exit.
        workbook.Close()
        excelObj.Quit()
        releaseObject(excelObj)
        releaseObject(workbook)
        releaseObject(worksheet)
    End Sub

    'Export Discrete MassFluxFractionsEnd
    Public Sub ExportMassFluxFractionsEnd(ByVal oPercents As List(Of String), ByVal oValues As List(Of Decimal), ByVal otitle As String)
        ' The reference workbook is opened only to confirm, through the row 1 header, that the
        ' simulation has a column; the values written come from oPercents and oValues, not from
        ' the sheet.
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "MassFluxFractionsEnd.xlsx")
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        ' Clearing CutCopyMode and turning off DisplayAlerts keeps Excel from raising prompts when
        ' the workbooks are saved and closed.
        excelObj.CutCopyMode = 0
        excelObj.DisplayAlerts = False
        Dim x As Integer
        Dim colNum As Integer = 0

        If (oEntity.oSimulationNum < 3000) Then
            colNum = oEntity.oSimulationNum + 1
        ElseIf (oEntity.oSimulationNum >= 3000) Then
            colNum = oEntity.oSimulationNum - 1067
        End If

        If (oEntity.oSimulationNum = worksheet.Cells(1, colNum).value) Then
            Dim oPath As String = Me.Export()

            ' An empty path means the dialog was cancelled or gave no name; the reference workbook
            ' is saved and everything released before the early return.
            If String.IsNullOrEmpty(oPath) Then
                workbook.Save()
                workbook.Close()
                excelObj.Quit()
                releaseObject(excelObj)
                releaseObject(workbook)
                releaseObject(worksheet)
                Return
            Else
                ' FileOpen in Random mode creates the file when it is missing, so Workbooks.Open
                ' is given an existing path.
                If Not File.Exists(oPath) Then
                    FileOpen(1, oPath, OpenMode.Random)
                    FileClose()
                End If

                Dim excelObj1 As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
                Dim workbook1 As Workbook = excelObj1.Workbooks.Open(oPath)
                excelObj1.DisplayAlerts = False
                worksheet.Activate()

                ' A1 gets the title and B1 the header; row x+1 then holds a value in A and its
                ' label in B, so 21 items fill rows 2 to 22. The loop length comes from oPercents,
                ' so oValues needs at least as many items.
                workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "A", 1)) = otitle
                workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "B", 1)) = "Mass Fraction"

                For x = 1 To oPercents.Count
                    workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "A", x + 1)) = oValues(x - 1)
                    workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "B", x + 1)) = oPercents(x - 1)
                Next

                workbook1.Save()
                workbook1.Close()
                excelObj1.Quit()
                releaseObject(excelObj1)
                releaseObject(workbook1)
            End If

        End If
        ' Reached after a finished export or when the row 1 header did not match the simulation
        ' number.
        workbook.Save()
        workbook.Close()
        excelObj.Quit()
        releaseObject(excelObj)
        releaseObject(workbook)
        releaseObject(worksheet)
    End Sub

    'Mass Cumm 
    Public Sub MassFluxCumEnd()
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "MassFluxCumulativeEnd.xlsx")
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        excelObj.CutCopyMode = 0
        excelObj.DisplayAlerts = False
        Dim colNum As Integer = 0

        ' Cumulative columns come in x/y pairs: simulation 5 uses columns 9 and 10, simulation
        ' 3001 uses 2*0+3865 = 3865 and 3866, and 3000 gives 3863.
        If (oEntity.oSimulationNum < 3000) Then
            colNum = 2 * oEntity.oSimulationNum - 1
        ElseIf (oEntity.oSimulationNum >= 3000) Then
            colNum = 2 * (oEntity.oSimulationNum - 3001) + (2 * 1932 + 1)
        End If

        If (oEntity.oSimulationNum = worksheet.Cells(1, colNum).value) Then
            ' Rows 3 to 103 give 101 points, with x taken from colNum and y from the column to its
            ' right.
            For z As Integer = 3 To sMaxCumRows
                xCords.Add(worksheet.Cells(z, colNum).value)
                yCords.Add(worksheet.Cells(z, colNum + 1).value)
            Next
        End If

        ' Unlike MassFluxFractionsEnd, this read saves the reference workbook before closing it.
        workbook.Save()
        workbook.Close()
        excelObj.Quit()
        releaseObject(excelObj)
        releaseObject(workbook)
        releaseObject(worksheet)
    End Sub

    ''' <summary>
    ''' Follows the same flow as ExportMassFluxFractionsEnd but checks the paired-column header; x
    ''' goes to column A and y to column B, and the loop runs to oxCords.Count, so oyCords must be
    ''' at least as long.
    ''' </summary>
    Public Sub ExportMassFluxCumEnd(ByVal oxCords As List(Of Decimal), ByVal oyCords As List(Of Decimal), ByVal otitle As String)
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "MassFluxCumulativeEnd.xlsx")
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        excelObj.CutCopyMode = 0
        excelObj.DisplayAlerts = False
        Dim x As Integer
        Dim colNum As Integer = 0

        If (oEntity.oSimulationNum < 3000) Then
            colNum = 2 * oEntity.oSimulationNum - 1
        ElseIf (oEntity.oSimulationNum >= 3000) Then
            colNum = 2 * (oEntity.oSimulationNum - 3001) + (2 * 1932 + 1)
        End If

        If (oEntity.oSimulationNum = worksheet.Cells(1, colNum).value) Then
            Dim oPath As String = Me.Export()

            If String.IsNullOrEmpty(oPath) Then
                workbook.Save()
                workbook.Close()
                excelObj.Quit()
                releaseObject(excelObj)
                releaseObject(workbook)
                releaseObject(worksheet)
                Return
            Else
                If Not File.Exists(oPath) Then
                    FileOpen(1, oPath, OpenMode.Random)
                    FileClose()
                End If

                Dim excelObj1 As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
                Dim workbook1 As Workbook = excelObj1.Workbooks.Open(oPath)
                excelObj1.DisplayAlerts = False
                worksheet.Activate()

                workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "A", 1)) = otitle
                workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "B", 1)) = "Mass Fraction"
                For x = 1 To oxCords.Count
                    workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "A", x + 1)) = oxCords(x - 1)
                    workbook1.Worksheets.Item(1).range(String.Format("{0}{1}", "B", x + 1)) = oyCords(x - 1)
                Next

                workbook1.Save()
                workbook1.Close()
                excelObj1.Quit()
                releaseObject(excelObj1)
                releaseObject(workbook1)
            End If
        End If
        workbook.Save()
        workbook.Close()
        excelObj.Quit()
        releaseObject(excelObj)
        releaseObject(workbook)
        releaseObject(worksheet)
    End Sub

    'Continuous Injection Procedures & Functions

    'Discrete Mass Fraction values
    Public Sub MassFluxFractionsEnd_Continuous()
        ' When the .dat file is absent the method does nothing and the lists stay unchanged.
        Dim sDatFilePath As String = String.Format("{0}\{1}\{2}.dat", oCurDir, "ContinuousInjection", "MassFluxFractionsEnd")
        Dim sExcelSheetPath As String = String.Format("{0}\{1}\{2}.xls", oCurDir, "ContinuousInjection", "MassFluxFractionsEnd")

        If (File.Exists(sDatFilePath) = True) Then
            ' The .dat is copied over any .xls an earlier run left.
            File.Copy(sDatFilePath, sExcelSheetPath, True)

            Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            excelObj.Visible = False
            excelObj.Application.DisplayAlerts = False
            Dim workbook As Workbook = excelObj.Workbooks.Open(sExcelSheetPath)
            ' Excel names the single sheet of an opened text file after the file, which is why the
            ' sheet name matches the base file name here.
            Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("MassFluxFractionsEnd"), Worksheet)
            worksheet.Activate()
            Dim usedRangeObj As Range = worksheet.UsedRange
            ' Fixed-width parsing splits each text line of the used range into cells starting at
            ' A1, so the numbers land in columns A and B.
            usedRangeObj.TextToColumns(worksheet.Range("A1"), XlTextParsingType.xlFixedWidth, XlTextQualifier.xlTextQualifierDoubleQuote, _
                                       Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, _
                                       Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            ' Sets a five-decimal display format on every cell; the Save below writes this back
            ' into the .xls copy.
            worksheet.Cells.NumberFormat = "0.00000"

            ' Row 1 is skipped and rows 2 to 22 give 21 entries; the column order is the reverse
            ' of the reference workbook, with values in column 1 and labels in column 2.
            For z As Integer = 2 To 22
                oPercentsColumn.Add(worksheet.Cells(z, 2).value)
                oPercentValues.Add(worksheet.Cells(z, 1).value)
            Next

            workbook.Save()
            workbook.Close()
            excelObj.Quit()

            releaseObject(excelObj)
            releaseObject(workbook)
            releaseObject(worksheet)
        End If
    End Sub

    'Mass Cumm 
    Public Sub MassFluxCumEnd_Continuous()
        ' The .dat base name, the .xls copy and the sheet name below all use this same spelling,
        ' so they must be changed together.
        Dim sDatFilePath As String = String.Format("{0}\{1}\{2}.dat", oCurDir, "ContinuousInjection", "MassFluxCummulativeEnd")
        Dim sExcelSheetPath As String = String.Format("{0}\{1}\{2}.xls", oCurDir, "ContinuousInjection", "MassFluxCummulativeEnd")

        If (File.Exists(sDatFilePath) = True) Then
            File.Copy(sDatFilePath, sExcelSheetPath, True)

            Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            excelObj.Visible = False
            excelObj.Application.DisplayAlerts = False
            Dim workbook As Workbook = excelObj.Workbooks.Open(sExcelSheetPath)
            Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("MassFluxCummulativeEnd"), Worksheet)
            worksheet.Activate()
            Dim usedRangeObj As Range = worksheet.UsedRange
            usedRangeObj.TextToColumns(worksheet.Range("A1"), XlTextParsingType.xlFixedWidth, XlTextQualifier.xlTextQualifierDoubleQuote, _
                                       Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, _
                                       Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
            worksheet.Cells.NumberFormat = "0.00000"

            ' Rows 2 to 102 give 101 points, the same count MassFluxCumEnd reads from rows 3 to
            ' 103.
            For z As Integer = 2 To sMaxCumRows - 1
                xCords.Add(worksheet.Cells(z, 1).value)
                yCords.Add(worksheet.Cells(z, 2).value)
            Next

            workbook.Save()
            workbook.Close()
            excelObj.Quit()

            releaseObject(excelObj)
            releaseObject(workbook)
            releaseObject(worksheet)
        End If
    End Sub
#End Region

#Region "Export Functions"
    ''' <summary>
    ''' Returns the chosen path, or String.Empty when the user cancels or leaves the name blank; an
    ''' exception during the check is swallowed and also yields the empty string.
    ''' </summary>
    Public Function Export() As String
        Dim sPath As String = String.Empty
        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.Title = "Export to Excel..."
        saveFileDialog1.FileName = "Report"
        saveFileDialog1.Filter = "Excel (*.xls) |*.xls"

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                If saveFileDialog1.FileName <> "" AndAlso saveFileDialog1.CheckPathExists Then
                    sPath = saveFileDialog1.FileName
                End If
            Catch ex As Exception
            End Try
        End If

        Return sPath
    End Function
#End Region

#Region "Stats"

    ''' <summary>
    ''' Reads rows 2 to 5 of the simulation's column in Statistics2.xlsx into or2 to or5 of a new
    ''' OutPutObj. The column is simply the number plus one with no split at 3000, so simulation 5
    ''' reads column 6. On a header mismatch the new object is returned with its fields as
    ''' constructed.
    ''' </summary>
    Public Function GetStats() As OutPutObj
        Dim oStats As New OutPutObj()
        Dim excelObj As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
        Dim sFilePath As String = String.Format("{0}{1}", sExcelPath, "Statistics2.xlsx")
        Dim workbook As Workbook = excelObj.Workbooks.Open(sFilePath)
        Dim worksheet As Worksheet = DirectCast(workbook.Worksheets("Data"), Worksheet)
        excelObj.CutCopyMode = 0
        excelObj.DisplayAlerts = False
        Dim colNum As Integer = 0
        colNum = oEntity.oSimulationNum + 1
        If (oEntity.oSimulationNum = worksheet.Cells(1, colNum).value) Then
            oStats.or2 = worksheet.Cells(2, colNum).value
            oStats.or3 = worksheet.Cells(3, colNum).value
            oStats.or4 = worksheet.Cells(4, colNum).value
            oStats.or5 = worksheet.Cells(5, colNum).value
        End If

        workbook.Save()
        workbook.Close()
        excelObj.Quit()
        releaseObject(excelObj)
        releaseObject(workbook)
        releaseObject(worksheet)

        Return oStats

    End Function

#End Region

#Region "Release Methods"

    ''' <summary>
    ''' ReleaseComObject drops the runtime wrapper's reference to the COM object; assigning Nothing
    ''' clears only this ByVal copy, and any exception from the release is ignored.
    ''' </summary>
    Friend Shared Sub releaseObject(ByVal obj As Object)

        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs on both paths, so each workbook method forces three full collections, one per
            ' released object.
            GC.Collect()
        End Try

    End Sub

#End Region

End Class
