Imports System.IO

''' <summary>
''' xUnit runs the tests of one collection one after another, so these never touch the shared
''' ContinuousInjection folder at the same time.
''' </summary>
<Collection("Forms")>
Public Class ContinuousTests
    Private ReadOnly sFolder As String = Path.Combine(Directory.GetCurrentDirectory(), "ContinuousInjection")

    <Fact>
    Public Sub ContinuousInjectionDrawsItsCurveAndALongerOneDiffers()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   EnterInjection(oHome, Function(f) f.rbContinuousInjection, "1")
                   EnterOutput(oHome, Function(f) f.rbFirstDays)
                   oHome.btnOk.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.True(oHome.chGraph.Visible)
                   ' The list is kept by reference: the comparison with the two-year run below can
                   ' pass only if that run leaves a new list in oGraphData rather than refilling
                   ' this one.
                   Dim oneYear As List(Of Decimal) = oHome.oGraphData.xCords
                   ' The counts match the 101 curve rows and 21 fraction rows that the calculator
                   ' writes.
                   Assert.Equal(101, oneYear.Count)
                   Assert.Equal(21, TableRows(oHome).Count)
                   ' x is counted from the end of the injection, so the last of the mass arrives after it.
                   Assert.True(oneYear(0) < 0 AndAlso oneYear(100) > 0)

                   EnterInjection(oHome, Function(f) f.rbContinuousInjection, "2")
                   oHome.btnOk.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Dim twoYears As List(Of Decimal) = oHome.oGraphData.xCords
                   ' The 0% end lies at the earliest arrival minus the duration and the 100% end
                   ' at the latest arrival alone, so with arrivals from 3 to 10 and durations 1
                   ' and 2 the curve starts at 2, then 1, and ends at 10 both times, hence the end
                   ' compared to one decimal.
                   Assert.True(twoYears(0) < oneYear(0))
                   Assert.Equal(oneYear(100), twoYears(100), 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetClearsResultsDisposesTheInputFormsAndCleansTheContinuousFolder()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) f.rbFirstDays)
                   ' Both calculator outputs and an exported .xls are planted, so the listing
                   ' below checks that Reset removes every kind of leftover and keeps only the
                   ' calculator and its batch files.
                   For Each leftover As String In {"duration.dat", "input.dat", "residuals.zip", "residuals.dat", "MassFluxFractionsEnd.dat", "MassFluxCummulativeEnd.xls"}
                       File.WriteAllText(Path.Combine(sFolder, leftover), "0")
                   Next
                   ' Held before Reset so the disposed check can still reach the old form.
                   Dim oAqui As AquiferGeneralData = oHome.oAqui
                   oHome.btnRefresh.PerformClick()
                   Assert.True(oAqui.IsDisposed)
                   ' Each of the five must be false: the graph, export button and cb1 hidden, and
                   ' the geometry and OK buttons disabled.
                   Assert.False(oHome.chGraph.Visible OrElse oHome.btnExportGraph.Visible OrElse oHome.cb1.Visible OrElse oHome.btnGeo.Enabled OrElse oHome.btnOk.Enabled)
                   ' CleanMe.bat has finished when Reset returns.
                   Assert.Equal({"CleanMe.bat", "Execute.exe", "Unzipresiduals.bat"}, Directory.GetFiles(sFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
               End Sub)
    End Sub

    <Fact>
    Public Sub ACalculationOverAnEarlierRunsFilesReadsItsOwnResults()
        Ui.Run(Sub()
                   ' Cleared so the Empty check below sees only messages from this run.
                   Ui.Messages.Clear()
                   ' Run 130 left its copied input and its finished sheets behind.
                   For Each copied As String In {"input.dat", "residuals.zip"}
                       File.Copy(Path.Combine(sFolder, "InstantaneousData", "130", copied), Path.Combine(sFolder, copied), True)
                   Next
                   ' 102 lines fill a header and 101 rows, and every x is -99, so reading these
                   ' sheets instead of the new .dat files would give -99 as the first value.
                   Dim stale As String = String.Concat(Enumerable.Repeat(String.Format("{0,16}{1,16}", "-99.000000", "0.500000") & vbCrLf, 102))
                   File.WriteAllText(Path.Combine(sFolder, "MassFluxFractionsEnd.xls"), stale)
                   File.WriteAllText(Path.Combine(sFolder, "MassFluxCummulativeEnd.xls"), stale)

                   Dim oRun As New ContinuousInjection(1, 96, 0.1D, 0.3D, 2, 1, 5)
                   oRun.Execute()
                   Dim oFetchOutPut As New FetchOutPut(New OutPutObj(96))
                   oFetchOutPut.ActionContinuous()
                   Assert.Empty(Ui.Messages)
                   ' Run 96's input must have replaced the one copied from run 130.
                   Assert.Equal(File.ReadAllText(Path.Combine(sFolder, "InstantaneousData", "96", "input.dat")), File.ReadAllText(Path.Combine(sFolder, "input.dat")))
                   For Each result In {Tuple.Create("MassFluxCummulativeEnd", oFetchOutPut.xCords), Tuple.Create("MassFluxFractionsEnd", oFetchOutPut.oPercentValues)}
                       ' Row 0 is the header, and the first 16 characters are the right-aligned x
                       ' column.
                       Dim firstRow As String = File.ReadAllLines(Path.Combine(sFolder, result.Item1 & ".dat"))(1)
                       Assert.Equal(Decimal.Parse(firstRow.Substring(0, 16), Globalization.CultureInfo.InvariantCulture), result.Item2(0))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub AWidePlumeRunWithNoResultsSaysSo()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   ' An injection too long for its duration to be computed: the calculator is not run.
                   EnterInjection(oHome, Function(f) f.rbContinuousInjection, "1000000000000000000000000000")
                   EnterPlume(oHome, 2)
                   EnterOutput(oHome, Function(f) f.rbFirstDays)
                   oHome.btnOk.PerformClick()
                   Assert.Equal({"Please validate the entered input values.", "System was either unable to locate the simulation number or retrieve data", "System was either unable to locate the simulation number or retrieve data."}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterResetARunThatSkipsWidePlumeIsNotRescaledByTheEarlierPlume()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) f.rbFirstDays, timesDefault:=2)
                   Assert.Equal("90%", TableRows(oHome)(0).Item1)
                   oHome.btnRefresh.PerformClick()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   EnterInjection(oHome, Function(f) f.rbInstantaneousInjection)
                   EnterOutput(oHome, Function(f) f.rbFirstDays)
                   oHome.btnOk.PerformClick()
                   Assert.Empty(Ui.Messages)
                   ' The table starts at 80% again, where the earlier run started at 90%.
                   Assert.Equal("80%", TableRows(oHome)(0).Item1)
               End Sub)
    End Sub

End Class
