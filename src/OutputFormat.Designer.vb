<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputFormat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rbTravelTime = New System.Windows.Forms.RadioButton()
        Me.rbCleanupGoal = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbTravelTimeCum = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbStats = New System.Windows.Forms.RadioButton()
        Me.btnComplete = New System.Windows.Forms.Button()
        Me.cbPercent = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 13)
        Me.Label8.TabIndex = 100
        Me.Label8.Tag = "n"
        Me.Label8.Text = "Please Select Your desired output format:"
        '
        'rbTravelTime
        '
        Me.rbTravelTime.AutoSize = True
        Me.rbTravelTime.Location = New System.Drawing.Point(391, 161)
        Me.rbTravelTime.Name = "rbTravelTime"
        Me.rbTravelTime.Size = New System.Drawing.Size(14, 13)
        Me.rbTravelTime.TabIndex = 2
        Me.rbTravelTime.TabStop = True
        Me.rbTravelTime.UseVisualStyleBackColor = True
        '
        'rbCleanupGoal
        '
        Me.rbCleanupGoal.AutoSize = True
        Me.rbCleanupGoal.Location = New System.Drawing.Point(391, 81)
        Me.rbCleanupGoal.Name = "rbCleanupGoal"
        Me.rbCleanupGoal.Size = New System.Drawing.Size(14, 13)
        Me.rbCleanupGoal.TabIndex = 0
        Me.rbCleanupGoal.TabStop = True
        Me.rbCleanupGoal.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(67, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 13)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "select the percentage of cleanup"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "1. Time to reach to specific cleanup goal "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 13)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "2. Travel time breakthrough curve"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(228, 13)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "3. Travel time breakthrough curve (Cumulative)"
        '
        'rbTravelTimeCum
        '
        Me.rbTravelTimeCum.AutoSize = True
        Me.rbTravelTimeCum.Location = New System.Drawing.Point(391, 214)
        Me.rbTravelTimeCum.Name = "rbTravelTimeCum"
        Me.rbTravelTimeCum.Size = New System.Drawing.Size(14, 13)
        Me.rbTravelTimeCum.TabIndex = 3
        Me.rbTravelTimeCum.TabStop = True
        Me.rbTravelTimeCum.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 269)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 13)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "4. Statistics of the travel time function"
        '
        'rbStats
        '
        Me.rbStats.AutoSize = True
        Me.rbStats.Location = New System.Drawing.Point(391, 269)
        Me.rbStats.Name = "rbStats"
        Me.rbStats.Size = New System.Drawing.Size(14, 13)
        Me.rbStats.TabIndex = 4
        Me.rbStats.TabStop = True
        Me.rbStats.UseVisualStyleBackColor = True
        '
        'btnComplete
        '
        Me.btnComplete.Location = New System.Drawing.Point(326, 325)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(132, 23)
        Me.btnComplete.TabIndex = 5
        Me.btnComplete.Text = "Complete!"
        Me.btnComplete.UseVisualStyleBackColor = True
        '
        'cbPercent
        '
        Me.cbPercent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPercent.FormattingEnabled = True
        Me.cbPercent.Items.AddRange(New Object() {"80%", "82%", "84%", "86%", "88%", "90%", "91%", "92%", "93%", "94%", "95%", "96%", "97%", "98%", "99%", "99.5%", "99.9%", "99.95%", "99.99%", "99.995%", "99.999%"})
        Me.cbPercent.Location = New System.Drawing.Point(326, 114)
        Me.cbPercent.Name = "cbPercent"
        Me.cbPercent.Size = New System.Drawing.Size(132, 21)
        Me.cbPercent.TabIndex = 1
        '
        'OutputFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 384)
        Me.Controls.Add(Me.cbPercent)
        Me.Controls.Add(Me.btnComplete)
        Me.Controls.Add(Me.rbStats)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.rbTravelTimeCum)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbTravelTime)
        Me.Controls.Add(Me.rbCleanupGoal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Name = "OutputFormat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Output Format"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbTravelTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbCleanupGoal As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbTravelTimeCum As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbStats As System.Windows.Forms.RadioButton
    Friend WithEvents btnComplete As System.Windows.Forms.Button
    Friend WithEvents cbPercent As System.Windows.Forms.ComboBox
End Class
