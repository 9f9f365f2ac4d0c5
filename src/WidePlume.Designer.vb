Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WidePlume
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WidePlume))
        Me.lbDilution = New System.Windows.Forms.Label()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.tbCrossArea = New System.Windows.Forms.TextBox()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.rbNo = New System.Windows.Forms.RadioButton()
        Me.rbYes = New System.Windows.Forms.RadioButton()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.lbPlumeLine = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btComplete = New System.Windows.Forms.Button()
        Me.btnDilution = New System.Windows.Forms.Button()
        Me.Star1 = New System.Windows.Forms.Label()
        Me.HelpWide = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.HelpWide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbDilution
        '
        Me.lbDilution.AutoSize = True
        Me.lbDilution.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDilution.Location = New System.Drawing.Point(71, 220)
        Me.lbDilution.Name = "lbDilution"
        Me.lbDilution.Size = New System.Drawing.Size(295, 17)
        Me.lbDilution.TabIndex = 43
        Me.lbDilution.Text = "Fraction of the plume crosses the inclusion: "
        Me.lbDilution.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb3.Location = New System.Drawing.Point(564, 184)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(30, 15)
        Me.lb3.TabIndex = 42
        Me.lb3.Text = "(m²)"
        '
        'tbCrossArea
        '
        Me.tbCrossArea.Location = New System.Drawing.Point(456, 181)
        Me.tbCrossArea.Name = "tbCrossArea"
        Me.tbCrossArea.Size = New System.Drawing.Size(98, 20)
        Me.tbCrossArea.TabIndex = 2
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb2.Location = New System.Drawing.Point(71, 181)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(318, 17)
        Me.lb2.TabIndex = 40
        Me.lb2.Text = "Please insert the cross-sectional area of plume:"
        '
        'rbNo
        '
        Me.rbNo.AutoSize = True
        Me.rbNo.Checked = True
        Me.rbNo.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNo.Location = New System.Drawing.Point(484, 117)
        Me.rbNo.Name = "rbNo"
        Me.rbNo.Size = New System.Drawing.Size(44, 21)
        Me.rbNo.TabIndex = 1
        Me.rbNo.TabStop = True
        Me.rbNo.Text = "No"
        Me.rbNo.UseVisualStyleBackColor = True
        '
        'rbYes
        '
        Me.rbYes.AutoSize = True
        Me.rbYes.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbYes.Location = New System.Drawing.Point(484, 94)
        Me.rbYes.Name = "rbYes"
        Me.rbYes.Size = New System.Drawing.Size(50, 21)
        Me.rbYes.TabIndex = 0
        Me.rbYes.Text = "Yes"
        Me.rbYes.UseVisualStyleBackColor = True
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb1.Location = New System.Drawing.Point(70, 108)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(340, 17)
        Me.lb1.TabIndex = 37
        Me.lb1.Text = "Do you want to scale the results for a wider plume?"
        '
        'lbPlumeLine
        '
        Me.lbPlumeLine.AutoSize = True
        Me.HelpWide.SetError(Me.lbPlumeLine, resources.GetString("lbPlumeLine.Error"))
        Me.lbPlumeLine.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPlumeLine.Location = New System.Drawing.Point(46, 37)
        Me.lbPlumeLine.Name = "lbPlumeLine"
        Me.lbPlumeLine.Size = New System.Drawing.Size(202, 17)
        Me.lbPlumeLine.TabIndex = 44
        Me.lbPlumeLine.Text = "     The default plume size is:  "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(326, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "(m²)"
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(320, 271)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 27)
        Me.btComplete.TabIndex = 4
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'btnDilution
        '
        Me.btnDilution.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDilution.Location = New System.Drawing.Point(173, 271)
        Me.btnDilution.Name = "btnDilution"
        Me.btnDilution.Size = New System.Drawing.Size(132, 27)
        Me.btnDilution.TabIndex = 3
        Me.btnDilution.Text = "Calculate Fraction"
        Me.btnDilution.UseVisualStyleBackColor = True
        '
        'Star1
        '
        Me.Star1.AutoSize = True
        Me.Star1.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star1.ForeColor = System.Drawing.Color.LightGray
        Me.Star1.Location = New System.Drawing.Point(407, 158)
        Me.Star1.Name = "Star1"
        Me.Star1.Size = New System.Drawing.Size(48, 63)
        Me.Star1.TabIndex = 113
        Me.Star1.Text = "٭"
        '
        'HelpWide
        '
        Me.HelpWide.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.HelpWide.ContainerControl = Me
        Me.HelpWide.Icon = CType(resources.GetObject("HelpWide.Icon"), System.Drawing.Icon)
        Me.HelpWide.RightToLeft = True
        '
        'WidePlume
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 322)
        Me.Controls.Add(Me.Star1)
        Me.Controls.Add(Me.btnDilution)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbPlumeLine)
        Me.Controls.Add(Me.lbDilution)
        Me.Controls.Add(Me.lb3)
        Me.Controls.Add(Me.tbCrossArea)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.rbNo)
        Me.Controls.Add(Me.rbYes)
        Me.Controls.Add(Me.lb1)
        Me.Name = "WidePlume"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wide Plume"
        CType(Me.HelpWide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDilution As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents tbCrossArea As System.Windows.Forms.TextBox
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents rbNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbYes As System.Windows.Forms.RadioButton
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lbPlumeLine As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btComplete As System.Windows.Forms.Button
    Friend WithEvents btnDilution As System.Windows.Forms.Button
    Friend WithEvents Star1 As System.Windows.Forms.Label
    Friend WithEvents HelpWide As System.Windows.Forms.ErrorProvider
End Class
