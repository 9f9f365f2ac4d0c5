<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AquiferGeneralData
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
        Me.lbDischarge = New System.Windows.Forms.Label
        Me.tbDischarge = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Star1 = New System.Windows.Forms.Label
        Me.lbPorosity = New System.Windows.Forms.Label
        Me.tbPorosity = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Star2 = New System.Windows.Forms.Label
        Me.lbDensity = New System.Windows.Forms.Label
        Me.tbDensity = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Star3 = New System.Windows.Forms.Label
        Me.btComplete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbDischarge
        '
        Me.lbDischarge.AutoSize = True
        Me.lbDischarge.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDischarge.Location = New System.Drawing.Point(50, 29)
        Me.lbDischarge.Name = "lbDischarge"
        Me.lbDischarge.Size = New System.Drawing.Size(210, 17)
        Me.lbDischarge.TabIndex = 10
        Me.lbDischarge.Text = "     1. Specific discharge  (q)"
        '
        'tbDischarge
        '
        Me.tbDischarge.Location = New System.Drawing.Point(403, 29)
        Me.tbDischarge.Name = "tbDischarge"
        Me.tbDischarge.Size = New System.Drawing.Size(132, 20)
        Me.tbDischarge.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(545, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "(m/d)"
        '
        'Star1
        '
        Me.Star1.AutoSize = True
        Me.Star1.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Star1.Location = New System.Drawing.Point(355, 9)
        Me.Star1.Name = "Star1"
        Me.Star1.Size = New System.Drawing.Size(48, 63)
        Me.Star1.TabIndex = 12
        Me.Star1.Text = "٭"
        '
        'lbPorosity
        '
        Me.lbPorosity.AutoSize = True
        Me.lbPorosity.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPorosity.Location = New System.Drawing.Point(50, 79)
        Me.lbPorosity.Name = "lbPorosity"
        Me.lbPorosity.Size = New System.Drawing.Size(140, 17)
        Me.lbPorosity.TabIndex = 13
        Me.lbPorosity.Text = "     2. Porosity  (n)"
        '
        'tbPorosity
        '
        Me.tbPorosity.Location = New System.Drawing.Point(403, 79)
        Me.tbPorosity.Name = "tbPorosity"
        Me.tbPorosity.Size = New System.Drawing.Size(132, 20)
        Me.tbPorosity.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(545, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "(-)"
        '
        'Star2
        '
        Me.Star2.AutoSize = True
        Me.Star2.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Star2.Location = New System.Drawing.Point(355, 59)
        Me.Star2.Name = "Star2"
        Me.Star2.Size = New System.Drawing.Size(48, 63)
        Me.Star2.TabIndex = 15
        Me.Star2.Text = "٭"
        '
        'lbDensity
        '
        Me.lbDensity.AutoSize = True
        Me.lbDensity.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDensity.Location = New System.Drawing.Point(50, 129)
        Me.lbDensity.Name = "lbDensity"
        Me.lbDensity.Size = New System.Drawing.Size(170, 17)
        Me.lbDensity.TabIndex = 16
        Me.lbDensity.Text = "     3. Bulk density  (ρ)"
        '
        'tbDensity
        '
        Me.tbDensity.Location = New System.Drawing.Point(403, 129)
        Me.tbDensity.Name = "tbDensity"
        Me.tbDensity.Size = New System.Drawing.Size(132, 20)
        Me.tbDensity.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(545, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "(gr/mL)"
        '
        'Star3
        '
        Me.Star3.AutoSize = True
        Me.Star3.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Star3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Star3.Location = New System.Drawing.Point(355, 109)
        Me.Star3.Name = "Star3"
        Me.Star3.Size = New System.Drawing.Size(48, 63)
        Me.Star3.TabIndex = 18
        Me.Star3.Text = "٭"
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(262, 220)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 25)
        Me.btComplete.TabIndex = 3
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'AquiferGeneralData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 300)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Star3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbDensity)
        Me.Controls.Add(Me.lbDensity)
        Me.Controls.Add(Me.Star2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbPorosity)
        Me.Controls.Add(Me.lbPorosity)
        Me.Controls.Add(Me.Star1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbDischarge)
        Me.Controls.Add(Me.lbDischarge)
        Me.Name = "AquiferGeneralData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "General Data"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDischarge As System.Windows.Forms.Label
    Friend WithEvents tbDischarge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Star1 As System.Windows.Forms.Label
    Friend WithEvents lbPorosity As System.Windows.Forms.Label
    Friend WithEvents tbPorosity As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Star2 As System.Windows.Forms.Label
    Friend WithEvents lbDensity As System.Windows.Forms.Label
    Friend WithEvents tbDensity As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Star3 As System.Windows.Forms.Label
    Friend WithEvents btComplete As System.Windows.Forms.Button
End Class
