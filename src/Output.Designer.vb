<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutPut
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutPut))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btComplete = New System.Windows.Forms.Button()
        Me.rbFirst = New System.Windows.Forms.RadioButton()
        Me.rbSecond = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.tbDistance = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rbFirstGW = New System.Windows.Forms.RadioButton()
        Me.rbFirstDays = New System.Windows.Forms.RadioButton()
        Me.rbFirstYears = New System.Windows.Forms.RadioButton()
        Me.rbFirstVolume = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rbSecondGW = New System.Windows.Forms.RadioButton()
        Me.rbSecondDays = New System.Windows.Forms.RadioButton()
        Me.rbSecondYears = New System.Windows.Forms.RadioButton()
        Me.rbSecondVolume = New System.Windows.Forms.RadioButton()
        Me.Star1 = New System.Windows.Forms.Label()
        Me.HelpOutput = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.HelpOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(71, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(347, 17)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Please specify the reference for measuring the time:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(621, 17)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "1. Time is set to zero when an undisturbed plume reaches the control plane (""Addi" & _
            "tional Time"") "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 293)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 17)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "2. Time is set to zero at the end of injection"
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(351, 542)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 28)
        Me.btComplete.TabIndex = 54
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'rbFirst
        '
        Me.rbFirst.AutoSize = True
        Me.rbFirst.Location = New System.Drawing.Point(68, 85)
        Me.rbFirst.Name = "rbFirst"
        Me.rbFirst.Size = New System.Drawing.Size(14, 13)
        Me.rbFirst.TabIndex = 55
        Me.rbFirst.UseVisualStyleBackColor = True
        '
        'rbSecond
        '
        Me.rbSecond.AutoSize = True
        Me.rbSecond.Location = New System.Drawing.Point(68, 293)
        Me.rbSecond.Name = "rbSecond"
        Me.rbSecond.Size = New System.Drawing.Size(14, 13)
        Me.rbSecond.TabIndex = 56
        Me.rbSecond.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(102, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(381, 15)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Please enter the distance between injection plane and control plane:"
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb3.Location = New System.Drawing.Point(724, 335)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(26, 15)
        Me.lb3.TabIndex = 59
        Me.lb3.Text = "(m)"
        '
        'tbDistance
        '
        Me.tbDistance.Location = New System.Drawing.Point(616, 332)
        Me.tbDistance.Name = "tbDistance"
        Me.tbDistance.Size = New System.Drawing.Size(98, 20)
        Me.tbDistance.TabIndex = 58
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.rbFirstGW)
        Me.GroupBox1.Controls.Add(Me.rbFirstDays)
        Me.GroupBox1.Controls.Add(Me.rbFirstYears)
        Me.GroupBox1.Controls.Add(Me.rbFirstVolume)
        Me.GroupBox1.Location = New System.Drawing.Point(101, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(540, 138)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.HelpOutput.SetError(Me.Label7, "The unit pore volume is defined as the volume of groundwater stored in length 0.7" & _
                "5*a of aquifer ")
        Me.Label7.Location = New System.Drawing.Point(48, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = " "
        '
        'rbFirstGW
        '
        Me.rbFirstGW.AutoSize = True
        Me.rbFirstGW.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFirstGW.Location = New System.Drawing.Point(67, 46)
        Me.rbFirstGW.Name = "rbFirstGW"
        Me.rbFirstGW.Size = New System.Drawing.Size(446, 19)
        Me.rbFirstGW.TabIndex = 4
        Me.rbFirstGW.Text = "Additional Groundwater Volume Passing Through the Middle of Inclusion (m³)"
        Me.rbFirstGW.UseVisualStyleBackColor = True
        '
        'rbFirstDays
        '
        Me.rbFirstDays.AutoSize = True
        Me.rbFirstDays.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFirstDays.Location = New System.Drawing.Point(67, 98)
        Me.rbFirstDays.Name = "rbFirstDays"
        Me.rbFirstDays.Size = New System.Drawing.Size(149, 19)
        Me.rbFirstDays.TabIndex = 2
        Me.rbFirstDays.Text = "Additional Time (Days)"
        Me.rbFirstDays.UseVisualStyleBackColor = True
        '
        'rbFirstYears
        '
        Me.rbFirstYears.AutoSize = True
        Me.rbFirstYears.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFirstYears.Location = New System.Drawing.Point(67, 72)
        Me.rbFirstYears.Name = "rbFirstYears"
        Me.rbFirstYears.Size = New System.Drawing.Size(152, 19)
        Me.rbFirstYears.TabIndex = 1
        Me.rbFirstYears.Text = "Additional Time (Years)"
        Me.rbFirstYears.UseVisualStyleBackColor = True
        '
        'rbFirstVolume
        '
        Me.rbFirstVolume.AutoSize = True
        Me.rbFirstVolume.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFirstVolume.Location = New System.Drawing.Point(66, 20)
        Me.rbFirstVolume.Name = "rbFirstVolume"
        Me.rbFirstVolume.Size = New System.Drawing.Size(291, 19)
        Me.rbFirstVolume.TabIndex = 0
        Me.rbFirstVolume.Text = "Additional Pore Volume Counts (Dimensionless)"
        Me.rbFirstVolume.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.rbSecondGW)
        Me.GroupBox2.Controls.Add(Me.rbSecondDays)
        Me.GroupBox2.Controls.Add(Me.rbSecondYears)
        Me.GroupBox2.Controls.Add(Me.rbSecondVolume)
        Me.GroupBox2.Location = New System.Drawing.Point(101, 366)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(478, 143)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.HelpOutput.SetError(Me.Label8, "The unit pore volume is defined as the volume of groundwater stored in length 0.7" & _
                "5*a of aquifer ")
        Me.Label8.Location = New System.Drawing.Point(46, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = " "
        '
        'rbSecondGW
        '
        Me.rbSecondGW.AutoSize = True
        Me.rbSecondGW.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSecondGW.Location = New System.Drawing.Point(64, 51)
        Me.rbSecondGW.Name = "rbSecondGW"
        Me.rbSecondGW.Size = New System.Drawing.Size(389, 19)
        Me.rbSecondGW.TabIndex = 6
        Me.rbSecondGW.Text = "Groundwater Volume Passing Through the Middle of Inclusion (m³)"
        Me.rbSecondGW.UseVisualStyleBackColor = True
        '
        'rbSecondDays
        '
        Me.rbSecondDays.AutoSize = True
        Me.rbSecondDays.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSecondDays.Location = New System.Drawing.Point(64, 112)
        Me.rbSecondDays.Name = "rbSecondDays"
        Me.rbSecondDays.Size = New System.Drawing.Size(92, 19)
        Me.rbSecondDays.TabIndex = 2
        Me.rbSecondDays.TabStop = True
        Me.rbSecondDays.Text = "Time (Days)"
        Me.rbSecondDays.UseVisualStyleBackColor = True
        '
        'rbSecondYears
        '
        Me.rbSecondYears.AutoSize = True
        Me.rbSecondYears.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSecondYears.Location = New System.Drawing.Point(64, 79)
        Me.rbSecondYears.Name = "rbSecondYears"
        Me.rbSecondYears.Size = New System.Drawing.Size(95, 19)
        Me.rbSecondYears.TabIndex = 1
        Me.rbSecondYears.TabStop = True
        Me.rbSecondYears.Text = "Time (Years)"
        Me.rbSecondYears.UseVisualStyleBackColor = True
        '
        'rbSecondVolume
        '
        Me.rbSecondVolume.AutoSize = True
        Me.rbSecondVolume.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSecondVolume.Location = New System.Drawing.Point(64, 20)
        Me.rbSecondVolume.Name = "rbSecondVolume"
        Me.rbSecondVolume.Size = New System.Drawing.Size(234, 19)
        Me.rbSecondVolume.TabIndex = 0
        Me.rbSecondVolume.TabStop = True
        Me.rbSecondVolume.Text = "Pore Volume Counts (Dimensionless)"
        Me.rbSecondVolume.UseVisualStyleBackColor = True
        '
        'Star1
        '
        Me.Star1.AutoSize = True
        Me.Star1.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Star1.Location = New System.Drawing.Point(564, 310)
        Me.Star1.Name = "Star1"
        Me.Star1.Size = New System.Drawing.Size(48, 63)
        Me.Star1.TabIndex = 112
        Me.Star1.Text = "٭"
        '
        'HelpOutput
        '
        Me.HelpOutput.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.HelpOutput.ContainerControl = Me
        Me.HelpOutput.Icon = CType(resources.GetObject("HelpOutput.Icon"), System.Drawing.Icon)
        Me.HelpOutput.RightToLeft = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.HelpOutput.SetError(Me.Label5, "The actual plume travel time since the plume injection is stopped. This is not ap" & _
                "plicable to the case of contaminant flushing ")
        Me.Label5.Location = New System.Drawing.Point(38, 293)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = " "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.HelpOutput.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.Label6.Location = New System.Drawing.Point(39, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = " "
        '
        'OutPut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 606)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Star1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lb3)
        Me.Controls.Add(Me.tbDistance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rbSecond)
        Me.Controls.Add(Me.rbFirst)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "OutPut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Output Format"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.HelpOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btComplete As System.Windows.Forms.Button
    Friend WithEvents rbFirst As System.Windows.Forms.RadioButton
    Friend WithEvents rbSecond As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents tbDistance As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFirstDays As System.Windows.Forms.RadioButton
    Friend WithEvents rbFirstYears As System.Windows.Forms.RadioButton
    Friend WithEvents rbFirstVolume As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSecondDays As System.Windows.Forms.RadioButton
    Friend WithEvents rbSecondYears As System.Windows.Forms.RadioButton
    Friend WithEvents rbSecondVolume As System.Windows.Forms.RadioButton
    Friend WithEvents rbFirstGW As System.Windows.Forms.RadioButton
    Friend WithEvents Star1 As System.Windows.Forms.Label
    Friend WithEvents rbSecondGW As System.Windows.Forms.RadioButton
    Friend WithEvents HelpOutput As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
