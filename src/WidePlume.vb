' Collects an optional cross-sectional area for a plume run, compares it with a default plume size
' computed from fetched simulation statistics, and reports their ratio. SetPluming stores the run
' settings, then PreSet fetches the statistics, computes oAdvectionWake and sets the controls from
' the Yes/No choice. With Yes, the area typed into tbCrossArea is parsed on Validating,
' btnDilution computes resultRatio, and only a positive ratio enables btComplete; any text edit
' disables it again. btComplete hides the form, shows HomeForm and raises oPlumeComplete so a
' listener can read the public fields.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class WidePlume

    ''' <summary>
    ''' Raised last in btComplete_Click, after the form is hidden, so handlers see the fields as
    ''' they stand when the form closes.
    ''' </summary>
    Public Event oPlumeComplete()

    Public oCrossArea As Decimal
    Public oAdvectionWake As Decimal
    Public bInstantaneous As Boolean
    Public bFlushing As Boolean
    Public bContinuous As Boolean
    ''' <summary>
    ''' Wake divided by area; stays 0 until StatsAction succeeds, and keeps its previous value if a
    ''' later division fails.
    ''' </summary>
    Public resultRatio As Decimal = 0
    Public oSimulation As Integer = 0
    Public oLongInclusion As Decimal
    Public resultStats As New OutPutObj

    ''' <summary>
    ''' Only stores values; PreSet reads oSimulation and oLongInclusion, so this must run before
    ''' PreSet.
    ''' </summary>
    Public Sub SetPluming(ByVal Instantaneous As Boolean, ByVal Flushing As Boolean, ByVal Continuous As Boolean, ByVal SimulationNum As Integer, ByVal LongInclusion As Decimal)

        bInstantaneous = Instantaneous
        bFlushing = Flushing
        bContinuous = Continuous
        oLongInclusion = LongInclusion
        oSimulation = SimulationNum

    End Sub

    Private Sub tbCrossArea_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbCrossArea.TextChanged
        ' Any edit invalidates the last computed fraction, so completing again needs another
        ' btnDilution click.
        btComplete.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. oCrossArea is reset to 0 first, so empty, non-numeric or
    ''' non-positive text always leaves it at 0.
    ''' </summary>
    Private Sub tbCrossArea_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCrossArea.Validating
        Dim val As Decimal = 0
        oCrossArea = 0
        If Not String.IsNullOrEmpty(tbCrossArea.Text) Then
            Try
                val = CDec(tbCrossArea.Text)
                If val > 0 Then
                    oCrossArea = val
                    tbCrossArea.BackColor = Nothing
                Else
                    MessageBox.Show("Invalid cross-sectional value entered.", "Invalid Entry", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbCrossArea.BackColor = Color.Yellow
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btComplete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btComplete.Click
        If rbYes.Checked Then
            ' The area must be at least the default plume size; since a failed parse leaves
            ' oCrossArea at 0, this check fails whenever the default size is positive.
            If (oCrossArea < oAdvectionWake) Or (tbCrossArea.Text Is Nothing) Or (tbCrossArea.Text = "") Then
                MessageBox.Show("Please input a positive value for cross-sectional area, bigger than plume default size", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Me.Visible = False
        HomeForm.Show()

        RaiseEvent oPlumeComplete()
    End Sub
    Private Sub rbYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbYes.CheckedChanged
        Star1.ForeColor = Color.FromArgb(192, 192, 0)
        SetYesNo()
    End Sub

    Private Sub rbNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNo.CheckedChanged
        Star1.ForeColor = Color.LightGray
        SetYesNo()
    End Sub

    Public Function StatsAction() As Decimal
        Try
            ' Decimal division by zero throws, which the catch reports; for example, wake 2 and
            ' area 8 give 0.25000000.
            resultRatio = oAdvectionWake / oCrossArea

        Catch ex As Exception
            MessageBox.Show("Fraction can not be calculated. Please correct the input data", _
                                  "Exception!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        lbDilution.Visible = True
        lbDilution.Text = String.Format("{0} {1}", "Fraction of the plume crosses the inclusion: ", Format(resultRatio, "0.00000000"))
        ' A fraction above 1 only warns; the value is still shown and returned.
        If resultRatio > 1 Then
            MessageBox.Show(String.Format("Fraction is greater than 1. Please increase size of the plume."), "Error!",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return resultRatio
    End Function

    Public Sub SetYesNo()
        ' Yes enables the area controls but leaves btComplete unchanged until a fraction is
        ' computed; No enables btComplete directly. With neither checked, nothing changes.
        If rbYes.Checked Then
            lb2.Enabled = True
            lb3.Enabled = True
            tbCrossArea.Enabled = True
            lbDilution.Enabled = True
            btnDilution.Enabled = True
        ElseIf rbNo.Checked Then
            btComplete.Enabled = True
            lb2.Enabled = False
            lb3.Enabled = False
            tbCrossArea.Enabled = False
            lbDilution.Enabled = False
            btnDilution.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same formula as PreSet but takes its inputs from the arguments, which are not
    ''' stored, and updates no labels or controls.
    ''' </summary>
    Public Sub PreSetAction(ByVal SimulationNum As Integer, ByVal LongInclusion As Decimal)

        resultStats = New OutPutObj(SimulationNum)
        Dim fetch As New FetchOutPut(resultStats)
        resultStats = fetch.GetStats()
        ' Default plume size is or2·π·or4·or5·L²/or3; for example, or2, or3, or4 and or5 all 1
        ' with L 2 give 4π ≈ 12.56637061.
        oAdvectionWake = (resultStats.or2 * Math.PI * resultStats.or4 * resultStats.or5 * LongInclusion * LongInclusion) / resultStats.or3
    End Sub

    Private Sub FetchValues()
        resultStats = New OutPutObj(oSimulation)
        Dim fetch As New FetchOutPut(resultStats)
        resultStats = fetch.GetStats()
    End Sub

    Public Sub PreSet()
        FetchValues()
        ' Uses the same formula as PreSetAction, with oLongInclusion from SetPluming and
        ' statistics from FetchValues.
        oAdvectionWake = (resultStats.or2 * Math.PI * resultStats.or4 * resultStats.or5 * oLongInclusion * oLongInclusion) / resultStats.or3
        lbPlumeLine.Text = String.Format("{0}{1}", "     The plume default size is: ", Format(oAdvectionWake, "0.00000000"))
        SetYesNo()
    End Sub

    Private Sub btnDilution_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDilution.Click
        If oCrossArea > 0 Then
            StatsAction()
            ' Only a positive fraction enables completion; a fraction above 1 still passes after
            ' StatsAction's warning.
            If resultRatio > 0 Then
                btComplete.Enabled = True
            Else
                MessageBox.Show(String.Format("Fraction can not be 0."), "Error!",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                btComplete.Enabled = False
            End If

        ElseIf (oCrossArea < oAdvectionWake) Or (tbCrossArea.Text Is Nothing) Or (tbCrossArea.Text = "") Then
            MessageBox.Show(String.Format("Please enter a positive value for cross-sectional area, bigger than plume default size"),
                            "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btComplete.Enabled = False
        End If
    End Sub

    Private Sub Star1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Star1.Click

    End Sub

    Private Sub lb3_Click(sender As System.Object, e As System.EventArgs) Handles lb3.Click

    End Sub

End Class
