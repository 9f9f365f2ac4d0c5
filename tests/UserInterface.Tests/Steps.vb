''' <summary>
''' The user's steps from the Disclaimer through the six input forms, on the program's own forms.
''' </summary>
Public Module Steps

    ''' <summary>
    ''' A sample run's menu choices (see README): a/b, K/Kb, Peclet number, R/Rb.
    ''' </summary>
    Public Class Sample
        Public Ratio As String = "1"
        Public Advection As String
        Public Peclet As String
        Public Sorption As String
    End Class

    Public ReadOnly Positive As New Sample With {.Advection = "0.01", .Peclet = "1000", .Sorption = "5"}      ' run 96, x >= 0
    Public ReadOnly Crossing As New Sample With {.Advection = "0.1", .Peclet = "100", .Sorption = "1"}       ' run 130
    Public ReadOnly Negative As New Sample With {.Advection = "10", .Peclet = "10000", .Sorption = "1"}      ' run 228, x <= 0
    Public ReadOnly NoResults As New Sample With {.Advection = "1.0", .Peclet = "Infinity", .Sorption = "5"}

    ''' <summary>
    ''' Disposes whatever an earlier test left, shown or hidden, and shows a new Disclaimer.
    ''' </summary>
    Public Function ShowDisclaimer() As ConsentForm
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            oForm.Dispose()
        Next
        UserInterface.My.MyProject.Forms.HomeForm.Dispose()
        UserInterface.My.MyProject.Forms.ConsentForm.Dispose()
        Ui.Messages.Clear()
        Dim oConsent As ConsentForm = UserInterface.My.MyProject.Forms.ConsentForm
        oConsent.Show()
        Return oConsent
    End Function

    ''' <summary>
    ''' The Disclaimer, I Agree and OK.
    ''' </summary>
    Public Function OpenMainMenu() As HomeForm
        Dim oConsent As ConsentForm = ShowDisclaimer()
        oConsent.btnRBAgree.Checked = True
        oConsent.btnOk.PerformClick()
        Return UserInterface.My.MyProject.Forms.HomeForm
    End Function

    Public Sub Enter(ByVal oForm As Form, ByVal oBox As TextBox, ByVal text As String)
        oBox.Text = text
        oForm.ValidateChildren()
    End Sub

    ''' <summary>
    ''' Raises one box's own event, as a user does who presses a key in it (OnKeyDown) or leaves
    ''' it (OnValidating), where Enter validates every box of the form.
    ''' </summary>
    Public Sub Raise(ByVal oBox As TextBox, ByVal method As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oBox, {args})
    End Sub

    ''' <summary>
    ''' q 0.1 m/d, n 0.3, ρ 1.6, a 2 m, b 2 m, K 0.5 and Khb 50 m/d, Deff 0.0005 m²/d, Kd 0.5 and
    ''' Kdb 0 mL/gr, σ² 2 and the sample's menu choices.
    ''' </summary>
    Public Sub EnterAquiferGeometryTransport(ByVal oHome As HomeForm, ByVal oSample As Sample)
        oHome.btnAqui.PerformClick()
        Enter(oHome.oAqui, oHome.oAqui.tbDischarge, "0.1")
        Enter(oHome.oAqui, oHome.oAqui.tbPorosity, "0.3")
        Enter(oHome.oAqui, oHome.oAqui.tbDensity, "1.6")
        oHome.oAqui.btComplete.PerformClick()

        oHome.btnGeo.PerformClick()
        Enter(oHome.oGeo, oHome.oGeo.tblong, "2")
        Enter(oHome.oGeo, oHome.oGeo.tbShort, "2")
        oHome.oGeo.cbRatio.SelectedItem = oSample.Ratio
        oHome.oGeo.btComplete.PerformClick()

        oHome.btnTrans.PerformClick()
        Dim oTrans As TransportMechanisms = oHome.oTrans
        Enter(oTrans, oTrans.tbAhydra, "0.5")
        Enter(oTrans, oTrans.tbBHydra, "50")
        oTrans.cbVariance.SelectedItem = "2"
        oTrans.cbAdv.SelectedItem = oSample.Advection
        Enter(oTrans, oTrans.tbDiff, "0.0005")
        oTrans.cbDiff.SelectedItem = oSample.Peclet
        Enter(oTrans, oTrans.tbSop, "0.5")
        Enter(oTrans, oTrans.tbBackSop, "0")
        oTrans.cbSop.SelectedItem = oSample.Sorption
        oTrans.btComplete.PerformClick()
    End Sub

    Public Sub EnterInjection(ByVal oHome As HomeForm, ByVal mode As Func(Of InjectionModes, RadioButton), Optional ByVal years As String = "")
        oHome.btnInject.PerformClick()
        mode(oHome.oInject).Checked = True
        If years <> "" Then Enter(oHome.oInject, oHome.oInject.tbYear, years)
        oHome.oInject.btComplete.PerformClick()
    End Sub

    ''' <summary>
    ''' Wide Plume: No, or Yes with the area given as a multiple of the default plume size.
    ''' </summary>
    Public Sub EnterPlume(ByVal oHome As HomeForm, ByVal timesDefault As Decimal)
        oHome.btnPlume.PerformClick()
        Dim oPlume As WidePlume = oHome.oPlume
        If timesDefault = 0 Then
            oPlume.rbNo.Checked = True
        Else
            oPlume.rbYes.Checked = True
            Enter(oPlume, oPlume.tbCrossArea, (oPlume.oAdvectionWake * timesDefault).ToString())
            oPlume.btnDilution.PerformClick()
        End If
        oPlume.btComplete.PerformClick()
    End Sub

    Public Sub EnterOutput(ByVal oHome As HomeForm, ByVal unit As Func(Of OutPut, RadioButton), Optional ByVal distance As String = "")
        oHome.btnResult.PerformClick()
        Dim oOutPut As OutPut = oHome.oOutPut
        If distance <> "" Then
            oOutPut.rbSecond.Checked = True
            Enter(oOutPut, oOutPut.tbDistance, distance)
        End If
        unit(oOutPut).Checked = True
        oOutPut.btComplete.PerformClick()
    End Sub

    ''' <summary>
    ''' The steps for an instantaneous run of the sample, then Run.
    ''' </summary>
    Public Function RunSample(ByVal oSample As Sample, ByVal unit As Func(Of OutPut, RadioButton), Optional ByVal timesDefault As Decimal = 0, Optional ByVal distance As String = "") As HomeForm
        Dim oHome As HomeForm = OpenMainMenu()
        EnterAquiferGeometryTransport(oHome, oSample)
        EnterInjection(oHome, Function(f) f.rbInstantaneousInjection)
        ' The Wide Plume step is optional; a user who wants none may leave it out.
        If timesDefault > 0 Then EnterPlume(oHome, timesDefault)
        EnterOutput(oHome, unit, distance)
        oHome.btnOk.PerformClick()
        Return oHome
    End Function

    ''' <summary>
    ''' The tailing table's rows as (mass fraction text, value).
    ''' </summary>
    Public Function TableRows(ByVal oHome As HomeForm) As List(Of Tuple(Of String, Decimal))
        Dim table As DataTable = CType(CType(oHome.Controls("dgResults"), DataGridView).DataSource, DataTable)
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) Tuple.Create(CStr(r(0)), CDec(r(1)))).ToList()
    End Function

End Module
