''' <summary>
''' Lets the user pick one of two output modes (rbFirst or rbSecond), each with four option radio
''' buttons, and in the second mode a source-to-receptor distance. Switching mode runs PopOptions,
''' which enables one option group and unchecks and disables the other. tbDistance_Validating parses
''' the distance into oDistance. On btComplete, Assign copies every option's Checked state into the
''' public Boolean fields, and validation follows. Only a click that passes validation hides the
''' form, shows HomeForm and raises oOutputComplete, so listeners can then read the fields.
''' </summary>
Public Class OutPut

    Public oFirstVolume As Boolean 'Actual Volume passing through the control plane.
    Public oFirstYears As Boolean 'Actual Time passing through the control plane in Years.
    Public oFirstDays As Boolean 'Actual Time passing through the control plane in Days
    Public oFirstGW As Boolean

    Public oSecondVolume As Boolean 'Actual graph when the plume is actually at flushing satge (flushing water + contaminant)
    Public oSecondYears As Boolean 'Time elapsed since the flushing water is allowed to pass in 
    Public oSecondDays As Boolean
    Public oSecondGW As Boolean

    ''' <summary>
    ''' Never assigned in this class; it is read only by the distance check in btComplete_Click,
    ''' which requires the distance to exceed twice this value.
    ''' </summary>
    Public oLongInclusion As Decimal = 0
    Public oDistance As Decimal = 0 'Distance between Source to Receptor.
    Public oFlushingFlag As Boolean

    Private Sub PopOptions()

        ' Reads the current Checked state, so when both mode handlers fire on one switch the
        ' result is the same. If neither mode is checked, nothing changes.
        If rbFirst.Checked Then
            DisplayFirstOptions()

        ElseIf rbSecond.Checked Then
            DisplaySecondOptions()

        End If
    End Sub

    ''' <summary>
    ''' Selecting Volume by default means first mode always starts with a choice. The distance box
    ''' and oDistance are cleared so a value typed in second mode does not linger.
    ''' </summary>
    Private Sub DisplayFirstOptions()
        rbFirstDays.Enabled = True
        rbFirstVolume.Enabled = True
        rbFirstGW.Enabled = True
        rbFirstYears.Enabled = True
        rbFirstVolume.Checked = True

        tbDistance.Text = Nothing
        oDistance = Nothing

        ' Unchecking the second group keeps Assign from reporting second-mode options while first
        ' mode is active.
        rbSecondDays.Checked = False
        rbSecondVolume.Checked = False
        rbSecondYears.Checked = False

        rbSecondGW.Checked = False

        Label4.Enabled = False
        lb3.Enabled = False
        tbDistance.Enabled = False
        rbSecondDays.Enabled = False
        rbSecondGW.Enabled = False
        rbSecondVolume.Enabled = False
        rbSecondYears.Enabled = False

    End Sub

    ''' <summary>
    ''' No second option is checked by default, so the user must pick one or btComplete_Click shows
    ''' "Please Select an option."
    ''' </summary>
    Private Sub DisplaySecondOptions()
        rbFirstDays.Checked = False
        rbFirstVolume.Checked = False
        rbFirstYears.Checked = False
        rbFirstGW.Checked = False

        rbFirstDays.Enabled = False
        rbFirstVolume.Enabled = False
        rbFirstYears.Enabled = False
        rbFirstGW.Enabled = False

        Label4.Enabled = True
        lb3.Enabled = True
        tbDistance.Enabled = True

        rbSecondDays.Enabled = True
        rbSecondVolume.Enabled = True
        rbSecondYears.Enabled = True
        rbSecondGW.Enabled = True

    End Sub

    Private Sub rbFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirst.CheckedChanged
        PopOptions()
        ' Star1 is grey in first mode and coloured in second mode, the mode where the distance is
        ' used.
        Star1.ForeColor = Color.LightGray
    End Sub
    Private Sub rbSecond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSecond.CheckedChanged
        PopOptions()
        Star1.ForeColor = Color.FromArgb(192, 192, 0)

    End Sub


    ''' <summary>
    ''' Runs on Validating, when focus leaves the box. Zero, negative or non-numeric input shows a
    ''' message and, like empty input, resets oDistance to 0.
    ''' </summary>
    Private Sub tbDistance_Validating(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDistance.Validating
        ' Because the parameter is EventArgs rather than CancelEventArgs, the handler cannot
        ' cancel, so focus leaves the box even after an error.
        Dim dist As Decimal = 0
        If Not String.IsNullOrEmpty(tbDistance.Text) Then
            Try
                ' CDec parses using the current culture and throws on non-numeric or out-of-range
                ' text, which the Catch handles. For example, "12.5" stores 12.5, while "-3" shows
                ' the message, turns the box yellow and leaves 0.
                dist = CDec(tbDistance.Text)
                If dist > 0 Then
                    oDistance = dist
                    tbDistance.BackColor = Color.Empty
                Else
                    MessageBox.Show("Distance value must be positive.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbDistance.BackColor = Color.Yellow
                    ' Assigning Nothing to a Decimal gives 0, which btComplete_Click then rejects
                    ' as a distance whenever oLongInclusion is not negative.
                    oDistance = Nothing
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oDistance = Nothing
            End Try
        Else
            tbDistance.Text = Nothing
            oDistance = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies all eight option states, including those of the inactive group, which the mode
    ''' handlers keep unchecked.
    ''' </summary>
    Private Sub Assign()
        oFirstVolume = rbFirstVolume.Checked
        oFirstDays = rbFirstDays.Checked
        oFirstYears = rbFirstYears.Checked
        oFirstGW = rbFirstGW.Checked

        oSecondVolume = rbSecondVolume.Checked
        oSecondDays = rbSecondDays.Checked
        oSecondYears = rbSecondYears.Checked
        oSecondGW = rbSecondGW.Checked
    End Sub

    Private Sub btComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btComplete.Click

        ' Runs before validation, so the public fields reflect the current selection even when the
        ' click is then rejected.
        Assign()


        ' And (not AndAlso) evaluates all eight tests. The message appears only when no option in
        ' either group is checked.
        If rbFirstDays.Checked = False And rbFirstVolume.Checked = False And rbFirstYears.Checked = False And rbFirstGW.Checked = False And rbSecondGW.Checked = False And rbSecondDays.Checked = False And rbSecondVolume.Checked = False And rbSecondYears.Checked = False Then
            MessageBox.Show("Please Select an option.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If rbSecond.Checked Then
            ' The check is strict. For example, with oLongInclusion 5 the distance must exceed 10,
            ' so 10 is rejected and 10.01 passes.
            If oDistance <= (2 * oLongInclusion) Then
                MessageBox.Show("Please enter a valid value for distance.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' The form is hidden, not closed, so its public fields stay readable by handlers of
        ' oOutputComplete, which is raised after HomeForm is shown.
        Me.Visible = False
        HomeForm.Show()

        RaiseEvent oOutputComplete()

    End Sub

    ''' <summary>
    ''' This and the following empty handlers do nothing. Assign reads the radio buttons' Checked
    ''' state directly, not through their CheckedChanged events.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Star1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Star1.Click

    End Sub

    Private Sub rbSecondVolume_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSecondVolume.CheckedChanged

    End Sub

    Private Sub rbSecondYears_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSecondYears.CheckedChanged

    End Sub

    Private Sub rbSecondDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSecondDays.CheckedChanged

    End Sub

    Private Sub rbSecondGW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSecondGW.CheckedChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub rbFirstVolume_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstVolume.CheckedChanged

    End Sub

    Private Sub rbFirstYears_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstYears.CheckedChanged

    End Sub

    Private Sub rbFirstDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstDays.CheckedChanged

    End Sub

    Private Sub rbFirstGW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstGW.CheckedChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Empty; the distance is parsed only in tbDistance_Validating, not as the text changes.
    ''' </summary>
    Private Sub tbDistance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDistance.TextChanged

    End Sub


    Private Sub lb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb3.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Raised only from btComplete_Click, after both the option check and, in second mode, the
    ''' distance check have passed.
    ''' </summary>
    Public Event oOutputComplete()
End Class
