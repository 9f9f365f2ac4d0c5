''' <summary>
''' The injection mode, and for a continuous injection its duration in years; the caller reads the
''' public o* fields after InjectComplete is raised.
''' </summary>
Public Class InjectionModes
    Public oInstantaneousInjection As Boolean
    Public oFlushingMode As Boolean
    Public oContinuousInjection As Boolean
    Public oYear As Decimal = 0
    Public Event InjectComplete()

    Private Sub rbContinuousInjection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbContinuousInjection.CheckedChanged
        ' The duration is needed, and can be entered, only for a continuous injection.
        tbYear.Enabled = rbContinuousInjection.Checked
        lbYear.Enabled = rbContinuousInjection.Checked
        Star1.ForeColor = If(rbContinuousInjection.Checked, Color.FromArgb(192, 192, 0), Color.LightGray)
    End Sub

    Private Sub tbYear_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbYear.Validating
        oYear = AquiferGeneralData.PositiveEntry(tbYear, oYear)
    End Sub

    Private Sub btComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btComplete.Click
        If rbInstantaneousInjection.Checked = False And rbFlushingMode.Checked = False And rbContinuousInjection.Checked = False Then
            MessageBox.Show("Please select an injection mode.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If rbContinuousInjection.Checked And oYear <= 0 Then
            MessageBox.Show("Please enter a positive duration of the injection.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        oInstantaneousInjection = rbInstantaneousInjection.Checked
        oFlushingMode = rbFlushingMode.Checked
        oContinuousInjection = rbContinuousInjection.Checked

        ' The form is hidden, not closed, so its fields stay readable by the event handlers.
        Me.Visible = False
        HomeForm.Show()
        RaiseEvent InjectComplete()
    End Sub

End Class
