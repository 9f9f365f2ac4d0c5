''' <summary>
''' Gates the program behind a disclaimer: after load the OK button stays disabled until the Agree
''' radio button is checked, and pressing OK then shows HomeForm and hides this form. The two
''' radio-button handlers share one rule, so whichever button changes, OK is enabled when Agree is
''' checked and disabled when Disagree is. Cancel disposes the form without showing HomeForm. A
''' second Load handler fills the disclaimer label.
''' </summary>
Public Class ConsentForm



    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If btnRBAgree.Checked = True Then
            btnOk.Enabled = True
            HomeForm.Show()
            ' Hidden rather than disposed, so this form's instance stays alive while HomeForm is
            ' shown.
            Me.Visible = False
        ElseIf btnRBDisagree.Checked = True Then
            btnOk.Enabled = False
            ' Disposing closes the form without showing HomeForm, the same as Cancel.
            Me.Dispose()
        End If
    End Sub


    Private Sub ConsentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' OK starts disabled, and only the CheckedChanged handlers below enable it once Agree is
        ' checked.
        btnOk.Enabled = False
    End Sub

    Private Sub btnRBAgree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRBAgree.CheckedChanged
        ' If neither radio button is checked, both branches are skipped and OK keeps its current
        ' state.
        If btnRBAgree.Checked = True Then
            btnOk.Enabled = True
        ElseIf btnRBDisagree.Checked = True Then
            btnOk.Enabled = False
        End If

    End Sub

    Private Sub btnRBDisagree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRBDisagree.CheckedChanged
        If btnRBAgree.Checked = True Then
            btnOk.Enabled = True
        ElseIf btnRBDisagree.Checked = True Then
            btnOk.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' The label auto-sizes and does not wrap, so the vbCrLf breaks set the line layout.
    ''' </summary>
    Private Sub ConsentForm_LoadDisclaimer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lbDisclaimer.Text = "SITI (Single Inclusion Transport Interface) package (software and all the documentations) is presented on as-is" & vbCrLf &
                           "basis without guaranty or warranty of any kind. Neither Example State Institute, nor any of the" & vbCrLf &
                           "authors and contributors to the SITI package accepts any legal liability or responsibility for the accuracy," & vbCrLf &
                           "completeness, or usefulness of any information, apparatus, product, or process disclosed. The SITI package has" & vbCrLf &
                           "not been endorsed by Strategic Environmental Research and Development Program (SERDP) or any other governmental" & vbCrLf &
                           "agencies. Implementation of the SITI and interpretation of the SITI results are the sole responsibility of the user." & vbCrLf &
                           "Please report your problems and comments to:  support@institute.example"
    End Sub

    Private Sub lbDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDisclaimer.Click

    End Sub
End Class
