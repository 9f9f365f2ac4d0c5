' Runs a step-by-step modelling workflow from one main window. Six sub-forms are opened in turn
' from buttons, and each raises a completion event that enables the next button and shows a check
' mark. When the run button is pressed, values from those forms are combined into a scaling
' factor, an offset and a simulation number, and the results for that number are fetched. Those
' results are reshaped for the wide-plume answer, then scaled and shown as a line chart and a
' percentage table. resultFactor, resultSum, oTitle and SimulationNum are shared state written
' during that run and read by the charting, table and export code, so they must be set before
' Graph or PopulateGrid is called. Refresh disposes every sub-form and returns the buttons to the
' first step.
Option Explicit On
Imports System.IO
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Public Class HomeForm

    ''' <summary>
    ''' Each sub-form is held WithEvents so its completion and Disposed events reach the handlers
    ''' below; a disposed form is replaced by a new instance when its button is pressed again.
    ''' </summary>
    Public WithEvents oAqui As New AquiferGeneralData
    Public WithEvents oGeo As New GeologicalStructure
    Public WithEvents oTrans As New TransportMechanisms
    Public WithEvents oInject As New InjectionModes
    Public WithEvents oPlume As New WidePlume
    Public WithEvents oOutPut As New OutPut
    ''' <summary>
    ''' Kept from the latest run so the export buttons can write the same points and table rows that
    ''' were last displayed.
    ''' </summary>
    Public oGraphData As GraphData = Nothing
    Public oTableData As TableData = Nothing
    ''' <summary>
    ''' Copied from the wide-plume form when it completes; CheckCrossArea rejects a Yes run while it
    ''' is still 0.
    ''' </summary>
    Public oCArea As Decimal = 0
    ''' <summary>
    ''' Set by SimulationAction and passed to the plume form, the result fetchers and the exporters;
    ''' it is looked up again on each run.
    ''' </summary>
    Public SimulationNum As Integer = 0
    Private cbPore
    ''' <summary>
    ''' Factor and offset applied to every chart x value and table value as (value + resultSum) *
    ''' resultFactor; both are set by AssignFactorAndSum.
    ''' </summary>
    Private resultFactor As Decimal = 0
    Private resultSum As Decimal = 0
    ''' <summary>
    ''' Axis and column title chosen by AssignTitle from the selected output option; it is also
    ''' passed to both exports.
    ''' </summary>
    Private oTitle As String = String.Empty
    ''' <summary>
    ''' Raised from btnOk_Click after the sub-form values, the simulation number and the plume
    ''' statistics are refreshed, and before any results are fetched.
    ''' </summary>
    Public Event StatusCheck()


