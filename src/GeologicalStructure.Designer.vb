<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeologicalStructure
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GeologicalStructure))
        Me.btComplete = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbLongInclusion = New System.Windows.Forms.Label
        Me.tblong = New System.Windows.Forms.TextBox
        Me.tbLongInclusion2 = New System.Windows.Forms.Label
        Me.tbShortInclusion2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbShortInclusion = New System.Windows.Forms.Label
        Me.tbShort = New System.Windows.Forms.TextBox
        Me.lbRatio = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbRatio = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpGeologic = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelpGeologic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(262, 408)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 25)
        Me.btComplete.TabIndex = 3
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(545, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "(m)"
        '
        'lbLongInclusion
        '
        Me.lbLongInclusion.AutoSize = True
        Me.HelpGeologic.SetError(Me.lbLongInclusion, " Half of the highest horizontal dimension of the inclusion. Inclusion has equal ho" & _
                "rizontal extents")
        Me.lbLongInclusion.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLongInclusion.Location = New System.Drawing.Point(50, 29)
        Me.lbLongInclusion.Name = "lbLongInclusion"
        Me.lbLongInclusion.Size = New System.Drawing.Size(231, 17)
        Me.lbLongInclusion.TabIndex = 17
        Me.lbLongInclusion.Text = "     1. Inclusion's long semiaxis  (a)"
        '
        'tblong
        '
        Me.tblong.Location = New System.Drawing.Point(403, 29)
        Me.tblong.Name = "tblong"
        Me.tblong.Size = New System.Drawing.Size(132, 20)
        Me.tblong.TabIndex = 0
        '
        'tbLongInclusion2
        '
        Me.tbLongInclusion2.AutoSize = True
        Me.tbLongInclusion2.Location = New System.Drawing.Point(12, 45)
        Me.tbLongInclusion2.Name = "tbLongInclusion2"
        Me.tbLongInclusion2.Size = New System.Drawing.Size(0, 13)
        Me.tbLongInclusion2.TabIndex = 25
        '
        'tbShortInclusion2
        '
        Me.tbShortInclusion2.AutoSize = True
        Me.tbShortInclusion2.Location = New System.Drawing.Point(59, 88)
        Me.tbShortInclusion2.Name = "tbShortInclusion2"
        Me.tbShortInclusion2.Size = New System.Drawing.Size(0, 13)
        Me.tbShortInclusion2.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(545, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 15)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "(m)"
        '
        'lbShortInclusion
        '
        Me.lbShortInclusion.AutoSize = True
        Me.HelpGeologic.SetError(Me.lbShortInclusion, " Half of the highest vertical dimension of the inclusion")
        Me.lbShortInclusion.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShortInclusion.Location = New System.Drawing.Point(50, 72)
        Me.lbShortInclusion.Name = "lbShortInclusion"
        Me.lbShortInclusion.Size = New System.Drawing.Size(237, 17)
        Me.lbShortInclusion.TabIndex = 27
        Me.lbShortInclusion.Text = "     2. Inclusion's short semiaxis  (b)"
        '
        'tbShort
        '
        Me.tbShort.Location = New System.Drawing.Point(403, 72)
        Me.tbShort.Name = "tbShort"
        Me.tbShort.Size = New System.Drawing.Size(132, 20)
        Me.tbShort.TabIndex = 1
        '
        'lbRatio
        '
        Me.lbRatio.AutoSize = True
        Me.lbRatio.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRatio.Location = New System.Drawing.Point(60, 115)
        Me.lbRatio.Name = "lbRatio"
        Me.lbRatio.Size = New System.Drawing.Size(69, 15)
        Me.lbRatio.TabIndex = 30
        Me.lbRatio.Text = "     a/b ratio:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.HelpGeologic.SetError(Me.Label7, " Select the closest a/b ratio to your ratio as computed above")
        Me.Label7.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(50, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(278, 17)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "     3. Select a/b from the available options"
        '
        'cbRatio
        '
        Me.cbRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRatio.FormattingEnabled = True
        Me.cbRatio.Items.AddRange(New Object() {"1", "10", "20"})
        Me.cbRatio.Location = New System.Drawing.Point(403, 159)
        Me.cbRatio.Name = "cbRatio"
        Me.cbRatio.Size = New System.Drawing.Size(132, 21)
        Me.cbRatio.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(165, 229)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = " "
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(140, 205)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(382, 166)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 106
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(355, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 63)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "٭"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label1.Location = New System.Drawing.Point(355, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 63)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "٭"
        '
        'HelpGeologic
        '
        Me.HelpGeologic.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.HelpGeologic.ContainerControl = Me
        Me.HelpGeologic.Icon = CType(resources.GetObject("HelpGeologic.Icon"), System.Drawing.Icon)
        Me.HelpGeologic.RightToLeft = True
        '
        'GeologicalStructure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 465)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbRatio)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbRatio)
        Me.Controls.Add(Me.tbShortInclusion2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbShortInclusion)
        Me.Controls.Add(Me.tbShort)
        Me.Controls.Add(Me.tbLongInclusion2)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbLongInclusion)
        Me.Controls.Add(Me.tblong)
        Me.Name = "GeologicalStructure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inclusion Geometry"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelpGeologic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btComplete As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbLongInclusion As System.Windows.Forms.Label
    Friend WithEvents tblong As System.Windows.Forms.TextBox
    Friend WithEvents tbLongInclusion2 As System.Windows.Forms.Label
    Friend WithEvents tbShortInclusion2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbShortInclusion As System.Windows.Forms.Label
    Friend WithEvents tbShort As System.Windows.Forms.TextBox
    Friend WithEvents lbRatio As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbRatio As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HelpGeologic As System.Windows.Forms.ErrorProvider
End Class
