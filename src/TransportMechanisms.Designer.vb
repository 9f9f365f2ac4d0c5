<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransportMechanisms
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TransportMechanisms))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbAdvecRatio = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbShortInclusion = New System.Windows.Forms.Label()
        Me.tbBHydra = New System.Windows.Forms.TextBox()
        Me.btComplete = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbLongInclusion = New System.Windows.Forms.Label()
        Me.tbAhydra = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAdv = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbDiff = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbDiffRatio = New System.Windows.Forms.Label()
        Me.cbDiff = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbSop = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbSopRatio = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbBackSop = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbSop = New System.Windows.Forms.TextBox()
        Me.lbRi = New System.Windows.Forms.Label()
        Me.lbRb = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbVariance = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblComparison = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.HelpTransport = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.HelpTransport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.HelpTransport.SetError(Me.Label7, "Select the closest K/Khb ratio to your computed ratio")
        Me.Label7.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(301, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(263, 15)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "     Select K/Khb ratio from the available options"
        '
        'lbAdvecRatio
        '
        Me.lbAdvecRatio.AutoSize = True
        Me.lbAdvecRatio.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAdvecRatio.Location = New System.Drawing.Point(57, 117)
        Me.lbAdvecRatio.Name = "lbAdvecRatio"
        Me.lbAdvecRatio.Size = New System.Drawing.Size(89, 15)
        Me.lbAdvecRatio.TabIndex = 47
        Me.lbAdvecRatio.Text = "     K/Khb ratio="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(797, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 15)
        Me.Label3.TabIndex = 45
        Me.Label3.Tag = "d"
        Me.Label3.Text = "(m/d)"
        '
        'lbShortInclusion
        '
        Me.lbShortInclusion.AutoSize = True
        Me.HelpTransport.SetError(Me.lbShortInclusion, " Hydraulic conductivity is assumed homogeneous and anisotropic constant in the back" & _
        "ground. Horizontal component of the hydraulic conductivity is requested here ")
        Me.lbShortInclusion.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShortInclusion.Location = New System.Drawing.Point(41, 85)
        Me.lbShortInclusion.Name = "lbShortInclusion"
        Me.lbShortInclusion.Size = New System.Drawing.Size(382, 17)
        Me.lbShortInclusion.TabIndex = 44
        Me.lbShortInclusion.Text = "     2. Background's horizontal hydraulic conductivity (Khb)"
        '
        'tbBHydra
        '
        Me.tbBHydra.Location = New System.Drawing.Point(646, 82)
        Me.tbBHydra.Name = "tbBHydra"
        Me.tbBHydra.Size = New System.Drawing.Size(132, 20)
        Me.tbBHydra.TabIndex = 1
        '
        'btComplete
        '
        Me.btComplete.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btComplete.Location = New System.Drawing.Point(377, 608)
        Me.btComplete.Name = "btComplete"
        Me.btComplete.Size = New System.Drawing.Size(132, 30)
        Me.btComplete.TabIndex = 8
        Me.btComplete.Text = "Complete"
        Me.btComplete.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(797, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "(m/d)"
        '
        'lbLongInclusion
        '
        Me.lbLongInclusion.AutoSize = True
        Me.HelpTransport.SetError(Me.lbLongInclusion, " Hydraulic conductivity is assumed homogeneous and isotropic constant inside the in" & _
        "clusion")
        Me.lbLongInclusion.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLongInclusion.Location = New System.Drawing.Point(42, 59)
        Me.lbLongInclusion.Name = "lbLongInclusion"
        Me.lbLongInclusion.Size = New System.Drawing.Size(278, 17)
        Me.lbLongInclusion.TabIndex = 39
        Me.lbLongInclusion.Text = "     1. Inclusion's hydraulic conductivity (K)"
        '
        'tbAhydra
        '
        Me.tbAhydra.Location = New System.Drawing.Point(646, 56)
        Me.tbAhydra.Name = "tbAhydra"
        Me.tbAhydra.Size = New System.Drawing.Size(132, 20)
        Me.tbAhydra.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Miriam", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(373, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 23)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Advection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Miriam", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(373, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Diffusion"
        '
        'cbAdv
        '
        Me.cbAdv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdv.FormattingEnabled = True
        Me.cbAdv.Items.AddRange(New Object() {"0.0001", "0.001", "0.01", "0.1", "1.0", "10"})
        Me.cbAdv.Location = New System.Drawing.Point(646, 114)
        Me.cbAdv.Name = "cbAdv"
        Me.cbAdv.Size = New System.Drawing.Size(132, 21)
        Me.cbAdv.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.HelpTransport.SetError(Me.Label4, " Effective diffusion coefficient is the modified molecular diffusion coefficient" & _
        " that takes into account the porosity and turtuosity of the aquifer")
        Me.Label4.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(44, 290)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "     4. Effective diffusion coefficient (Deff)"
        '
        'tbDiff
        '
        Me.tbDiff.Location = New System.Drawing.Point(647, 287)
        Me.tbDiff.Name = "tbDiff"
        Me.tbDiff.Size = New System.Drawing.Size(132, 20)
        Me.tbDiff.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(797, 287)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 15)
        Me.Label8.TabIndex = 60
        Me.Label8.Tag = "d"
        Me.Label8.Text = "(m²/d)"
        '
        'lbDiffRatio
        '
        Me.lbDiffRatio.AutoSize = True
        Me.HelpTransport.SetError(Me.lbDiffRatio, "Peclet Number= (U/n)*(0.75*a)/Deff")
        Me.lbDiffRatio.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiffRatio.Location = New System.Drawing.Point(44, 324)
        Me.lbDiffRatio.Name = "lbDiffRatio"
        Me.lbDiffRatio.Size = New System.Drawing.Size(129, 15)
        Me.lbDiffRatio.TabIndex = 61
        Me.lbDiffRatio.Text = "           Peclet Number="
        '
        'cbDiff
        '
        Me.cbDiff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiff.FormattingEnabled = True
        Me.cbDiff.Items.AddRange(New Object() {"100", "1000", "10000", "100000", "1000000", "Infinity"})
        Me.cbDiff.Location = New System.Drawing.Point(647, 321)
        Me.cbDiff.Name = "cbDiff"
        Me.cbDiff.Size = New System.Drawing.Size(132, 21)
        Me.cbDiff.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.HelpTransport.SetError(Me.Label10, "Select the closest Peclet Number to your computed Peclet Number")
        Me.Label10.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(275, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(285, 15)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "     Select Peclet Number from the available options"
        '
        'cbSop
        '
        Me.cbSop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSop.FormattingEnabled = True
        Me.cbSop.Items.AddRange(New Object() {"0.05", "0.1", "0.2", "1", "5", "10", "20"})
        Me.cbSop.Location = New System.Drawing.Point(646, 544)
        Me.cbSop.Name = "cbSop"
        Me.cbSop.Size = New System.Drawing.Size(132, 21)
        Me.cbSop.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.HelpTransport.SetError(Me.Label11, "Select the closest R/Rb ratio to your computed R/Rb ratio")
        Me.Label11.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(299, 546)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(258, 15)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "     Select R/Rb ratio from the available options"
        '
        'lbSopRatio
        '
        Me.lbSopRatio.AutoSize = True
        Me.lbSopRatio.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSopRatio.Location = New System.Drawing.Point(67, 546)
        Me.lbSopRatio.Name = "lbSopRatio"
        Me.lbSopRatio.Size = New System.Drawing.Size(84, 15)
        Me.lbSopRatio.TabIndex = 71
        Me.lbSopRatio.Text = "     R/Rb ratio="
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(797, 487)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.TabIndex = 70
        Me.Label13.Tag = "d"
        Me.Label13.Text = "(mL/gr)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.HelpTransport.SetError(Me.Label14, " Sorption distribution coefficient is homogeneous and isotropic constant in the b" & _
        "ackground. Sorption mechanism is assumed equilibrium with linear isotherm")
        Me.Label14.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(44, 484)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(373, 17)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "     6. Background's sorption distribution coefficient (Kdb)"
        '
        'tbBackSop
        '
        Me.tbBackSop.Location = New System.Drawing.Point(646, 484)
        Me.tbBackSop.Name = "tbBackSop"
        Me.tbBackSop.Size = New System.Drawing.Size(132, 20)
        Me.tbBackSop.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(797, 428)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 15)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "(mL/gr)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.HelpTransport.SetError(Me.Label16, " Sorption distribution coefficient is homogeneous and isotropic constant inside t" & _
        "he inclusion. Sorption mechanism is assumed equilibrium with linear isotherm")
        Me.Label16.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(44, 425)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(344, 17)
        Me.Label16.TabIndex = 66
        Me.Label16.Text = "     5. Inclusion's sorption distribution coefficient (Kd)"
        '
        'tbSop
        '
        Me.tbSop.Location = New System.Drawing.Point(646, 425)
        Me.tbSop.Name = "tbSop"
        Me.tbSop.Size = New System.Drawing.Size(132, 20)
        Me.tbSop.TabIndex = 6
        '
        'lbRi
        '
        Me.lbRi.AutoSize = True
        Me.HelpTransport.SetError(Me.lbRi, " Retardation Coefficient is computed as: R=1+ Kd*ρ/n")
        Me.lbRi.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRi.Location = New System.Drawing.Point(43, 457)
        Me.lbRi.Name = "lbRi"
        Me.lbRi.Size = New System.Drawing.Size(253, 15)
        Me.lbRi.TabIndex = 76
        Me.lbRi.Text = "             Inclusion's Retardation Coefficient (R)"
        '
        'lbRb
        '
        Me.lbRb.AutoSize = True
        Me.HelpTransport.SetError(Me.lbRb, " Retardation Coefficient is computed as: Rb=1+ Kdb*ρ/n")
        Me.lbRb.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRb.Location = New System.Drawing.Point(44, 515)
        Me.lbRb.Name = "lbRb"
        Me.lbRb.Size = New System.Drawing.Size(273, 15)
        Me.lbRb.TabIndex = 78
        Me.lbRb.Text = "            Background's Retardation Coefficient (Rb)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Miriam", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(373, 384)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 23)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Sorption "
        '
        'cbVariance
        '
        Me.cbVariance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVariance.FormattingEnabled = True
        Me.cbVariance.Items.AddRange(New Object() {"0.5", "2", "4", "8"})
        Me.cbVariance.Location = New System.Drawing.Point(647, 157)
        Me.cbVariance.Name = "cbVariance"
        Me.cbVariance.Size = New System.Drawing.Size(132, 21)
        Me.cbVariance.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.HelpTransport.SetError(Me.Label9, " The ratio of vertical to horizontal hydraulic conductivity in background is defi" & _
        "ned based on Self-Consistent Approximation as a function of a/b and σ²")
        Me.Label9.Font = New System.Drawing.Font("Miriam", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(42, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(434, 17)
        Me.Label9.TabIndex = 96
        Me.Label9.Text = "     3. Variance of logarithm of hydraulic conductivity of aquifer (σ²) "
        '
        'lblComparison
        '
        Me.lblComparison.AutoSize = True
        Me.lblComparison.Font = New System.Drawing.Font("Miriam", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComparison.Location = New System.Drawing.Point(67, 201)
        Me.lblComparison.Name = "lblComparison"
        Me.lblComparison.Size = New System.Drawing.Size(537, 15)
        Me.lblComparison.TabIndex = 97
        Me.lblComparison.Text = "   σ² only affects the ratio of background's vertical to horizontal hydraulic cond" & _
            "uctivity which is here: "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label5.Location = New System.Drawing.Point(598, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 63)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "٭"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label12.Location = New System.Drawing.Point(599, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 63)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "٭"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label17.Location = New System.Drawing.Point(599, 300)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 63)
        Me.Label17.TabIndex = 112
        Me.Label17.Text = "٭"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label18.Location = New System.Drawing.Point(598, 524)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 63)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "٭"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(599, 461)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 63)
        Me.Label21.TabIndex = 115
        Me.Label21.Text = "٭"
        '
        'HelpTransport
        '
        Me.HelpTransport.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.HelpTransport.ContainerControl = Me
        Me.HelpTransport.Icon = CType(resources.GetObject("HelpTransport.Icon"), System.Drawing.Icon)
        Me.HelpTransport.RightToLeft = True
        '
        'TransportMechanisms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(851, 659)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblComparison)
        Me.Controls.Add(Me.cbVariance)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lbRb)
        Me.Controls.Add(Me.lbRi)
        Me.Controls.Add(Me.cbSop)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbSopRatio)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.tbBackSop)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.tbSop)
        Me.Controls.Add(Me.cbDiff)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbDiffRatio)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbDiff)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbAdv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbAdvecRatio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbShortInclusion)
        Me.Controls.Add(Me.tbBHydra)
        Me.Controls.Add(Me.btComplete)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbLongInclusion)
        Me.Controls.Add(Me.tbAhydra)
        Me.Name = "TransportMechanisms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transport Mechanisms"
        CType(Me.HelpTransport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbAdvecRatio As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbShortInclusion As System.Windows.Forms.Label
    Friend WithEvents tbBHydra As System.Windows.Forms.TextBox
    Friend WithEvents btComplete As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbLongInclusion As System.Windows.Forms.Label
    Friend WithEvents tbAhydra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbAdv As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbDiffRatio As System.Windows.Forms.Label
    Friend WithEvents cbDiff As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbSop As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbSopRatio As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbBackSop As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbSop As System.Windows.Forms.TextBox
    Friend WithEvents lbRi As System.Windows.Forms.Label
    Friend WithEvents lbRb As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbVariance As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblComparison As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents HelpTransport As System.Windows.Forms.ErrorProvider
End Class
