<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsentForm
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
        Me.btnRBAgree = New System.Windows.Forms.RadioButton()
        Me.btnRBDisagree = New System.Windows.Forms.RadioButton()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lbDisclaimer = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnRBAgree
        '
        Me.btnRBAgree.AutoSize = True
        Me.btnRBAgree.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRBAgree.Location = New System.Drawing.Point(19, 241)
        Me.btnRBAgree.Name = "btnRBAgree"
        Me.btnRBAgree.Size = New System.Drawing.Size(70, 21)
        Me.btnRBAgree.TabIndex = 0
        Me.btnRBAgree.Text = "I Agree"
        Me.btnRBAgree.UseVisualStyleBackColor = True
        '
        'btnRBDisagree
        '
        Me.btnRBDisagree.AutoSize = True
        Me.btnRBDisagree.Checked = True
        Me.btnRBDisagree.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRBDisagree.Location = New System.Drawing.Point(19, 264)
        Me.btnRBDisagree.Name = "btnRBDisagree"
        Me.btnRBDisagree.Size = New System.Drawing.Size(92, 21)
        Me.btnRBDisagree.TabIndex = 1
        Me.btnRBDisagree.TabStop = True
        Me.btnRBDisagree.Text = "I Disagree"
        Me.btnRBDisagree.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(369, 258)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(119, 27)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(506, 259)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(119, 26)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lbDisclaimer
        '
        Me.lbDisclaimer.AutoSize = True
        Me.lbDisclaimer.Location = New System.Drawing.Point(19, 13)
        Me.lbDisclaimer.Name = "lbDisclaimer"
        Me.lbDisclaimer.Size = New System.Drawing.Size(13, 13)
        Me.lbDisclaimer.TabIndex = 5
        Me.lbDisclaimer.Text = "a"
        '
        'ConsentForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 323)
        Me.Controls.Add(Me.lbDisclaimer)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnRBDisagree)
        Me.Controls.Add(Me.btnRBAgree)
        Me.Name = "ConsentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Disclaimer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRBAgree As System.Windows.Forms.RadioButton
    Friend WithEvents btnRBDisagree As System.Windows.Forms.RadioButton
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbDisclaimer As System.Windows.Forms.Label
End Class