#Region "Button Commands"
    ''' <summary>
    ''' Reopens the existing form so entered values survive hiding, or makes a fresh one when
    ''' Refresh or closing the form has disposed it.
    ''' </summary>
    Private Sub btnAqui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAqui.Click
        If Not oAqui.IsDisposed Then
            oAqui.Show()
        Else
            oAqui = New AquiferGeneralData
            oAqui.Show()

        End If

    End Sub
    Private Sub btnGeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeo.Click
        If Not oGeo.IsDisposed Then
            oGeo.Show()
        Else
            oGeo = New GeologicalStructure
            oGeo.Show()
        End If
    End Sub
    ''' <summary>
    ''' Each time the transport form opens, it receives discharge, porosity and density from the
    ''' aquifer form, and the long semiaxis and ratio from the geology form, so it works on current
    ''' upstream values.
    ''' </summary>
    Private Sub btnTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans.Click
        If Not oTrans.IsDisposed Then
            oTrans.iSpecificDischarge = oAqui.oDischarge
            oTrans.iPorosity = oAqui.oPorosity
            oTrans.iBulkDensity = oAqui.oDensity
            oTrans.iInclusionLongSemiaxis = oGeo.oLongIncln
            oTrans.oABRatio = oGeo.oSelectedRatio
            ' An existing form must redraw with the new inputs; a new form is instead flagged
            ' dirty after it is shown.
            oTrans.RefreshCurrentForm()
            oTrans.Show()

        Else
            oTrans = New TransportMechanisms
            oTrans.iSpecificDischarge = oAqui.oDischarge
            oTrans.iPorosity = oAqui.oPorosity
            oTrans.iBulkDensity = oAqui.oDensity
            oTrans.iInclusionLongSemiaxis = oGeo.oLongIncln
            oTrans.oABRatio = oGeo.oSelectedRatio
            oTrans.Show()
            oTrans.isDirtyBit = True
        End If
    End Sub
    Private Sub btnInject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInject.Click
        If Not oInject.IsDisposed Then
            oInject.Show()
        Else
            oInject = New InjectionModes
            oInject.Show()
        End If
    End Sub
    ''' <summary>
    ''' SimulationAction runs first because SetPluming needs the current SimulationNum; the wait
    ''' cursor covers only that lookup.
    ''' </summary>
    Private Sub btnPlume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlume.Click
        If Not oPlume.IsDisposed Then
            Me.Cursor = Cursors.WaitCursor
            SimulationAction()
            Me.Cursor = Cursors.Default
            oPlume.SetPluming(oInject.oInstantaneousInjection, _
                          oInject.oFlushingMode, _
                            oInject.oContinuousInjection, _
                            SimulationNum, _
                            oGeo.oLongIncln)
            oPlume.PreSet()
            oPlume.Show()
        Else
            oPlume = New WidePlume
            Me.Cursor = Cursors.WaitCursor
            SimulationAction()
            Me.Cursor = Cursors.Default
            oPlume.SetPluming(oInject.oInstantaneousInjection, _
                          oInject.oFlushingMode, _
                            oInject.oContinuousInjection, _
                            SimulationNum, _
                            oGeo.oLongIncln)
            oPlume.PreSet()
            oPlume.Show()

        End If
    End Sub
    ''' <summary>
    ''' Prepares the output-format form for the chosen injection mode. Flushing allows only the
    ''' first option group, and instantaneous or continuous injection enables the second group too.
    ''' </summary>
    Private Sub btnResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResult.Click
        If Not oOutPut.IsDisposed Then

            oOutPut.oLongInclusion = oGeo.oLongIncln
            If oInject.oFlushingMode = True Then
                oOutPut.rbFirst.Checked = True
                oOutPut.rbSecond.Enabled = False
                oOutPut.Label3.Enabled = False
                oOutPut.lb3.Enabled = False
            End If

            If oInject.oInstantaneousInjection = True Or oInject.oContinuousInjection = True Then
                oOutPut.rbSecond.Enabled = True
                oOutPut.Label3.Enabled = True
                oOutPut.lb3.Enabled = True

            End If

            ' Falls back to the first group only when nothing is chosen, so an earlier choice on a
            ' reused form is kept.
            If oOutPut.rbFirst.Checked = False And oOutPut.rbSecond.Checked = False Then
                oOutPut.rbFirst.Checked = True
                oOutPut.rbSecond.Enabled = True
                oOutPut.Label3.Enabled = True
                oOutPut.lb3.Enabled = True
            End If

            oOutPut.Show()

        Else
            ' A new form has no earlier choice, so the first group is selected in both branches
            ' and only flushing mode locks out the second group.
            oOutPut = New OutPut
            oOutPut.oLongInclusion = oGeo.oLongIncln
            If oInject.oFlushingMode = True Then
                oOutPut.rbFirst.Checked = True
                oOutPut.rbSecond.Enabled = False
                oOutPut.Label3.Enabled = False
                oOutPut.lb3.Enabled = False
            Else
                oOutPut.rbFirst.Checked = True
                oOutPut.rbSecond.Enabled = True
                oOutPut.Label3.Enabled = True
                oOutPut.lb3.Enabled = True
            End If

            oOutPut.Show()

        End If
    End Sub
#End Region

#Region "CheckBox Commands"
    ''' <summary>
    ''' Each completion handler enables the next step's button and shows its check mark; the steps
    ''' unlock in the order aquifer, geology, transport, injection.
    ''' </summary>
    Private Sub AquiComplete_Handler() Handles oAqui.AquComplete
        btnGeo.Enabled = True
        cb1.Visible = True
        cb1.Checked = True
    End Sub

    Private Sub GeoComplete_Handler() Handles oGeo.GeoComplete
        btnTrans.Enabled = True
        cb2.Visible = True
        cb2.Checked = True
    End Sub
    Private Sub Trans_Handler() Handles oTrans.TransComplete
        btnInject.Enabled = True
        cb3.Visible = True
        cb3.Checked = True
    End Sub
    Private Sub Inject_Handler() Handles oInject.InjectComplete
        cb4.Visible = True
        cb4.Checked = True

        ' Flushing mode skips the wide-plume step. The ratio is fixed at 1 and No is pre-selected,
        ' so btnOk_Click takes the NoAction path, and any second-group output choice is moved to
        ' the first group.
        If oInject.oFlushingMode = True Then
            btnPlume.Enabled = False
            oPlume.resultRatio = 1
            oPlume.rbNo.Checked = True
            btnResult.Enabled = True
            PreSetOutPut()

        Else
            btnPlume.Enabled = True
            btnResult.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Applies when flushing mode is chosen after the output form already has a second-group unit
    ''' selected. That unit is moved to the matching first-group option, so a second-group days
    ''' choice becomes rbFirstDays. In every other case nothing changes.
    ''' </summary>
    Private Sub PreSetOutPut()
        Dim selectedInputValue As String = String.Empty
        'if outputformat is alredy visible
        If oInject.oFlushingMode = True AndAlso Not oOutPut.IsDisposed AndAlso Not oOutPut Is Nothing AndAlso oOutPut.rbSecond.Checked Then
            ' assign selected value
            If oOutPut.rbSecondDays.Checked = True Then
                selectedInputValue = "days"
            ElseIf oOutPut.rbSecondVolume.Checked = True Then
                selectedInputValue = "volume"
            ElseIf oOutPut.rbSecondYears.Checked = True Then
                selectedInputValue = "years"
            End If
            ' reset second output
            oOutPut.rbFirst.Checked = True
            'set value to PreDefinedFields of first output
            If selectedInputValue = "days" Then
                oOutPut.rbFirstDays.Checked = True
            ElseIf selectedInputValue = "years" Then
                oOutPut.rbFirstYears.Checked = True
            ElseIf selectedInputValue = "volume" Then
                oOutPut.rbFirstVolume.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the cross-sectional area entered on the plume form so CheckCrossArea can test it
    ''' before a Yes run.
    ''' </summary>
    Private Sub Plume_Handler() Handles oPlume.oPlumeComplete
        cb5.Visible = True
        cb5.Checked = True
        oCArea = oPlume.oCrossArea
        btnResult.Enabled = True
    End Sub

    ''' <summary>
    ''' Output format is the last step; the run button is enabled only after it completes.
    ''' </summary>
    Private Sub OutPut_Handler() Handles oOutPut.oOutputComplete
        cb6.Visible = True
        cb6.Checked = True
        btnOk.Enabled = True
    End Sub
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Converts the result x axis into the selected unit. Pore-volume options give 1; time and
    ''' groundwater options give 0.75 * porosity * long semiaxis * oRb / discharge. For years the
    ''' discharge is first multiplied by 365. E.g. porosity 0.3, semiaxis 2, oRb 1.5 and discharge
    ''' 0.1 give 6.75 for days and 0.675 / 36.5 ≈ 0.0185 for years. Returns 0 when no option is set,
    ''' when the semiaxis is not positive, or when the arithmetic throws; AssignFactorAndSum treats
    ''' 0 as invalid.
    ''' </summary>
    Public Function GetOutPutFactor() As Decimal
        Dim factor As Decimal = 0

        Try
            ' The first pore-volume option returns 1 before the semiaxis is checked, so it does
            ' not depend on geology input.
            If oOutPut.oFirstVolume = True Then
                factor = 1
            Else
                If oGeo.oLongIncln > 0 Then

                    If oOutPut.oFirstDays Then
                        ' A zero discharge makes the Double quotient infinite or NaN, and
                        ' converting that to Decimal throws into the Catch below.
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge, Double), Decimal)

                    ElseIf oOutPut.oFirstYears Then
                        ' Dividing by discharge * 365S (a Short literal) makes each years result
                        ' 1/365 of the matching days result.
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge * 365S, Double), Decimal)

                    ElseIf oOutPut.oFirstGW Then
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge, Double), Decimal)

                    ElseIf oOutPut.oSecondVolume Then
                        factor = 1

                    ElseIf oOutPut.oSecondDays Then
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge, Double), Decimal)

                    ElseIf oOutPut.oSecondYears Then
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge * 365S, Double), Decimal)

                    ElseIf oOutPut.oSecondGW = True Then
                        factor = CType((3 / 4) * CType(oAqui.oPorosity, Double) * CType(oGeo.oLongIncln, Double) * CType(oTrans.oRb, Double) / CType(oAqui.oDischarge, Double), Decimal)

                    End If
                Else
                    MessageBox.Show(String.Format("Please validate the entered input values."), "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception

            MessageBox.Show(String.Format("Please validate the entered input values."), "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return factor
    End Function

    ''' <summary>
    ''' Offset added to raw x values before scaling. First-group options use 0, and second-group
    ''' options use distance / (0.75 * long semiaxis); e.g. distance 3 and semiaxis 2 give 2. The
    ''' offset is also 0 when no option is selected or an exception occurs.
    ''' </summary>
    Public Function GetOutPutSum() As Decimal
        Dim dTop As Decimal = 0

        Try
            Dim distance As Decimal = oOutPut.oDistance

            If oOutPut.oFirstVolume Then
                dTop = 0

            ElseIf oOutPut.oFirstDays Then
                dTop = 0

            ElseIf oOutPut.oFirstYears Then
                dTop = 0

            ElseIf oOutPut.oFirstGW Then
                dTop = 0

            ElseIf oOutPut.oSecondVolume Then
                ' A zero semiaxis makes this Double quotient infinite, and its conversion to
                ' Decimal throws into the Catch.
                dTop = CType(distance / ((3 / 4) * CType(oGeo.oLongIncln, Double)), Decimal)

            ElseIf oOutPut.oSecondDays Then

                dTop = CType(distance / ((3 / 4) * CType(oGeo.oLongIncln, Double)), Decimal)

            ElseIf oOutPut.oSecondYears Then
                dTop = CType(distance / ((3 / 4) * CType(oGeo.oLongIncln, Double)), Decimal)

            ElseIf oOutPut.oSecondGW Then
                dTop = CType(distance / ((3 / 4) * CType(oGeo.oLongIncln, Double)), Decimal)
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("Please validate the entered input values."), "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return dTop
    End Function

    ''' <summary>
    ''' Builds the lookup object from transport, geology and injection choices, and stores the
    ''' simulation number that FetchSimulationNum returns. In continuous mode the sixth argument is
    ''' forced to True; otherwise it follows the instantaneous radio button.
    ''' </summary>
    Public Sub SimulationAction()
        Dim oSimulationObj As SimulationObj
        If oInject.oContinuousInjection Then
            oSimulationObj = New SimulationObj( _
                                oTrans.oVariance, _
                                oGeo.oSelectedRatio, _
                                oTrans.oAdvSelectedRatio, _
                                oTrans.oDiffSelectedRatio, _
                               oTrans.oSopSelectedRatio, _
                               True, _
                                oInject.rbFlushingMode.Checked)

        Else
            oSimulationObj = New SimulationObj( _
                                         oTrans.oVariance, _
                                         oGeo.oSelectedRatio, _
                                         oTrans.oAdvSelectedRatio, _
                                         oTrans.oDiffSelectedRatio, _
                                        oTrans.oSopSelectedRatio, _
                                        oInject.rbInstantaneousInjection.Checked, _
                                         oInject.rbFlushingMode.Checked)

        End If
        Dim oFetchSimulationNum As New FetchSimulationNum(oSimulationObj)
        SimulationNum = oFetchSimulationNum.Action()
    End Sub

    ''' <summary>
    ''' Passes whenever oCArea is not 0; otherwise shows an error and returns False.
    ''' </summary>
    Private Function CheckCrossArea() As Boolean
        Dim validated As Boolean = False
        If oCArea = 0 Then
            MessageBox.Show(String.Format("Please enter a value for cross-sectional area of the wider plume."), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            validated = True
        End If
        Return validated
    End Function

    ''' <summary>
    ''' Computes resultFactor first and resultSum only when the factor is nonzero, so a zero factor
    ''' leaves the sum from the previous run unchanged and returns False.
    ''' </summary>
    Private Function AssignFactorAndSum() As Boolean
        Dim validated As Boolean = True
        resultFactor = GetOutPutFactor()
        If resultFactor = 0 Then
            validated = False
        End If
        If validated Then
            resultSum = GetOutPutSum()
        End If
        Return validated
    End Function

    ''' <summary>
    ''' Takes the title from the first checked option in this fixed order; with none checked, the
    ''' previous title stays.
    ''' </summary>
    Private Sub AssignTitle()
        If oOutPut.rbFirstDays.Checked Then            'days
            oTitle = "Additional Time (Days)"
        ElseIf oOutPut.rbFirstYears.Checked Then   'years
            oTitle = "Additional Time (Years)"
        ElseIf oOutPut.rbFirstVolume.Checked Then  'pore volume
            oTitle = "Additional Pore Volume Counts (Dimensionless)"
        ElseIf oOutPut.rbFirstGW.Checked Then
            oTitle = "Additional Groundwater Volume Passing Through the middle of Inclusion (m³)"
        ElseIf oOutPut.rbSecondDays.Checked Then      ' no wide plume - days
            oTitle = "Time (Days)"
        ElseIf oOutPut.rbSecondVolume.Checked Then  'no wide plume - pore volume
            oTitle = "Pore Volume Counts (Dimensionless)"
        ElseIf oOutPut.rbSecondYears.Checked Then     'years
            oTitle = "Time (Years)"
        ElseIf oOutPut.rbSecondGW.Checked Then
            oTitle = "Groundwater Volume Passing Through the middle of Inclusion (m³)"
        End If

    End Sub

    ''' <summary>
    ''' Unless first-group pore volume is selected, recomputes oRb on the transport form as 1 + Kdb
    ''' * density / porosity; e.g. Kdb 0.5, density 1.6 and porosity 0.4 give 3. It must run before
    ''' GetOutPutFactor, which reads oRb. Returns False after a message if Kdb is negative or
    ''' density or porosity is not positive.
    ''' </summary>
    Public Function UpdateSubFormValues() As Boolean
        Dim validated As Boolean = True
        If oOutPut.rbFirstVolume.Checked = False Then
            Dim oRb As Decimal = 0
            If oTrans.oKdb >= 0 AndAlso oAqui.oDensity > 0 AndAlso oAqui.oPorosity > 0 Then
                oRb = 1 + ((oTrans.oKdb * oAqui.oDensity) / (oAqui.oPorosity))
                oTrans.oRb = oRb
            Else
                validated = False
                MessageBox.Show(String.Format("Please validate the entered input values."), "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Return validated
    End Function
    ''' <summary>
    ''' Only a Yes answer re-runs the plume preset and statistics with the fresh simulation number
    ''' and semiaxis.
    ''' </summary>
    Public Sub UpdateWidePlume()
        If oPlume.rbYes.Checked Then
            oPlume.PreSetAction(SimulationNum, oGeo.oLongIncln)
            oPlume.StatsAction()

        End If
    End Sub

    ''' <summary>
    ''' Runs one calculation. UpdateSubFormValues comes first so oRb is current, and AndAlso skips
    ''' the factor when it fails. The title, simulation number and plume statistics are then
    ''' refreshed, and any continuous-injection run executes before results are fetched. A Yes plume
    ''' answer also requires a nonzero cross-sectional area.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        If UpdateSubFormValues() AndAlso AssignFactorAndSum() Then
            AssignTitle()
            SimulationAction()
            UpdateWidePlume()
            RaiseEvent StatusCheck()

            If oPlume.rbYes.Checked Then
                If CheckCrossArea() Then
                    ContinuousCheckExecution()
                    YesAction()
                End If
            Else
                ContinuousCheckExecution()
                NoAction()
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only continuous injection starts this run. Earlier result files are cleared first, then a
    ''' ContinuousInjection is built from year, simulation number, discharge, porosity, semiaxis,
    ''' oRb and ratio, and executed.
    ''' </summary>
    Private Sub ContinuousCheckExecution()
        If oInject.oContinuousInjection = True Then
            Dim oContinuousInjection As New ContinuousInjection( _
                               oInject.oYear, _
                               SimulationNum, _
                               oAqui.oDischarge, _
                               oAqui.oPorosity, _
                               oGeo.oLongIncln, _
                                oTrans.oRb, _
                                oTrans.oSopSelectedRatio _
                                )
            ' clean files
            CleanExecutedFiles()
            oContinuousInjection.Execute()
        End If
    End Sub
    ''' <summary>
    ''' Remove contents from continuousInjection results folder if exists.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CleanExecutedFiles()
        ' Every path is built from the current directory, so the ContinuousInjection folder and
        ' its CleanMe.bat must sit directly under it.
        Dim curDir As String = Directory.GetCurrentDirectory
        ' The batch file is started with ContinuousInjection as the working directory, and Shell
        ' waits for it, so it cannot remove a new run's files. Going back through
        ' ContinuousInjection\.. restores the directory, so the next GetCurrentDirectory call gives
        ' the same base path.
        ChDir(String.Format("{0}\{1}", curDir, "ContinuousInjection"))
        Dim bat As String = String.Format("{0}\{1}\{2}.bat", curDir, "ContinuousInjection", "CleanMe")
        Shell(bat, AppWinStyle.MinimizedFocus, True)
        ' back
        ChDir(String.Format("{0}\{1}\{2}", curDir, "ContinuousInjection", ".."))
    End Sub
    ''' <summary>
    ''' Shapes fetched results for the wide-plume case. The plume ratio scales every y value and
    ''' percentage, and points at x = 0 are added so the curve steps by 1 - ratio. Nothing is drawn
    ''' when the semiaxis is not positive or the ratio exceeds 1.
    ''' </summary>
    Public Sub YesAction()
        Dim oOutPutObj As New OutPutObj(SimulationNum)
        Dim oFetchOutPut As FetchOutPut
        Dim resultRatio As Decimal = 0
        If oGeo.oLongIncln > 0 Then
            resultRatio = oPlume.resultRatio
        Else
            MessageBox.Show("Inclusion long semiaxis must be a positive value.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' validate resulting ratio
        If resultRatio > 1 Then
            ' A ratio above 1 ends here with no message and leaves the previous chart and table in
            ' place.
            Exit Sub
        Else
            ' The continuous fetch is used only for continuous injection, which matches the run
            ' started in ContinuousCheckExecution.
            oFetchOutPut = New FetchOutPut(oOutPutObj)

            If oInject.oContinuousInjection Then
                oFetchOutPut.ActionContinuous()
            Else
                oFetchOutPut.Action()
            End If

            ' apply dimension to result
            'make sure first point over the axis
            If oFetchOutPut.xCords.Count = 0 Then
                ' Nothing was found: Graph and PopulateGrid below say so.
            ElseIf oFetchOutPut.xCords(0) >= 0 Then
                'y values apply the following formula: (1 - ratio) + (coord for y * ratio)
                For i = 0 To oFetchOutPut.yCords.Count - 1
                    ' With ratio 0.6, y 0.5 becomes 0.4 + 0.3 = 0.7, so every scaled value lies
                    ' between 1 - ratio and 1.
                    oFetchOutPut.yCords.Item(i) = (1 - resultRatio) + (oFetchOutPut.yCords.Item(i)) * resultRatio
                Next
                For i = 0 To oFetchOutPut.oPercentsColumn.Count - 1
                    oFetchOutPut.oPercentsColumn.Item(i) = ((1 - (resultRatio)) + (CType(oFetchOutPut.oPercentsColumn.Item(i), Decimal) * resultRatio))
                Next
                ' Prepends (0, 0) and (0, 1 - ratio), e.g. (0, 0.4) for ratio 0.6, so the line
                ' rises vertically at the axis before the scaled points.
                oFetchOutPut.xCords.Insert(0, 0)
                oFetchOutPut.yCords.Insert(0, 0)
                oFetchOutPut.xCords.Insert(1, 0)
                oFetchOutPut.yCords.Insert(1, (1 - resultRatio))
                'make sure last point is below the axis
            ElseIf oFetchOutPut.xCords(oFetchOutPut.xCords.Count - 1) <= 0 Then
                For i = 0 To oFetchOutPut.yCords.Count - 1
                    ' All points are at or left of x = 0, so y is scaled by the ratio alone; e.g.
                    ' 0.5 becomes 0.3 for ratio 0.6.
                    oFetchOutPut.yCords.Item(i) = oFetchOutPut.yCords.Item(i) * resultRatio
                Next
                For i = 0 To oFetchOutPut.oPercentsColumn.Count - 1
                    oFetchOutPut.oPercentsColumn.Item(i) = (CType(oFetchOutPut.oPercentsColumn.Item(i), Decimal) * resultRatio)
                Next
                ' Appends a point at x = 0 with the last scaled y, then (0, 1), which closes the
                ' vertical jump to 1 at the axis.
                oFetchOutPut.xCords.Add(0)
                oFetchOutPut.yCords.Add(oFetchOutPut.yCords(oFetchOutPut.yCords.Count - 1))
                oFetchOutPut.xCords.Add(0)
                oFetchOutPut.yCords.Add(1)
            ElseIf oFetchOutPut.xCords(0) < 0 And oFetchOutPut.xCords(oFetchOutPut.xCords.Count - 1) > 0 Then
                ' Points straddle x = 0, and index becomes the first point with positive x.
                ' Because the first x is negative, index is at least 1, so index - 1 below is
                ' valid.
                Dim index As Integer = 0
                For i = 0 To oFetchOutPut.xCords.Count - 1
                    ' find out where the entering points are
                    If oFetchOutPut.xCords(i) > 0 Then
                        index = i
                        Exit For   'leaving the loop
                    End If
                Next
                For i = 0 To oFetchOutPut.xCords.Count - 1
                    'y values above the axis apply the following formula: (1 - ratio) + (coord for y * ratio)
                    If oFetchOutPut.xCords(i) < 0 Then
                        ' Left points are scaled by the ratio alone, right points are lifted by 1
                        ' - ratio, and points exactly at x = 0 keep their y.
                        oFetchOutPut.yCords.Item(i) = oFetchOutPut.yCords.Item(i) * resultRatio
                    ElseIf oFetchOutPut.xCords(i) > 0 Then
                        oFetchOutPut.yCords.Item(i) = (1 - resultRatio) + (oFetchOutPut.yCords.Item(i)) * resultRatio
                    End If
                Next
                ' Table rows whose oPercentValues entry is not positive are dropped. Removal runs
                ' from the highest index down so the indices still to be removed stay valid.
                Dim toBeRemoved As New List(Of Integer)
                For i = 0 To oFetchOutPut.oPercentsColumn.Count - 1
                    ' we should not alter values within y axis
                    If oFetchOutPut.oPercentValues.Item(i) > 0 Then
                        oFetchOutPut.oPercentsColumn.Item(i) = ((1 - (resultRatio)) + (CType(oFetchOutPut.oPercentsColumn.Item(i), Decimal) * resultRatio))
                    Else
                        toBeRemoved.Add(i)
                    End If
                Next
                For i = toBeRemoved.Count - 1 To 0 Step -1
                    oFetchOutPut.oPercentsColumn.RemoveAt(toBeRemoved.Item(i))
                    oFetchOutPut.oPercentValues.RemoveAt(toBeRemoved.Item(i))
                Next
                ' Inserts two points at x = 0 before the first positive one. The first repeats the
                ' last left y and the second adds 1 - ratio to it, giving the vertical step; e.g.
                ' last left y 0.3 with ratio 0.6 gives (0, 0.3) then (0, 0.7).
                oFetchOutPut.xCords.Insert(index, 0)
                oFetchOutPut.yCords.Insert(index, oFetchOutPut.yCords(index - 1))
                oFetchOutPut.xCords.Insert(index + 1, 0)
                oFetchOutPut.yCords.Insert(index + 1, oFetchOutPut.yCords(index) + (1 - resultRatio))
            End If
            ' Graph and GetPercentDataTable rescale xCords and the values list in place after
            ' these holders are built.
            oGraphData = New GraphData(oFetchOutPut.xCords, oFetchOutPut.yCords)
            oTableData = New TableData(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)
            Graph(oFetchOutPut.xCords, oFetchOutPut.yCords)
            PopulateGrid(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)

            chGraph.Visible = True
            dgResults.Visible = True
            btnExportGraph.Visible = True
            btnExportDataTable.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Chooses the fetch that matches the injection mode; no plume-ratio shaping is applied on this
    ''' path.
    ''' </summary>
    Public Sub NoAction()

        If oInject.oContinuousInjection Then
            NoActionContinuous()
        Else
            NoActionNorm()
        End If

    End Sub
    ''' <summary>
    ''' Without a wide plume, the fetched points go straight to the chart and table; only the unit
    ''' scaling inside Graph and GetPercentDataTable is applied.
    ''' </summary>
    Public Sub NoActionNorm()
        Dim oOutPutObj As New OutPutObj(SimulationNum)
        Dim oFetchOutPut As New FetchOutPut(oOutPutObj)
        oFetchOutPut.Action()
        oGraphData = New GraphData(oFetchOutPut.xCords, oFetchOutPut.yCords)
        oTableData = New TableData(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)
        Graph(oFetchOutPut.xCords, oFetchOutPut.yCords)
        PopulateGrid(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)

        chGraph.Visible = True
        dgResults.Visible = True
        btnExportGraph.Visible = True
        btnExportDataTable.Visible = True
    End Sub

    ''' <summary>
    ''' Same as NoActionNorm, but results are read through the continuous fetch.
    ''' </summary>
    Public Sub NoActionContinuous()
        Dim oOutPutObj As New OutPutObj(SimulationNum)
        Dim oFetchOutPut As New FetchOutPut(oOutPutObj)
        oFetchOutPut.ActionContinuous()
        oGraphData = New GraphData(oFetchOutPut.xCords, oFetchOutPut.yCords)
        oTableData = New TableData(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)
        Graph(oFetchOutPut.xCords, oFetchOutPut.yCords)
        PopulateGrid(oFetchOutPut.oPercentsColumn, oFetchOutPut.oPercentValues)

        chGraph.Visible = True
        dgResults.Visible = True
        btnExportGraph.Visible = True
        btnExportDataTable.Visible = True
    End Sub
    ''' <summary>
    ''' Exports the points kept from the last run under the current title; this button is shown only
    ''' after a run has set oGraphData.
    ''' </summary>
    Private Sub btnExportGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportGraph.Click
        Dim oOutPutObj As New OutPutObj(SimulationNum)
        Dim oFetchOutPut As New FetchOutPut(oOutPutObj)
        oFetchOutPut.ExportMassFluxCumEnd(oGraphData.xCords, oGraphData.yCords, oTitle)
    End Sub

    ''' <summary>
    ''' Exports the table columns kept from the last run under the current title.
    ''' </summary>
    Private Sub btnExportDataTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportDataTable.Click
        Dim oOutPutObj As New OutPutObj(SimulationNum)
        Dim oFetchOutPut As New FetchOutPut(oOutPutObj)
        oFetchOutPut.ExportMassFluxFractionsEnd(oTableData.oPercentsColumn, oTableData.oPercentValues, oTitle)
    End Sub

    ''' <summary>
    ''' Computes the groundwater flux through the inclusion, used to turn scaled values into
    ''' groundwater volume. For ratio 1 the inner flux is q * (1 - g) with g = (1 - a) / (1 + a /
    ''' 2); e.g. a = 4 gives g = -1 and flux 2q. Other ratios feed a and q through a shape term
    ''' built from the short semiaxis, the PopulateComparison value and an arctangent.
    ''' </summary>
    Public Function GetInclusionFlux() As Decimal
        Dim oOutPutFlux As Decimal = 0
        Dim ogFlux As Decimal = 0
        Dim gInput As Decimal
        Dim iSpecDischarge As Decimal = oAqui.oDischarge
        Dim longSemiaxis As Decimal = oGeo.oLongIncln
        ' The ratio is held as an Integer, so the short semiaxis is the long semiaxis divided by
        ' that whole number; a ratio of 0 raises a division error in both branches.
        Dim iABRatio As Integer = oGeo.oSelectedRatio
        Dim advRatio As Decimal = oTrans.oAdvSelectedRatio
        Dim kvbKhbRatio As Decimal = oTrans.PopulateComparison()
        If iABRatio = 1 Then
            gInput = (1 - advRatio) / (1 + (advRatio / 2))
            ogFlux = iSpecDischarge * (1 - gInput)
        Else
            Dim shortSemiaxis As Decimal = longSemiaxis / iABRatio
            Dim rValue As Decimal = CType(shortSemiaxis * Math.Sqrt(CType(1 / kvbKhbRatio, Double)), Decimal)
            Dim rowBar As Decimal = CType(Math.Sqrt(CType((longSemiaxis * longSemiaxis - rValue * rValue) / (longSemiaxis * longSemiaxis), Double)), Decimal)
            Dim eta As Decimal = CType(Math.Sqrt(CType((rValue * rValue) / (longSemiaxis * longSemiaxis - rValue * rValue), Double)), Decimal)
            Dim zBar As Decimal = CType(Math.Sqrt(CType(1 - rowBar * rowBar, Double)) / CType(2 * rowBar * rowBar * rowBar, Double), Decimal)
            Dim gW As Decimal = CType(zBar * (Math.Atan(CType(1 / (eta), Double)) - CType(((eta) / ((eta * eta + 1))), Double)), Decimal)
            ogFlux = (advRatio * iSpecDischarge) / (1 + gW * (advRatio - 1))
        End If
        ' pi * L² / ratio equals pi * L * short semiaxis; e.g. L = 2 and ratio 2 give 2 * pi times
        ' the flux.
        oOutPutFlux = CType(ogFlux * Math.PI * longSemiaxis * longSemiaxis / iABRatio, Decimal)
        Return oOutPutFlux
    End Function
    ''' <summary>
    ''' Scales the x values in place, builds a two-column table, sizes the axes and binds the
    ''' series. An empty list shows an error and leaves the chart unchanged.
    ''' </summary>
    Public Sub Graph(ByVal xCords As List(Of Decimal), ByVal yCords As List(Of Decimal))
        If xCords.Count <= 0 Or yCords.Count <= 0 Then
            MessageBox.Show(String.Format("System was either unable to locate the simulation number or retrieve data"), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'xCords and yCords contains the values to be plotted.

        Dim flux As Decimal = GetInclusionFlux()
        Dim i As Integer
        For i = 0 To xCords.Count - 1
            ' E.g. raw x 1 with offset 2 and factor 6.75 becomes 20.25, which is then multiplied
            ' by the inclusion flux for groundwater options.
            xCords(i) = (xCords(i) + resultSum) * resultFactor
            If oOutPut.oFirstGW = True OrElse oOutPut.oSecondGW = True Then
                xCords(i) = xCords(i) * flux
            End If
        Next i

        Dim table As New DataTable
        table.Columns.Add("x", GetType(Decimal))
        table.Columns.Add("y", GetType(Decimal))

        Dim r As Integer

        For r = 0 To xCords.Count - 1
            table.Rows.Add(xCords(r), yCords(r))
        Next

        ' chart code begin
        Dim xMax As Integer = CType(xCords(0), Integer)
        ' xMax holds the first point and xMin the last; the larger magnitude of the two picks the
        ' tick interval. CType to Integer rounds to the nearest whole number.
        Dim xMin As Integer = CType(xCords(xCords.Count - 1), Integer)
        Dim yMin As Integer = 0
        Dim yMax As Integer = 1
        Dim _xInterval As Integer
        Dim xAbsoluteMax As Integer = 0

        If Math.Abs(xMax) > Math.Abs(xMin) Then
            xAbsoluteMax = Math.Abs(xMax)
        Else
            xAbsoluteMax = Math.Abs(xMin)
        End If

        _xInterval = GetXInterval(xAbsoluteMax)
        ' A negative last point puts the right edge at 0; otherwise it becomes the next whole
        ' interval above. E.g. first -37 and last 254 give interval 100; the right edge is (3 + 1)
        ' * 100 = 400, since 2.54 rounds to 3, and the left edge is -100, since 0.37 rounds to 0.
        If xMin < 0 Then
            xMin = 0
        Else
            xMin = (CType(xMin / _xInterval, Integer) + 1) * _xInterval
        End If

        If xMax > 0 Then
            xMax = 0
        Else
            xMax = (CType(Math.Abs(xMax) / _xInterval, Integer) + 1) * _xInterval * -1
        End If

        ' add point to get the curve closed
        table.Rows.Add(xMin, 1)

        ' The left edge held in xMax becomes the axis minimum and the right edge held in xMin the
        ' maximum; y always spans 0 to 1 in steps of 0.1.
        With chGraph.ChartAreas.Item(0)
            .AxisX.Interval = _xInterval
            .AxisX.Minimum = xMax
            .AxisX.Maximum = xMin
            .AxisY.Minimum = yMin
            .AxisY.Maximum = yMax
            .AxisY.Interval = 0.1
            .AxisX.Title = oTitle
            .AxisY.Title = "Mass Fraction"
        End With


        With chGraph.Series.Item(0)
            .Points.DataBind(table.DefaultView, "x", "y", Nothing)
            .ChartType = SeriesChartType.Line
            .BorderWidth = 4
        End With
        lbGraph.Visible = True
    End Sub


    ''' <summary>
    ''' Shows the percentage table; empty lists show an error and leave the grid as it was.
    ''' </summary>
    Public Sub PopulateGrid(ByVal Percents As List(Of String), ByVal Values As List(Of Decimal))
        If Percents.Count <= 0 Or Values.Count <= 0 Then
            MessageBox.Show(String.Format("System was either unable to locate the simulation number or retrieve data."), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim table As DataTable
        table = GetPercentDataTable(Percents, Values)

        If table Is Nothing Then
            Exit Sub
        Else
            dgResults.DataSource = table
            lbGrid.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Rescales each value in place the same way as the chart x values, rounded to at most seven
    ''' decimals, and pairs it with its percentage. Percent strings are read as fractions and
    ''' multiplied by 100, so 0.25 becomes 25%; with a Yes plume they are also rounded to five
    ''' decimals. A factor that is not positive shows an error and returns a table with no columns.
    ''' </summary>
    Private Function GetPercentDataTable(ByVal Percents As List(Of String), ByVal Values As List(Of Decimal)) As DataTable
        Dim returningTable As New DataTable
        If resultFactor > 0 Then
            ' validate conditions
            Dim x As Integer
            Dim flux As Decimal = GetInclusionFlux()
            For x = 0 To Values.Count - 1
                Values(x) = CType(Format((Values(x) + resultSum) * resultFactor, "0.#######"), Decimal)
                If oOutPut.oFirstGW = True OrElse oOutPut.oSecondGW = True Then
                    Values(x) = CType(Format(Values(x) * flux, "0.#######"), Decimal)
                End If

            Next x
        Else
            MessageBox.Show(String.Format("Please enter the input values correctly."), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return returningTable
        End If

        returningTable.Columns.Add("Mass Fraction", GetType(String))
        returningTable.Columns.Add(oTitle, GetType(Decimal))

        Dim y As Integer

        If oPlume.rbNo.Checked Then
            'convert control from normal to % of total outflux
            Dim PercentConvert As Decimal
            For y = 0 To Percents.Count - 1
                PercentConvert = CType(CType(Percents.Item(y), Double) * 100, Decimal)
                returningTable.Rows.Add(String.Format("{0}{1}", PercentConvert, "%"), Values.Item(y))
            Next
        Else
            Dim j As Integer
            Dim PercentConvert As Decimal
            For j = 0 To Percents.Count - 1
                PercentConvert = CType(Format(CType(Percents.Item(j), Double) * 100, "#.#####"), Decimal)
                returningTable.Rows.Add(String.Format("{0}{1}", PercentConvert, "%"), Values.Item(j))
            Next
        End If
        Return returningTable
    End Function
    ''' <summary>
    ''' Picks a power-of-ten tick step from the largest x magnitude: up to 10 gives 1, up to 100
    ''' gives 10, and so on, capped at 1,000,000. E.g. 254 gives 100 and 0 gives 1.
    ''' </summary>
    Private Function GetXInterval(ByVal Value As Integer) As Integer
        Dim result As Integer = 0
        Select Case Value
            Case Is <= 10
                result = 1
            Case Is <= 100
                result = 10
            Case Is <= 1000
                result = 100
            Case Is <= 10000
                result = 1000
            Case Is <= 100000
                result = 10000
            Case Is <= 1000000
                result = 100000
            Case Is > 1000000
                result = 1000000
        End Select
        Return result
    End Function
#End Region

#Region "Form"
    Private Sub HomeForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        ' ConsentForm, the application's main form, is only hidden; closing it ends the program.
        ConsentForm.Close()

    End Sub

    ''' <summary>
    ''' On load only the first step is available; the later buttons and every check mark wait for
    ''' completion events.
    ''' </summary>
    Private Sub HomeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized

        lbGraph.Visible = False
        lbGrid.Visible = False
        btnAqui.Enabled = True
        btnGeo.Enabled = False
        btnTrans.Enabled = False
        btnInject.Enabled = False
        btnPlume.Enabled = False
        btnResult.Enabled = False
        btnOk.Enabled = False
        cb1.Visible = False
        cb2.Visible = False
        cb3.Visible = False
        cb4.Visible = False
        cb5.Visible = False
        cb6.Visible = False


    End Sub

    ''' <summary>
    ''' Starts over: clears the continuous-injection result files, hides the results and check
    ''' marks, and returns the buttons to their load state.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        CleanExecutedFiles()
        cb1.Visible = False
        cb2.Visible = False
        cb3.Visible = False
        cb4.Visible = False
        cb5.Visible = False
        cb6.Visible = False

        lbGraph.Visible = False
        lbGrid.Visible = False
        btnExportDataTable.Visible = False
        btnExportGraph.Visible = False
        chGraph.Visible = False
        dgResults.Visible = False

        btnAqui.Enabled = True
        btnGeo.Enabled = False
        btnTrans.Enabled = False
        btnInject.Enabled = False
        btnPlume.Enabled = False
        btnResult.Enabled = False
        btnOk.Enabled = False


        ' Disposing the sub-forms raises their Disposed handlers, which hide the check marks. The
        ' button handlers then create new forms because IsDisposed is True. The wide plume alone is
        ' made anew below, since Run reads its answer (No until Yes is chosen) even when its step is
        ' skipped. Exceptions from Dispose are ignored, and the controls above are already reset.
        Try
            oAqui.Dispose()
            oGeo.Dispose()
            oTrans.Dispose()
            oInject.Dispose()
            oPlume.Dispose()
            oOutPut.Dispose()
        Catch ex As Exception

        End Try
        oPlume = New WidePlume

    End Sub

    ''' <summary>
    ''' Each Disposed handler hides and clears the mark for its step, so a closed or reset form no
    ''' longer shows as done.
    ''' </summary>
    Private Sub oAqui_Disposed(sender As Object, e As System.EventArgs) Handles oAqui.Disposed
        cb1.Visible = False
        cb1.Checked = False
    End Sub
    Private Sub oGeo_Disposed(sender As Object, e As System.EventArgs) Handles oGeo.Disposed
        cb2.Visible = False
        cb2.Checked = False
    End Sub
    Private Sub oTrans_Disposed(sender As Object, e As System.EventArgs) Handles oTrans.Disposed
        cb3.Visible = False
        cb3.Checked = False
    End Sub
    Private Sub oInject_Disposed(sender As Object, e As System.EventArgs) Handles oInject.Disposed
        cb4.Visible = False
        cb4.Checked = False
    End Sub
    Private Sub oPlume_Disposed(sender As Object, e As System.EventArgs) Handles oPlume.Disposed
        cb5.Visible = False
        cb5.Checked = False
    End Sub
    Private Sub oOutPut_Disposed(sender As Object, e As System.EventArgs) Handles oOutPut.Disposed
        cb6.Visible = False
        cb6.Checked = False
    End Sub


#End Region

    ''' <summary>
    ''' Sets the mark back to checked on every change, so clicking it cannot clear it; the Disposed
    ''' handlers hide it instead.
    ''' </summary>
    Private Sub cb1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb1.CheckedChanged
        cb1.Checked = True
    End Sub

    Private Sub cb2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb2.CheckedChanged
        cb2.Checked = True
    End Sub

    Private Sub cb3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb3.CheckedChanged
        cb3.Checked = True
    End Sub

    Private Sub cb4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb4.CheckedChanged
        cb4.Checked = True
    End Sub

    Private Sub cb5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb5.CheckedChanged
        cb5.Checked = True
    End Sub

    Private Sub cb6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb6.CheckedChanged
        cb6.Checked = True
    End Sub

    Private Sub lbHelp_Click(sender As System.Object, e As System.EventArgs) Handles lbHelp.Click
    End Sub
End Class
