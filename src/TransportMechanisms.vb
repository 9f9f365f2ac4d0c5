''' <summary>
''' Collects transport parameters for an inclusion set in a background medium, derives dimensionless
''' ratios from them and passes the chosen ratios onward. The i-prefixed inputs are filled from
''' outside this class. Text boxes feed the o-prefixed fields in two ways: Validating handlers run
''' when focus leaves a box, and KeyDown handlers run on Enter. Both parse with CDec and recompute
''' the labels that show the ratios. Combo boxes store the chosen ratios, and RefreshCurrentForm
''' recomputes every derived label after the variance choice has changed. The Complete button checks
''' the selections, hides this form, shows HomeForm and raises TransComplete.
''' </summary>
Public Class TransportMechanisms

#Region "Global variables Declaration"

#Region "Input Variables"

    ''' <summary>
    ''' The variance combo box sets this to True, and RefreshCurrentForm does nothing while it is
    ''' False, so a refresh before any variance choice leaves all labels as they are.
    ''' </summary>
    Public isDirtyBit As Boolean = False 'to test whether the user has changed values that affects variance related parameters.

    Public iSpecificDischarge As Decimal = 0.0 'specific discharge
    Public iPorosity As Decimal = 0.0 'porosity
    Public iBulkDensity As Decimal = 0.0 'bulk density
    ''' <summary>
    ''' This field and iConstant have no As clause, so they are typed Object, and the Peclet
    ''' formulas combine them with Decimal values through late binding.
    ''' </summary>
    Public iInclusionLongSemiaxis = 0.0 'semi-axis length of the inclusion, 'a'
    Public iConstant = 0.75
#End Region

#Region "Output Variables"
    Public oVariance As Decimal = 0.0 'from ComboBox: cbVariance
    ''' <summary>
    ''' Key into the PopulateComparison table; only the values 1, 10 and 20 give a nonzero result.
    ''' </summary>
    Public oABRatio As Decimal = 0.0
    ''' <summary>
    ''' R and Rb are computed as 1 + Kd·bulk density/porosity, so any computed value is at least 1.
    ''' The initial 0 therefore means "not computed yet", and the R/Rb ratio check relies on that.
    ''' </summary>
    Public oRi As Decimal = 0.0
    Public oRb As Decimal = 0.0
    Public oAhydra As Decimal = 0.0 'inclusion's hydraulic conductivity: horizontal       
    Public oBhydra As Decimal = 0.0 'background's horizontal hydraulic conductivity         
    Public oAdvRatio As Decimal = 0.0 'conductivities ratio: K/Khb       
    Public oAdvSelectedRatio As Decimal = 0.0 'from ComboBox: cbAdv
    Public oDiff As Decimal = 0.0 'effective diffusivity
    ''' <summary>
    ''' Kept as a String because the diffusivity choice can be the text "Infinity", which
    ''' btComplete_Click compares against; an empty string means nothing was selected.
    ''' </summary>
    Public oDiffSelectedRatio As String = String.Empty 'from ComboBox: cbDiff
    Public oDiffRatio As Decimal = 0.0 'Peclet number: U*0.75*a/(n*Deff)          
    Public oKdi As Decimal = 0.0 ' Sorption distribution coefficient: inclusion's Kd
    Public oKdb As Decimal = 0.0 ' Sorption distribution coefficient: background's Kdb
    Public oSopRatio As Decimal = 0.0 'sorption ratio: R/Rb
    Public oSopSelectedRatio As Decimal = 0.0 'from ComboBox: cbSop
#End Region

#End Region

#Region "Events Declaration"
    'implicit event for interface completion
    Public Event TransComplete()

#End Region

    'Populate Methods
    Public Sub RefreshCurrentForm()
        ' The order matters because BackSopUpdate divides by oRi, so InclusionPopulate must first
        ' refresh R from the current porosity and bulk density. Both of those methods parse their
        ' text boxes outside any Try, so non-numeric text raises an exception to whoever called
        ' this method.
        If Me.isDirtyBit Then
            refresh_cbVariance_SelectedIndexChanged()
            PecletPopulate()
            InclusionPopulate()
            BackSopUpdate()
        End If
    End Sub

