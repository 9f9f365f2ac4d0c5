''' <summary>
''' Collects one of four mutually exclusive output choices into public Boolean flags, plus a
''' percentage for the cleanup-goal choice, and hands them off by raising OutPutComplete. Each radio
''' button's Validated handler sets its own flag, clears the other three, unchecks the other
''' buttons, and enables the percentage combo box only for cleanup. The combo box handler turns the
''' selected text into the Decimal oPercent. The Complete button checks that a choice exists and
''' that cleanup has a nonzero percentage, then raises the event, hides this form and shows
''' HomeForm, so listeners read the fields while they still hold the user's choices.
''' </summary>
Public Class OutputFormat

    ''' <summary>
    ''' The four flags are written only by the radio handlers below, each of which leaves at most
    ''' one of them True.
    ''' </summary>
    Public oCleanUp As Boolean = False
    Public oTravel As Boolean = False
    Public oTravelCum As Boolean = False
    Public oStats As Boolean = False
    ''' <summary>
    ''' Zero means no percentage was picked, and the Complete check relies on that because every
    ''' mapped item is nonzero; switching to another option does not reset it.
    ''' </summary>
    Public oPercent As Decimal = 0
    Public Event OutPutComplete()


    Private Sub btnComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComplete.Click
        ' With no flag set, nothing is raised and the form stays open.
        If oCleanUp = False And oTravel = False And oTravelCum = False And oStats = False Then
            MessageBox.Show("Please Select an option.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A percentage is required only for cleanup; for example, cleanup chosen with the combo
        ' box untouched leaves oPercent at 0 and stops here.
        If oCleanUp = True AndAlso oPercent = 0 Then
            MessageBox.Show("Please Select a percentage", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The event is raised before the form hides, so handlers see the current field values.
        RaiseEvent OutPutComplete()
        Me.Visible = False
        HomeForm.Show()
    End Sub

    ''' <summary>
    ''' Validated fires only after focus leaves the button and validation passes, not when the check
    ''' changes, so the flags update only once focus moves elsewhere.
    ''' </summary>
    Private Sub rbCleanupGoal_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCleanupGoal.Validated
        If rbCleanupGoal.Checked = True Then
            oCleanUp = True
            oTravel = False
            oTravelCum = False
            oStats = False
            rbTravelTime.Checked = False
            rbTravelTimeCum.Checked = False
            rbStats.Checked = False
            ' Only this handler enables the combo box; the other three disable it again.
            cbPercent.Enabled = True
        End If
    End Sub

    Private Sub rbTravelTime_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTravelTime.Validated
        If rbTravelTime.Checked = True Then
            oCleanUp = False
            oTravel = True
            oTravelCum = False
            oStats = False
            rbCleanupGoal.Checked = False
            rbTravelTimeCum.Checked = False
            rbStats.Checked = False
            cbPercent.Enabled = False
        End If
    End Sub

    Private Sub rbTravelTimeCum_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTravelTimeCum.Validated
        If rbTravelTimeCum.Checked = True Then
            oCleanUp = False
            oTravel = False
            oTravelCum = True
            oStats = False
            rbCleanupGoal.Checked = False
            rbTravelTime.Checked = False
            rbStats.Checked = False
            cbPercent.Enabled = False
        End If
    End Sub

    Private Sub rbStats_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbStats.Validated
        If rbStats.Checked = True Then
            oCleanUp = False
            oTravel = False
            oTravelCum = False
            oStats = True
            rbCleanupGoal.Checked = False
            rbTravelTime.Checked = False
            rbTravelTimeCum.Checked = False
            cbPercent.Enabled = False
        End If
    End Sub

    Private Sub OutputFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cbPercent.Enabled = False
    End Sub

    Private Sub cbPercent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPercent.SelectedIndexChanged
        ' SelectedItem is an Object, so the comparisons below are late-bound comparisons against
        ' the exact item text.
        Dim oPercentage As Object = cbPercent.SelectedItem
        ' Each listed text maps to its number, for example "99.5%" gives 99.5; any other text
        ' leaves oPercent at its previous value.
        If oPercentage = "80%" Then
            oPercent = 80.0
        ElseIf oPercentage = "82%" Then
            oPercent = 82.0
        ElseIf oPercentage = "84%" Then
            oPercent = 84.0
        ElseIf oPercentage = "86%" Then
            oPercent = 86.0
        ElseIf oPercentage = "88%" Then
            oPercent = 88.0
        ElseIf oPercentage = "90%" Then
            oPercent = 90.0
        ElseIf oPercentage = "91%" Then
            oPercent = 91.0
        ElseIf oPercentage = "92%" Then
            oPercent = 92.0
        ElseIf oPercentage = "93%" Then
            oPercent = 93.0
        ElseIf oPercentage = "94%" Then
            oPercent = 94.0
        ElseIf oPercentage = "95%" Then
            oPercent = 95.0
        ElseIf oPercentage = "96%" Then
            oPercent = 96.0
        ElseIf oPercentage = "97%" Then
            oPercent = 97.0
        ElseIf oPercentage = "98%" Then
            oPercent = 98.0
        ElseIf oPercentage = "99%" Then
            oPercent = 99.0
        ElseIf oPercentage = "99.5%" Then
            oPercent = 99.5D
        ElseIf oPercentage = "99.9%" Then
            oPercent = 99.9D
        ElseIf oPercentage = "99.95%" Then
            oPercent = 99.95D
        ElseIf oPercentage = "99.99%" Then
            oPercent = 99.99D
        ElseIf oPercentage = "99.995%" Then
            oPercent = 99.995D
        ElseIf oPercentage = "99.999%" Then
            oPercent = 99.999D
        End If
    End Sub

    ''' <summary>
    ''' A second Load handler, and both run on Load; this one unchecks every button but leaves the
    ''' flags and oPercent as they were.
    ''' </summary>
    Private Sub OutputFormat_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        rbCleanupGoal.Checked = False
        rbStats.Checked = False
        rbTravelTime.Checked = False
        rbTravelTimeCum.Checked = False

    End Sub
End Class
