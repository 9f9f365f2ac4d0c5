''' <summary>
''' Collects an inclusion's long and short semiaxes from two text boxes, checks them and shows their
''' ratio, then hands control back once a ratio is picked from the drop-down. Each entry is parsed
''' as Decimal when its box validates, and the short box is also read when Enter is pressed.
''' Accepted values are kept in public fields alongside the ratio and the drop-down choice. The long
''' value has to come first, because a short value is accepted only when it is positive and no
''' larger than the stored long one. Completing hides the form, shows HomeForm and raises
''' GeoComplete.
''' </summary>
Public Class GeologicalStructure
    Public oLongIncln As Decimal = 0
    Public oShortIncln As Decimal = 0
    ''' <summary>
    ''' Stays 0 until both semiaxes have been accepted; for example, 3 and 2 give 1.5, shown as
    ''' 1.5000.
    ''' </summary>
    Public oRatio As Decimal = 0
    Public oSelectedRatio As Integer = 0
    Public Event GeoComplete()

    ' The Following validate test entries
    Private Sub tblong_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblong.Validating
        Dim testvalue As Decimal = 0

        If Not String.IsNullOrEmpty(tblong.Text) Then
            Try
                ' Text that cannot be converted lands in the Catch, which leaves the stored value
                ' and the box colour unchanged.
                testvalue = CDec(tblong.Text)
                If testvalue > 0 Then
                    oLongIncln = testvalue
                    ' Color.Empty restores the default background after an earlier yellow warning.
                    tblong.BackColor = Color.Empty
                    ' A short semiaxis already accepted is checked again, and the ratio updated,
                    ' against the new long one.
                    If oShortIncln > 0 Then
                        tbShort_Validating(tbShort, e)
                    End If
                Else
                    MessageBox.Show("Inclusion's long semiaxis Value is invalid, and must be positive.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tblong.BackColor = Color.Yellow
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Clearing the box resets only the stored value; oRatio and the label keep what they
            ' last showed.
            oLongIncln = 0
        End If
    End Sub
    Private Sub tbShort_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbShort.Validating
        Dim testvalue As Decimal = 0

        If Not String.IsNullOrEmpty(tbShort.Text) Then
            Try
                testvalue = CDec(tbShort.Text)
                ' While no long value is stored (0), every short entry fails this test.
                If testvalue > 0 And testvalue <= oLongIncln Then
                    oShortIncln = testvalue
                    tbShort.BackColor = Color.Empty

                    If oLongIncln > 0 And oShortIncln > 0 Then
                        oRatio = oLongIncln / oShortIncln
                        lbRatio.Text = String.Format("a/b ratio: {0}", Format(oRatio, "0.0000"))
                    End If
                Else
                    MessageBox.Show("Inclusion's short semiaxis value is invalid. " & vbCrLf & "Value must be positive and smaller than long semiaxis.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbShort.BackColor = Color.Yellow
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oShortIncln = 0
        End If
    End Sub

    Private Sub tbShort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbShort.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' This path stores the value only when it is positive and not above the long one; the
            ' ratio is shown only when both values are positive.
            Input_oShortIncln()

            If oLongIncln > 0 And oShortIncln > 0 Then
                oRatio = oLongIncln / oShortIncln
                lbRatio.Text = String.Format("a/b ratio: {0}", Format(oRatio, "0.0000"))
            End If
        End If
    End Sub

    Private Sub Input_oShortIncln()
        Dim testvalue As Decimal = 0

        If Not String.IsNullOrEmpty(tbShort.Text) Then
            Try
                testvalue = CDec(tbShort.Text)
                ' An out-of-range value is dropped here without a message or highlight, so the
                ' previously stored short value remains.
                If testvalue > 0 And testvalue <= oLongIncln Then
                    oShortIncln = testvalue
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oShortIncln = 0
        End If

    End Sub

    Private Sub cbRatio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRatio.SelectedIndexChanged
        oSelectedRatio = cbRatio.SelectedItem
    End Sub

    Private Sub btComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btComplete.Click
        ' Only a ratio choice is checked; the semiaxis fields may still be 0 when the event fires.
        If oSelectedRatio > 0 Then
            Visible = False
            HomeForm.Show()
            ' HomeForm is shown before the event is raised, so handlers run with this form already
            ' hidden.
            RaiseEvent GeoComplete()
        Else
            MessageBox.Show("Please select a ratio from drop-down menu.")
        End If
    End Sub

End Class
