Imports System.IO
Imports NPOI.HSSF.UserModel

<Collection("Forms")>
Public Class RunTests
    ' Run 96's value at the 80% fraction, in pore volumes, as DataFiles\MassFluxFractionsEnd.xlsx holds it.
    Private Const Value80 As Double = 5.016338
    ' Days per pore volume for the inputs of Steps: 0.75 × n 0.3 × a 2 × Rb 1 / q 0.1.
    Private Const Days As Double = 4.5

    ''' <summary>
    ''' Runs the Positive sample as an instantaneous injection, with results in days.
    ''' </summary>
    <Fact>
    Public Sub InstantaneousRunDrawsTheCurveAndFillsTheTailingTable()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) f.rbFirstDays)
                   Assert.Empty(Ui.Messages)
                   ' The Positive sample maps to simulation 96.
                   Assert.Equal(96, oHome.SimulationNum)
                   Assert.True(oHome.chGraph.Visible AndAlso oHome.Controls("dgResults").Visible AndAlso oHome.btnExportGraph.Visible AndAlso oHome.btnExportDataTable.Visible)
                   With oHome.chGraph.ChartAreas(0)
                       Assert.Equal({0.0, 100.0, 10.0}, {.AxisX.Minimum, .AxisX.Maximum, .AxisX.Interval})
                       Assert.Equal("Additional Time (Days)", .AxisX.Title)
                   End With
                   ' The curve holds 101 points, the first at x = 0.9.
                   Assert.Equal(101, oHome.oGraphData.xCords.Count)
                   Assert.Equal(0.9D, oHome.oGraphData.xCords(0))
                   Dim rows = TableRows(oHome)
                   ' The tailing table has 21 rows, from the 80% fraction down to 99.999%.
                   Assert.Equal(21, rows.Count)
                   Assert.Equal("80%", rows(0).Item1)
                   Assert.Equal("99.999%", rows(20).Item1)
                   ' 5.016338 pore volumes × 4.5 days = 22.573521 days.
                   Assert.Equal(Value80 * Days, CDbl(rows(0).Item2), 6)
               End Sub)
    End Sub

    <Theory>
    <InlineData("rbFirstVolume", "", 1.0, False, "Additional Pore Volume Counts (Dimensionless)")>
    <InlineData("rbFirstDays", "", Days, False, "Additional Time (Days)")>
    <InlineData("rbFirstYears", "", Days / 365, False, "Additional Time (Years)")>
    <InlineData("rbFirstGW", "", Days, True, "Additional Groundwater Volume Passing Through the middle of Inclusion (m³)")>
    <InlineData("rbSecondVolume", "30", 1.0, False, "Pore Volume Counts (Dimensionless)")>
    <InlineData("rbSecondDays", "30", Days, False, "Time (Days)")>
    <InlineData("rbSecondYears", "30", Days / 365, False, "Time (Years)")>
    <InlineData("rbSecondGW", "30", Days, True, "Groundwater Volume Passing Through the middle of Inclusion (m³)")>
    Public Sub TableIsInTheChosenUnitAndTimeReference(ByVal unit As String, ByVal distance As String, ByVal factor As Double, ByVal groundwater As Boolean, ByVal title As String)
        Ui.Run(Sub()
                   ' The radio button is found by its control name, and its unit is passed
                   ' straight to the output step.
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) CType(f.Controls.Find(unit, True)(0), RadioButton), distance:=distance)
                   ' The end of injection lies distance / (0.75 × a) pore volumes later: 30 / 1.5 = 20.
                   Dim expected As Double = (Value80 + If(distance = "", 0, 20)) * factor
                   If groundwater Then
                       ' Flux through the inclusion for a/b 1 and K/Kb 0.01: q (1 - g) π a², g = 0.99 / 1.005.
                       expected *= 0.1 * (1 - 0.99 / 1.005) * Math.PI * 4
                   End If
                   Assert.Equal(title, oHome.chGraph.ChartAreas(0).AxisX.Title)
                   Assert.Equal(expected, CDbl(TableRows(oHome)(0).Item2), 5)
               End Sub)
    End Sub

    <Theory>
    <InlineData("Positive", 0.96 * Math.PI, "90%")>
    <InlineData("Crossing", 1.44 * Math.PI, "90%")>
    <InlineData("Negative", 0.672 * Math.PI, "40%")>
    Public Sub WidePlumeScalesTheCurveAndTableByTheFraction(ByVal sampleName As String, ByVal defaultSize As Double, ByVal firstRow As String)
        Ui.Run(Sub()
                   ' Reads the public Steps field named by the test data, such as Positive.
                   Dim oSample As Sample = CType(GetType(Steps).GetField(sampleName).GetValue(Nothing), Sample)
                   ' The area is twice the default plume size, so half the plume crosses the inclusion.
                   Dim oHome As HomeForm = RunSample(oSample, Function(f) f.rbFirstVolume, timesDefault:=2)
                   Assert.Empty(Ui.Messages)
                   ' The default plume size is shown with eight decimals; for Positive, 0.96π
                   ' gives 3.01592895.
                   Assert.EndsWith(Format(defaultSize, "0.00000000"), oHome.oPlume.lbPlumeLine.Text)
                   ' A cross area of twice the default size gives a fraction of 0.5.
                   Assert.EndsWith("0.50000000", oHome.oPlume.lbDilution.Text)
                   ' The curve rises by 1 - fraction in one step at x = 0 and ends at 1.
                   Dim x = oHome.oGraphData.xCords, y = oHome.oGraphData.yCords
                   ' Finds the two consecutive points that are both at x = 0, which form the
                   ' vertical step of the curve.
                   Dim stepAt As Integer = Enumerable.Range(0, x.Count - 1).First(Function(i) x(i) = 0 AndAlso x(i + 1) = 0)
                   Assert.Equal(0.5D, y(stepAt + 1) - y(stepAt))
                   Assert.Equal(1D, y(y.Count - 1))
                   Assert.Equal(firstRow, TableRows(oHome)(0).Item1)
               End Sub)
    End Sub

    <Fact>
    Public Sub FlushingRunsAreNumberedFrom3001()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   EnterInjection(oHome, Function(f) f.rbFlushingMode)
                   EnterOutput(oHome, Function(f) f.rbFirstDays)
                   oHome.btnOk.PerformClick()
                   Assert.Empty(Ui.Messages)
                   ' Flushing adds 3000 to the sample's number: 3000 + 96.
                   Assert.Equal(3096, oHome.SimulationNum)
                   ' At the 80% fraction, 0.5 − 5 ln(1 − 0.7992) is about 8.527 pore volumes; it
                   ' is rounded to six places and then multiplied by 4.5 days.
                   Assert.Equal(Math.Round(0.5 - 5 * Math.Log(1 - 0.999 * 0.8), 6) * Days, CDbl(TableRows(oHome)(0).Item2), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub CombinationWithoutResultsSaysSo()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(NoResults, Function(f) f.rbFirstDays)
                   ' The Peclet number "Infinity" is found in the lookup like any other choice.
                   Assert.NotEqual(0, oHome.SimulationNum)
                   ' One collected message must equal this text exactly.
                   Assert.Contains("System was either unable to locate the simulation number or retrieve data", Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportsWriteXlsFilesThatReadBack()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) f.rbFirstDays)
                   ' Each export goes to its own temporary file with a unique name.
                   Dim graphFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xls")
                   Dim tableFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xls")
                   ' Ui answers the next save dialog with this path and then clears SaveAs, so it
                   ' must be set again before each export.
                   Ui.SaveAs = graphFile
                   oHome.btnExportGraph.PerformClick()
                   Ui.SaveAs = tableFile
                   oHome.btnExportDataTable.PerformClick()

                   ' The exported files are read back as legacy xls workbooks with NPOI.
                   Dim graph = New HSSFWorkbook(File.OpenRead(graphFile)).GetSheetAt(0)
                   Assert.Equal("Additional Time (Days)", graph.GetRow(0).GetCell(0).StringCellValue)
                   Assert.Equal(0.9, graph.GetRow(1).GetCell(0).NumericCellValue)
                   ' LastRowNum is zero-based, so 101 means a header row plus the 101 curve
                   ' points.
                   Assert.Equal(101, graph.LastRowNum)
                   Dim table = New HSSFWorkbook(File.OpenRead(tableFile)).GetSheetAt(0)
                   Assert.Equal("Mass Fraction", table.GetRow(0).GetCell(1).StringCellValue)
                   Assert.Equal(Value80 * Days, table.GetRow(1).GetCell(0).NumericCellValue, 6)
                   ' In the table export, the value sits in column 0 and the fraction is written
                   ' as text, 0.8 for the 80% row.
                   Assert.Equal("0.8", table.GetRow(1).GetCell(1).StringCellValue)
                   ' A header row plus the 21 table rows.
                   Assert.Equal(21, table.LastRowNum)
               End Sub)
    End Sub

End Class
