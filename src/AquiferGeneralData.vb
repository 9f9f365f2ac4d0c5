''' <summary>
''' General aquifer data: specific discharge, porosity and bulk density; zero means not entered.
''' </summary>
Public Class AquiferGeneralData
    Public oDischarge As Decimal = 0
    Public oPorosity As Decimal = 0
    Public oDensity As Decimal = 0
    Public Event AquComplete()

    ''' <summary>
    ''' Returns the box's value when it is positive. A rejected or unparsable entry keeps the previous
    ''' value; only an empty box resets it to zero. InjectionModes checks its duration with it too.
    ''' </summary>
    Friend Shared Function PositiveEntry(ByVal tbEntry As TextBox, ByVal previous As Decimal) As Decimal
        Dim testvalue As Decimal = 0
        If String.IsNullOrEmpty(tbEntry.Text) Then
            Return 0
        End If
        Try
            testvalue = CDec(tbEntry.Text)
            If testvalue > 0 Then
                tbEntry.BackColor = Color.Empty
                Return testvalue
            End If
            MessageBox.Show("The entry was invalid, and must be positive.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbEntry.BackColor = Color.Yellow
        Catch ex As Exception
            MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return previous
    End Function

    Private Sub tbDischarge_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDischarge.Validating
        oDischarge = PositiveEntry(tbDischarge, oDischarge)
    End Sub

    Private Sub tbPorosity_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPorosity.Validating
        oPorosity = PositiveEntry(tbPorosity, oPorosity)
    End Sub

    Private Sub tbDensity_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDensity.Validating
        oDensity = PositiveEntry(tbDensity, oDensity)
    End Sub

    Private Sub btComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btComplete.Click
        If oDischarge > 0 And oPorosity > 0 And oDensity > 0 Then
            ' The form is hidden, not closed, so HomeForm and TransportMechanisms can read its values.
            Visible = False
            HomeForm.Show()
            RaiseEvent AquComplete()
        Else
            MessageBox.Show("Please enter all the required values.", "Validation!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
