''' <summary>
''' Drives the program's own input forms, through the Steps helpers and inside Ui.Run, to check
''' three things: each completed step ticks its box (cb1 to cb6) and enables the later steps'
''' buttons, the step forms display the values they derive, and invalid or missing input is refused
''' with the message texts that Ui collects. Each test begins with OpenMainMenu, which disposes the
''' forms left by earlier tests and clears Messages. No test depends on another's state.
''' </summary>
<Collection("Forms")>
Public Class InputStepTests

    <Fact>
    Public Sub EachStepTicksItselfAndEnablesTheNextUntilRun()
        ' Ui.Run runs the body on the message-loop thread, where the default form instances are
        ' the ones the program shows, and rethrows any failed assertion.
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   ' Completing aquifer, geometry and transport ticks cb1 to cb3, and each step's
                   ' button stays enabled so it can be reopened.
                   Assert.True(oHome.cb1.Visible AndAlso oHome.cb2.Visible AndAlso oHome.cb3.Visible)
                   Assert.True(oHome.btnGeo.Enabled AndAlso oHome.btnTrans.Enabled AndAlso oHome.btnInject.Enabled)
                   ' Wide Plume waits for the injection step.
                   Assert.False(oHome.btnPlume.Enabled)

                   ' An instantaneous injection enables both Wide Plume and Results, but OK stays
                   ' disabled until the output step is done.
                   EnterInjection(oHome, Function(f) f.rbInstantaneousInjection)
                   Assert.True(oHome.cb4.Visible AndAlso oHome.btnPlume.Enabled AndAlso oHome.btnResult.Enabled)
                   Assert.False(oHome.btnOk.Enabled)

                   ' 2 picks Yes with a cross area twice the default plume size.
                   EnterPlume(oHome, 2)
                   Assert.True(oHome.cb5.Visible)
                   EnterOutput(oHome, Function(f) f.rbFirstDays)
                   Assert.True(oHome.cb6.Visible AndAlso oHome.btnOk.Enabled)
                   ' No message box opened anywhere in the sequence.
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub FlushingLeavesWidePlumeDisabledAndOnlyTheFirstTimeReference()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   EnterAquiferGeometryTransport(oHome, Positive)
                   ' In flushing mode, Results is enabled but Wide Plume is not.
                   EnterInjection(oHome, Function(f) f.rbFlushingMode)
                   Assert.True(oHome.cb4.Visible AndAlso oHome.btnResult.Enabled)
                   Assert.False(oHome.btnPlume.Enabled)
                   oHome.btnResult.PerformClick()
                   ' With flushing, only the first time reference can be chosen, and it comes
                   ' preselected.
                   Assert.False(oHome.oOutPut.rbSecond.Enabled)
                   Assert.True(oHome.oOutPut.rbFirst.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub StepsShowTheValuesTheyCompute()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   oHome.btnAqui.PerformClick()
                   ' These aquifer values differ from the ones Steps enters (porosity 0.4 instead
                   ' of 0.3), so the derived figures below differ from the run tests.
                   Enter(oHome.oAqui, oHome.oAqui.tbDischarge, "0.1")
                   Enter(oHome.oAqui, oHome.oAqui.tbPorosity, "0.4")
                   Enter(oHome.oAqui, oHome.oAqui.tbDensity, "1.6")
                   oHome.oAqui.btComplete.PerformClick()

                   oHome.btnGeo.PerformClick()
                   Enter(oHome.oGeo, oHome.oGeo.tblong, "5")
                   Enter(oHome.oGeo, oHome.oGeo.tbShort, "2")
                   ' The ratio updates as soon as both semiaxes validate: 5 / 2 = 2.5, shown with
                   ' four decimals.
                   Assert.Equal("a/b ratio: 2.5000", oHome.oGeo.lbRatio.Text)
                   oHome.oGeo.cbRatio.SelectedItem = "10"
                   oHome.oGeo.btComplete.PerformClick()

                   oHome.btnTrans.PerformClick()
                   Dim oTrans As TransportMechanisms = oHome.oTrans
                   Enter(oTrans, oTrans.tbAhydra, "5")
                   Enter(oTrans, oTrans.tbBHydra, "50")
                   ' 5 / 50 = 0.1, shown with five decimals.
                   Assert.Equal("K/Khb Ratio: 0.10000", oTrans.lbAdvecRatio.Text)
                   oTrans.cbVariance.SelectedItem = "4"
                   Assert.EndsWith("which is here: 0.19", oTrans.lblComparison.Text)
                   Enter(oTrans, oTrans.tbDiff, "0.0015")
                   ' (0.1 × 0.75 × 5) / (0.4 × 0.0015)
                   Assert.Equal("      Peclet Number: 625.00000", oTrans.lbDiffRatio.Text)
                   ' A zero diffusion coefficient is displayed as Infinity instead of being
                   ' refused.
                   Enter(oTrans, oTrans.tbDiff, "0")
                   Assert.EndsWith("Peclet Number: Infinity", oTrans.lbDiffRatio.Text)
                   Enter(oTrans, oTrans.tbSop, "0.5")
                   Enter(oTrans, oTrans.tbBackSop, "0.25")
                   ' R = 1 + ρ Kd / n = 1 + 1.6 × 0.5 / 0.4 = 3, and likewise Rb = 1 + 1.6 × 0.25
                   ' / 0.4 = 2.
                   Assert.EndsWith("(R): 3.0000", oTrans.lbRi.Text)
                   Assert.EndsWith("(Rb): 2.0000", oTrans.lbRb.Text)
                   ' 3 / 2 = 1.5.
                   Assert.Equal("R/Rb ratio: 1.5000", oTrans.lbSopRatio.Text)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub GeometryKeepsTheRatioInStepWithBothSemiaxesAndRefusesAShortOneAboveTheLong()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   ' Enabling the button directly skips the aquifer step, so the geometry form can
                   ' be tested alone.
                   oHome.btnGeo.Enabled = True
                   oHome.btnGeo.PerformClick()
                   Dim oGeo As GeologicalStructure = oHome.oGeo
                   Enter(oGeo, oGeo.tblong, "5")
                   Enter(oGeo, oGeo.tbShort, "2")
                   oGeo.tblong.Text = "4"
                   ' Only this box's own validation runs, as when the user leaves it; the ratio
                   ' follows the new long semiaxis: 4 / 2 = 2.
                   Raise(oGeo.tblong, "OnValidating", New ComponentModel.CancelEventArgs())
                   Assert.Equal("a/b ratio: 2.0000", oGeo.lbRatio.Text)
                   Assert.Empty(Ui.Messages)

                   oGeo.tblong.Text = "1"
                   Raise(oGeo.tblong, "OnValidating", New ComponentModel.CancelEventArgs())
                   ' A long semiaxis of 1 now falls below the short one of 2, so the short box is
                   ' marked yellow and exactly one message appears.
                   Assert.Equal(Color.Yellow, oGeo.tbShort.BackColor)
                   Assert.Single(Ui.Messages)
                   Assert.StartsWith("Inclusion's short semiaxis value is invalid.", Ui.Messages(0))

                   oGeo.tblong.Text = "4"
                   Raise(oGeo.tblong, "OnValidating", New ComponentModel.CancelEventArgs())
                   ' After the long semiaxis goes back to 4, a short value of 8 entered with the
                   ' Enter key is refused: the stored short semiaxis stays 2 and the ratio stays 4
                   ' / 2.
                   oGeo.tbShort.Text = "8"
                   Raise(oGeo.tbShort, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal(2D, oGeo.oShortIncln)
                   Assert.Equal("a/b ratio: 2.0000", oGeo.lbRatio.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CompleteRefusesMissingOrInvalidRequiredInput()
        Ui.Run(Sub()
                   Dim oHome As HomeForm = OpenMainMenu()
                   oHome.btnAqui.PerformClick()
                   Dim oAqui As AquiferGeneralData = oHome.oAqui
                   Enter(oAqui, oAqui.tbDischarge, "0.1")
                   Enter(oAqui, oAqui.tbDensity, "1.6")
                   ' A negative porosity is flagged at once; emptying the box afterwards leaves a
                   ' required value missing when Complete is pressed.
                   Enter(oAqui, oAqui.tbPorosity, "-0.3")
                   Assert.Equal(Color.Yellow, oAqui.tbPorosity.BackColor)
                   Enter(oAqui, oAqui.tbPorosity, "")
                   oAqui.btComplete.PerformClick()
                   Assert.Equal({"The entry was invalid, and must be positive.", "Please enter all the required values."}, Ui.Messages)
                   Assert.True(oAqui.Visible)
                   ' A refused Complete leaves the form open, the step unticked and the next step
                   ' disabled.
                   Assert.False(oHome.cb1.Visible OrElse oHome.btnGeo.Enabled)

                   Ui.Messages.Clear()
                   oHome.btnInject.Enabled = True
                   oHome.btnInject.PerformClick()
                   ' The first Complete has no mode chosen; the second has the continuous mode
                   ' chosen but no duration.
                   oHome.oInject.btComplete.PerformClick()
                   oHome.oInject.rbContinuousInjection.Checked = True
                   oHome.oInject.btComplete.PerformClick()
                   Assert.Equal({"Please select an injection mode.", "Please enter a positive duration of the injection."}, Ui.Messages)
                   Assert.False(oHome.cb4.Visible)

                   ' A distance replaced by an invalid one is not kept.
                   Ui.Messages.Clear()
                   oHome.btnResult.Enabled = True
                   oHome.btnResult.PerformClick()
                   Dim oOutPut As OutPut = oHome.oOutPut
                   oOutPut.rbSecond.Checked = True
                   oOutPut.rbSecondDays.Checked = True
                   Enter(oOutPut, oOutPut.tbDistance, "30")
                   ' Replacing 30 with -5 gives the first message; Complete then finds no valid
                   ' distance.
                   Enter(oOutPut, oOutPut.tbDistance, "-5")
                   oOutPut.btComplete.PerformClick()
                   Assert.Equal({"Distance value must be positive.", "Please enter a valid value for distance."}, Ui.Messages)
                   Assert.False(oHome.cb6.Visible)
               End Sub)
    End Sub

End Class
