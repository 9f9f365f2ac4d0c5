<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InjectionModes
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbInstantaneousInjection = New System.Windows.Forms.RadioButton
        Me.rbFlushingMode = New System.Windows.Forms.RadioButton
        Me.rbContinuousInjection = New System.Windows.Forms.RadioButton
        Me.lbYear = New System.Windows.Forms.Label
        Me.tbYear = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Star1 = New System.Windows.Forms.Label
        Me.btComplete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(71, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Please select the injection mode:"
        '
        'rbInstantaneousInjection
        '
        Me.rbInstantaneousInjection.AutoSize = True
        Me.rbInstantaneousInjection.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInstantaneousInjection.Location = New System.Drawing.Point(88, 70)
        Me.rbInstantaneousInjection.Name = "rbInstantaneousInjection"
        Me.rbInstantaneousInjection.Size = New System.Drawing.Size(200, 21)
        Me.rbInstantaneousInjection.TabIndex = 0
        Me.rbInstantaneousInjection.Text = "1. Instantaneous injection"
        Me.rbInstantaneousInjection.UseVisualStyleBackColor = True
        '
        'rbFlushingMode
        '
        Me.rbFlushingMode.AutoSize = True
        Me.rbFlushingMode.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFlushingMode.Location = New System.Drawing.Point(88, 105)
        Me.rbFlushingMode.Name = "rbFlushingMode"
        Me.rbFlushingMode.Size = New System.Drawing.Size(140, 21)
        Me.rbFlushingMode.TabIndex = 1
        Me.rbFlushingMode.Text = "2. Flushing mode"
        Me.rbFlushingMode.UseVisualStyleBackColor = True
        '
        'rbContinuousInjection
        '
        Me.rbContinuousInjection.AutoSize = True
        Me.rbContinuousInjection.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbContinuousInjection.Location = New System.Drawing.Point(88, 140)
        Me.rbContinuousInjection.Name = "rbContinuousInjection"
        Me.rbContinuousInjection.Size = New System.Drawing.Size(180, 21)
        Me.rbContinuousInjection.TabIndex = 2
        Me.rbContinuousInjection.Text = "3. Continuous injection"
        Me.rbContinuousInjection.UseVisualStyleBackColor = True
        '
        'lbYear
        '
        Me.lbYear.AutoSize = True
        Me.lbYear.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbYear.Location = New System.Drawing.Point(102, 178)
        Me.lbYear.Name = "lbYear"
        Me.lbYear.Size = New System.Drawing.Size(200, 17)
        Me.lbYear.TabIndex = 11
        Me.lbYear.Enabled = False
        Me.lbYear.Text = "     Duration of the injection"
        '
        'tbYear
        '
        Me.tbYear.Location = New System.Drawing.Point(403, 178)
        Me.tbYear.Name = "tbYear"
        Me.tbYear.Size = New System.Drawing.Size(132, 20)
        Me.tbYear.Enabled = False
        Me.tbYear.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(545, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "(years)"
        '
        'Star1
        '
        Me.Star1.AutoSize = True
        Me.Star1.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star1.ForeColor = System.Drawing.Color.LightGray
        Me.Star1.Location = New System.Drawing.Point(355, 158)
        Me.Star1.Name = "Star1"
        Me.Star1.Size = New System.Drawing.Size(48, 63)
        Me.Star1.TabIndex = 13
        Me.Star1.Text = "٭"
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(262, 240)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 25)
        Me.btComplete.TabIndex = 4
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'InjectionModes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 300)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Star1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbYear)
        Me.Controls.Add(Me.lbYear)
        Me.Controls.Add(Me.rbContinuousInjection)
        Me.Controls.Add(Me.rbFlushingMode)
        Me.Controls.Add(Me.rbInstantaneousInjection)
        Me.Controls.Add(Me.Label1)
        Me.Name = "InjectionModes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Injection Modes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbInstantaneousInjection As System.Windows.Forms.RadioButton
    Friend WithEvents rbFlushingMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbContinuousInjection As System.Windows.Forms.RadioButton
    Friend WithEvents lbYear As System.Windows.Forms.Label
    Friend WithEvents tbYear As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Star1 As System.Windows.Forms.Label
    Friend WithEvents btComplete As System.Windows.Forms.Button
End Class