#Region "Advection Event Procedures"

    'event procedure to fill in: inclusion's hydraulic conductivity (K)
    Private Sub tbAhydra_Validating(sender As Object, e As System.EventArgs) Handles tbAhydra.Validating
        ' A positive number is stored and clears the highlight. Zero or a negative shows a
        ' message, turns the box yellow and keeps the previous oAhydra. Text CDec cannot parse
        ' shows a message and keeps both the old value and the colour. An empty box resets oAhydra
        ' to 0. The K/Khb label is recomputed only in the Khb handlers, not here.
        Dim val As Decimal = 0.0
        'check to see this is not being left empty
        If Not String.IsNullOrEmpty(tbAhydra.Text) Then
            Try
                val = CDec(tbAhydra.Text)

                If val > 0 Then
                    oAhydra = val
                    tbAhydra.BackColor = Nothing
                Else
                    MessageBox.Show("The entry was invalid, please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbAhydra.BackColor = Color.Yellow
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oAhydra = 0.0
        End If
    End Sub

    'event procedure to fill in: background's horizontal hydraulic conductivity (Khb)
    Private Sub tbBHydra_Validating(sender As System.Object, e As System.EventArgs) Handles tbBHydra.Validating
        Dim val As Decimal = 0.0
        'check to see this is not being left empty
        If Not String.IsNullOrEmpty(tbBHydra.Text) Then
            Try
                val = CDec(tbBHydra.Text)

                If val > 0 Then
                    oBhydra = val
                    tbBHydra.BackColor = Nothing
                    ' The ratio is computed only once both conductivities are positive, which also
                    ' avoids division by zero; for example, K = 10 and Khb = 2 give 5.00000. While
                    ' K is still 0 the label keeps its previous text.
                    If Me.oAhydra > 0 And Me.oBhydra > 0 Then
                        Me.oAdvRatio = Me.oAhydra / Me.oBhydra
                        Me.lbAdvecRatio.Text = String.Format("K/Khb Ratio: {0}", Format(Me.oAdvRatio, "0.00000"))
                    End If
                Else
                    MessageBox.Show("The entry was invalid, please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbBHydra.BackColor = Color.Yellow
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid Entry. Please Retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oBhydra = 0.0
        End If
    End Sub

    Private Sub tbBHydra_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbBHydra.KeyDown
        'update the value when the user changes it
        If e.KeyCode = Keys.Enter Then
            ' Input_oBhydra stores any parsed number, zero or negative included, without
            ' highlighting the box; the positivity check below then decides whether the ratio
            ' label changes.
            Input_oBhydra()
            If Me.oAhydra > 0 And Me.oBhydra > 0 Then
                Me.oAdvRatio = Me.oAhydra / Me.oBhydra
                Me.lbAdvecRatio.Text = String.Format("K/Khb Ratio: {0}", Format(Me.oAdvRatio, "0.00000"))
            End If
        End If
    End Sub

    Private Sub Input_oBhydra()
        Dim val As Decimal = 0.0
        'check to see if this is not being left empty
        If Not String.IsNullOrEmpty(tbBHydra.Text) Then
            Try
                val = CDec(tbBHydra.Text)
                oBhydra = val
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oBhydra = 0.0
        End If
    End Sub

    'event shell to set the variable of the selected ratio to be used in the next interfaces.
    Private Sub cbAdv_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbAdv.SelectedIndexChanged
        ' With no selection the item is Nothing, which CDec turns into 0, and btComplete_Click
        ' treats 0 as "not selected".
        oAdvSelectedRatio = CDec(cbAdv.SelectedItem)
    End Sub

#End Region

#Region "Comparison event procedure during change of variance"
    Private Sub cbVariance_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbVariance.SelectedIndexChanged
        ' Marking the form dirty lets a later RefreshCurrentForm call recompute all the derived
        ' labels, not only the comparison text.
        isDirtyBit = True
        refresh_cbVariance_SelectedIndexChanged()
    End Sub

    ' a separate function was created for use in the public refresh method
    Private Sub refresh_cbVariance_SelectedIndexChanged()
        oVariance = CDec(cbVariance.SelectedItem)
        lblComparison.Text = String.Format("{0} {1}", "σ² only affects the ratio of background's vertical to horizontal hydraulic conductivity which is here:", PopulateComparison())
    End Sub

    Public Function PopulateComparison() As Decimal
        'display the Kvb/Khb ratio at respective ratio of a/b and input variance.
        Dim result As Decimal = 0.0

        ' Table lookup on the exact a/b ratio and variance. A ratio of 1 gives 1 for any variance.
        ' Ratios 10 and 20 give a value only for variances 0.5, 2, 4 and 8; for example, a/b = 10
        ' with σ² = 2 returns 0.334. Every other combination, including the unset defaults of 0,
        ' returns 0.
        If oABRatio = 1 Then
            result = 1
        ElseIf oABRatio = 10 Then
            If oVariance = 0.5 Then
                result = 0.698D
            ElseIf oVariance = 2 Then
                result = 0.334D
            ElseIf oVariance = 4 Then
                result = 0.19D
            ElseIf oVariance = 8 Then
                result = 0.105D
            End If
        ElseIf oABRatio = 20 Then
            If oVariance = 0.5 Then
                result = 0.658D
            ElseIf oVariance = 2 Then
                result = 0.257D
            ElseIf oVariance = 4 Then
                result = 0.121D
            ElseIf oVariance = 8 Then
                result = 0.054D
            End If
        End If
        Return result
    End Function

#End Region

#Region "Diffusivity Ratio Event Procedures"

    Private Sub PecletPopulate()
        ' display Peclet number
        If oDiff > 0 And iPorosity > 0 And iSpecificDischarge > 0 And iInclusionLongSemiaxis > 0 Then
            oDiffRatio = (iSpecificDischarge * iConstant * iInclusionLongSemiaxis) / (iPorosity * oDiff)
            lbDiffRatio.Text = String.Format("      Peclet Number: {0}", Format(oDiffRatio, "0.00000"))
        ElseIf oDiff = 0 Then
            lbDiffRatio.Text = "     Peclet Number: Infinity"
        Else
            MessageBox.Show("The entry was invalid, please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbDiff.BackColor = Color.Yellow
        End If
    End Sub
    Private Sub tbDiff_Validating(sender As Object, e As System.EventArgs) Handles tbDiff.Validating
        Dim val As Decimal = 0.0
        'check to see this is not being left empty
        If Not String.IsNullOrEmpty(tbDiff.Text) Then
            Try
                val = CDec(tbDiff.Text)
                ' Zero is accepted and produces the Infinity label through PecletPopulate. A
                ' negative value is dropped without a message, keeping the previous oDiff and
                ' label.
                If val >= 0 Then
                    oDiff = val
                    tbDiff.BackColor = Nothing
                    PecletPopulate()
                End If
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oDiff = 0.0
        End If
    End Sub
    Private Sub tbDiff_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDiff.KeyDown
        'update the value when the user changes it
        If e.KeyCode = Keys.Enter Then
            ' Repeats PecletPopulate but without its error branch, so on Enter an incomplete set
            ' of inputs or a negative diffusivity leaves the label unchanged.
            Input_oDiff()

            'provide the ratio if the condition is fullfiled
            If oDiff > 0 And iPorosity > 0 And iSpecificDischarge > 0 And iInclusionLongSemiaxis > 0 Then
                oDiffRatio = (iSpecificDischarge * iConstant * iInclusionLongSemiaxis) / (iPorosity * oDiff)
                lbDiffRatio.Text = String.Format("      Peclet Number: {0}", Format(oDiffRatio, "0.00000"))
            ElseIf oDiff = 0 Then
                lbDiffRatio.Text = "    Peclet Number: Infinity"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores any parsed value, negative included, and resets to 0 on an empty box; when parsing
    ''' fails, oDiff keeps its previous value.
    ''' </summary>
    Private Sub Input_oDiff()
        Dim val As Decimal = 0.0
        'check to see if this is not being left empty
        If Not String.IsNullOrEmpty(tbDiff.Text) Then
            Try
                val = CDec(tbDiff.Text)
                oDiff = val
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oDiff = 0.0
        End If
    End Sub

    Private Sub cbDiff_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbDiff.SelectedIndexChanged
        'set the variable which holds the selected diffusivity ratios.
        oDiffSelectedRatio = CStr(cbDiff.SelectedItem)
    End Sub
#End Region

#Region "Mutual Retardation Coefficient Ratio Event Procedures"

    Private Sub InclusionPopulate()
        'starting with inclusion
        Dim val As Decimal = 0.0
        If tbSop.Text <> String.Empty Then
            ' CDec throws on non-numeric text; tbSop_Validating catches that exception, while
            ' RefreshCurrentForm lets it pass to its caller.
            val = CDec(tbSop.Text)
            If val >= 0 Then
                oKdi = val
                tbSop.BackColor = Nothing
                ' For example, Kd = 0.5 with bulk density 1.6 and porosity 0.4 gives 1 + 0.8/0.4 =
                ' 3.0000. While bulk density or porosity is still 0, the label stays as it was and
                ' oRi keeps its last value.
                If oKdi >= 0 And iBulkDensity > 0 And iPorosity > 0 Then
                    oRi = 1 + (oKdi * iBulkDensity) / (iPorosity)
                    Me.lbRi.Text = String.Format("         Inclusion's Retardation Coefficient (R): {0}", Format(oRi, "0.0000"))
                End If
            Else
                MessageBox.Show("The entry was invalid, please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tbSop.BackColor = Color.Yellow
            End If
        End If
    End Sub

    Private Sub tbSop_Validating(sender As System.Object, e As System.EventArgs) Handles tbSop.Validating
        'check to see this is not being left empty
        If Not String.IsNullOrEmpty(tbSop.Text) Then
            Try
                InclusionPopulate()
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Clearing the box zeroes Kd but leaves oRi and its label at the last computed value.
            oKdi = 0.0
        End If
    End Sub

    Private Sub tbSop_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSop.KeyDown
        'update the inclusion's load 
        If e.KeyCode = Keys.Enter Then
            Input_oKdi()

            If oKdi >= 0 And iBulkDensity > 0 And iPorosity > 0 Then
                oRi = 1 + (oKdi * iBulkDensity) / (iPorosity)
                Me.lbRi.Text = String.Format("        Inclusion's Retardation Coefficient (R): {0}", Format(oRi, "0.0000"))
            End If
        End If
    End Sub

    Private Sub Input_oKdi()
        Dim val As Decimal = 0.0
        If Not String.IsNullOrEmpty(tbSop.Text) Then
            Try
                val = CDec(tbSop.Text)
                oKdi = val
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oKdi = 0.0
        End If
    End Sub

    Private Sub BackSopUpdate()
        'now continue with background
        Dim val As Decimal = 0.0
        ' An empty box skips the whole update, leaving oKdb, oRb and the R/Rb ratio as they were.
        If tbBackSop.Text <> String.Empty Then
            val = CDec(tbBackSop.Text)
            If val >= 0 Then
                oKdb = val
                tbBackSop.BackColor = Nothing
                If oKdb >= 0 And iBulkDensity > 0 And iPorosity > 0 Then
                    oRb = 1 + (oKdb * iBulkDensity) / (iPorosity)
                    Me.lbRb.Text = String.Format("        Background's Retardation Coefficient (Rb): {0}", Format(oRb, "0.0000"))
                End If
                ' Both coefficients are at least 1 once computed, so this test waits until the
                ' inclusion's R exists and cannot divide by zero. For example, R = 3 with Kdb = 0
                ' (so Rb = 1) gives 3.0000.
                If oRi >= 1 And oRb >= 1 Then
                    oSopRatio = oRi / oRb
                    Me.lbSopRatio.Text = String.Format("R/Rb ratio: {0}", Format(oSopRatio, "0.0000"))
                End If
            Else
                MessageBox.Show("The entry was invalid, please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tbBackSop.BackColor = Color.Yellow
            End If
        End If
    End Sub

    Private Sub tbBackSop_Validating(sender As System.Object, e As System.EventArgs) Handles tbBackSop.Validating
        'update the value when the user changes it
        If Not String.IsNullOrEmpty(tbBackSop.Text) Then
            Try
                BackSopUpdate()
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oKdb = 0.0
        End If
    End Sub

    Private Sub tbBackSop_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbBackSop.KeyDown
        'update the value when the user changes it
        If e.KeyCode = Keys.Enter Then
            Input_oKdb()

            If oKdb >= 0 And iBulkDensity > 0 And iPorosity > 0 Then
                oRb = 1 + (oKdb * iBulkDensity) / (iPorosity)
                Me.lbRb.Text = String.Format("         Background's Retardation Coefficient (Rb): {0}", Format(oRb, "0.0000"))
            End If

            ' The ratio is recomputed on Enter here but not in tbSop_KeyDown. After Kd is edited,
            ' the R/Rb label therefore changes only when the background value is entered again or
            ' the form is refreshed.
            If oRi >= 1 And oRb >= 1 Then
                oSopRatio = oRi / oRb
                Me.lbSopRatio.Text = String.Format("R/Rb ratio: {0}", Format(oSopRatio, "0.0000"))
            End If
        End If
    End Sub
    Private Sub Input_oKdb()
        Dim val As Decimal = 0.0
        If Not String.IsNullOrEmpty(tbBackSop.Text) Then
            Try
                val = CDec(tbBackSop.Text)
                oKdb = val
            Catch ex As Exception
                MessageBox.Show("Invalid entry. Please retry.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            oKdb = 0.0
        End If
    End Sub

    Private Sub cbSop_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbSop.SelectedIndexChanged
        oSopSelectedRatio = CDec(cbSop.SelectedItem)
    End Sub

#End Region

#Region "Event Procedure for Complete Button"

    '   Now initiate the movement to the next form in case of no violations of assisting paths
    Private Sub btComplete_Click(sender As System.Object, e As System.EventArgs) Handles btComplete.Click
        ' Rejects the case where the advection and sorption ratios are both 1 and the diffusivity
        ' is Infinity, because the results do not depend on those choices. The string comparison
        ' is case-sensitive and has to match the combo box text exactly.
        If oAdvSelectedRatio = 1 And oSopSelectedRatio = 1 And oDiffSelectedRatio = "Infinity" Then
            MessageBox.Show("The results don't get influenced by the selected parameters." & vbCrLf & "Please reselect the input parameters", "Reselect", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else

            ' Every choice must be set: a zero ratio or variance means nothing was selected, and
            ' an empty diffusivity string means cbDiff was never chosen. HomeForm is shown before
            ' TransComplete is raised, so its handlers run with HomeForm already visible and this
            ' form hidden.
            If oAdvSelectedRatio > 0 And oSopSelectedRatio > 0 And oVariance > 0 And Not String.IsNullOrEmpty(oDiffSelectedRatio) Then
                'implicit event raised to interface to enable computations.
                Me.Visible = False
                HomeForm.Show()
                RaiseEvent TransComplete()
            Else
                MessageBox.Show("Please select all appropriate ratios")
            End If
        End If
    End Sub

#End Region

End Class
