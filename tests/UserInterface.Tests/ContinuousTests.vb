Imports System.IO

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
                   Dim oneYear As List(Of Decimal) = oHome.oGraphData.xCords
                   Assert.Equal(101, oneYear.Count)
                   Assert.Equal(21, TableRows(oHome).Count)
                   ' x is counted from the end of the injection, so the last of the mass arrives after it.
                   Assert.True(oneYear(0) < 0 AndAlso oneYear(100) > 0)

                   EnterInjection(oHome, Function(f) f.rbContinuousInjection, "2")
                   oHome.btnOk.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Dim twoYears As List(Of Decimal) = oHome.oGraphData.xCords
                   Assert.True(twoYears(0) < oneYear(0))
                   Assert.Equal(oneYear(100), twoYears(100), 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetClearsResultsDisposesTheInputFormsAndCleansTheContinuousFolder()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = RunSample(Positive, Function(f) f.rbFirstDays)
                   For Each leftover As String In {"duration.dat", "input.dat", "residuals.zip", "residuals.dat", "MassFluxFractionsEnd.dat", "MassFluxCummulativeEnd.xls"}
                       File.WriteAllText(Path.Combine(sFolder, leftover), "0")
                   Next
                   Dim oAqui As AquiferGeneralData = oHome.oAqui
                   oHome.btnRefresh.PerformClick()
                   Assert.True(oAqui.IsDisposed)
                   Assert.False(oHome.chGraph.Visible OrElse oHome.btnExportGraph.Visible OrElse oHome.cb1.Visible OrElse oHome.btnGeo.Enabled OrElse oHome.btnOk.Enabled)
                   ' Shell does not wait for CleanMe.bat.
                   Dim waited As Stopwatch = Stopwatch.StartNew()
                   While Directory.GetFiles(sFolder).Length > 3 AndAlso waited.ElapsedMilliseconds < 5000
                       Threading.Thread.Sleep(100)
                   End While
                   Assert.Equal({"CleanMe.bat", "Execute.exe", "Unzipresiduals.bat"}, Directory.GetFiles(sFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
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
                   Assert.Equal("80%", TableRows(oHome)(0).Item1)
               End Sub)
    End Sub

End Class
