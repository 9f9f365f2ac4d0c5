<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomeForm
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HomeForm))
        Me.btnAqui = New System.Windows.Forms.Button()
        Me.btnInject = New System.Windows.Forms.Button()
        Me.btnTrans = New System.Windows.Forms.Button()
        Me.btnGeo = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.cb4 = New System.Windows.Forms.CheckBox()
        Me.btnExportGraph = New System.Windows.Forms.Button()
        Me.chGraph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnExportDataTable = New System.Windows.Forms.Button()
        Me.dgResults = New System.Windows.Forms.DataGridView()
        Me.lbGrid = New System.Windows.Forms.Label()
        Me.lbGraph = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPlume = New System.Windows.Forms.Button()
        Me.btnResult = New System.Windows.Forms.Button()
        Me.cb5 = New System.Windows.Forms.CheckBox()
        Me.cb6 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.lbHelp = New System.Windows.Forms.Label()
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAqui
        '
        Me.btnAqui.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAqui.Location = New System.Drawing.Point(26, 106)
        Me.btnAqui.Name = "btnAqui"
        Me.btnAqui.Size = New System.Drawing.Size(237, 23)
        Me.btnAqui.TabIndex = 0
        Me.btnAqui.Text = "General Data"
        Me.btnAqui.UseVisualStyleBackColor = True
        '
        'btnInject
        '
        Me.btnInject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInject.Location = New System.Drawing.Point(26, 257)
        Me.btnInject.Name = "btnInject"
        Me.btnInject.Size = New System.Drawing.Size(237, 23)
        Me.btnInject.TabIndex = 3
        Me.btnInject.Text = "Injection Modes"
        Me.btnInject.UseVisualStyleBackColor = True
        '
        'btnTrans
        '
        Me.btnTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTrans.Location = New System.Drawing.Point(26, 206)
        Me.btnTrans.Name = "btnTrans"
        Me.btnTrans.Size = New System.Drawing.Size(237, 23)
        Me.btnTrans.TabIndex = 2
        Me.btnTrans.Text = "Transport Mechanisms"
        Me.btnTrans.UseVisualStyleBackColor = True
        '
        'btnGeo
        '
        Me.btnGeo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeo.Location = New System.Drawing.Point(26, 156)
        Me.btnGeo.Name = "btnGeo"
        Me.btnGeo.Size = New System.Drawing.Size(237, 23)
        Me.btnGeo.TabIndex = 1
        Me.btnGeo.Text = "Inclusion Geometry"
        Me.btnGeo.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(23, 463)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(236, 36)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "Run"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.BackColor = System.Drawing.Color.Green
        Me.cb1.ForeColor = System.Drawing.Color.Green
        Me.cb1.Location = New System.Drawing.Point(285, 111)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(15, 14)
        Me.cb1.TabIndex = 6
        Me.cb1.UseVisualStyleBackColor = False
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.BackColor = System.Drawing.Color.Green
        Me.cb2.ForeColor = System.Drawing.Color.Green
        Me.cb2.Location = New System.Drawing.Point(285, 161)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(15, 14)
        Me.cb2.TabIndex = 7
        Me.cb2.UseVisualStyleBackColor = False
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.BackColor = System.Drawing.Color.Green
        Me.cb3.ForeColor = System.Drawing.Color.Green
        Me.cb3.Location = New System.Drawing.Point(285, 211)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(15, 14)
        Me.cb3.TabIndex = 8
        Me.cb3.UseVisualStyleBackColor = False
        '
        'cb4
        '
        Me.cb4.AutoSize = True
        Me.cb4.BackColor = System.Drawing.Color.Green
        Me.cb4.ForeColor = System.Drawing.Color.Green
        Me.cb4.Location = New System.Drawing.Point(285, 262)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(15, 14)
        Me.cb4.TabIndex = 9
        Me.cb4.UseVisualStyleBackColor = False
        '
        'btnExportGraph
        '
        Me.btnExportGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportGraph.Location = New System.Drawing.Point(636, 435)
        Me.btnExportGraph.Name = "btnExportGraph"
        Me.btnExportGraph.Size = New System.Drawing.Size(178, 25)
        Me.btnExportGraph.TabIndex = 24
        Me.btnExportGraph.Text = "Export Graph Data"
        Me.btnExportGraph.UseVisualStyleBackColor = True
        Me.btnExportGraph.Visible = False
        '
        'chGraph
        '
        ChartArea1.Name = "ChartArea1"
        Me.chGraph.ChartAreas.Add(ChartArea1)
        Me.chGraph.Location = New System.Drawing.Point(474, 111)
        Me.chGraph.Name = "chGraph"
        Series1.ChartArea = "ChartArea1"
        Series1.Name = "Series1"
        Me.chGraph.Series.Add(Series1)
        Me.chGraph.Size = New System.Drawing.Size(474, 243)
        Me.chGraph.TabIndex = 22
        Me.chGraph.Text = "Chart1"
        Me.chGraph.Visible = False
        '
        'btnExportDataTable
        '
        Me.btnExportDataTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportDataTable.Location = New System.Drawing.Point(636, 471)
        Me.btnExportDataTable.Name = "btnExportDataTable"
        Me.btnExportDataTable.Size = New System.Drawing.Size(178, 25)
        Me.btnExportDataTable.TabIndex = 25
        Me.btnExportDataTable.Text = "Export Table Data"
        Me.btnExportDataTable.UseVisualStyleBackColor = True
        Me.btnExportDataTable.Visible = False
        '
        'dgResults
        '
        Me.dgResults.AllowUserToAddRows = False
        Me.dgResults.AllowUserToDeleteRows = False
        Me.dgResults.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgResults.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgResults.Location = New System.Drawing.Point(982, 110)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgResults.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgResults.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgResults.Size = New System.Drawing.Size(252, 463)
        Me.dgResults.TabIndex = 23
        Me.dgResults.Visible = False
        '
        'lbGrid
        '
        Me.lbGrid.AutoSize = True
        Me.lbGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGrid.Location = New System.Drawing.Point(1038, 71)
        Me.lbGrid.Name = "lbGrid"
        Me.lbGrid.Size = New System.Drawing.Size(108, 24)
        Me.lbGrid.TabIndex = 33
        Me.lbGrid.Text = "Tailing Data"
        '
        'lbGraph
        '
        Me.lbGraph.AutoSize = True
        Me.lbGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGraph.Location = New System.Drawing.Point(622, 71)
        Me.lbGraph.Name = "lbGraph"
        Me.lbGraph.Size = New System.Drawing.Size(232, 24)
        Me.lbGraph.TabIndex = 34
        Me.lbGraph.Text = "Entire Breakthrough Curve"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(22, 505)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(237, 35)
        Me.btnRefresh.TabIndex = 35
        Me.btnRefresh.Text = "Reset"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(464, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 24)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Results:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(914, 720)
        Me.ShapeContainer1.TabIndex = 38
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.BorderWidth = 3
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 23
        Me.LineShape4.X2 = 267
        Me.LineShape4.Y1 = 446
        Me.LineShape4.Y2 = 446
        '
        'LineShape3
        '
        Me.LineShape3.BorderWidth = 3
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 22
        Me.LineShape3.X2 = 266
        Me.LineShape3.Y1 = 590
        Me.LineShape3.Y2 = 590
        '
        'LineShape2
        '
        Me.LineShape2.BorderWidth = 3
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 23
        Me.LineShape2.X2 = 267
        Me.LineShape2.Y1 = 38
        Me.LineShape2.Y2 = 38
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 3
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 470
        Me.LineShape1.X2 = 714
        Me.LineShape1.Y1 = 36
        Me.LineShape1.Y2 = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 24)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Input Data:"
        '
        'btnPlume
        '
        Me.btnPlume.Enabled = False
        Me.btnPlume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlume.Location = New System.Drawing.Point(26, 310)
        Me.btnPlume.Name = "btnPlume"
        Me.btnPlume.Size = New System.Drawing.Size(237, 24)
        Me.btnPlume.TabIndex = 44
        Me.btnPlume.Text = "Wide Plume (Optional)"
        Me.btnPlume.UseVisualStyleBackColor = True
        '
        'btnResult
        '
        Me.btnResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResult.Location = New System.Drawing.Point(26, 362)
        Me.btnResult.Name = "btnResult"
        Me.btnResult.Size = New System.Drawing.Size(237, 23)
        Me.btnResult.TabIndex = 5
        Me.btnResult.Text = "Output Format"
        Me.btnResult.UseVisualStyleBackColor = True
        '
        'cb5
        '
        Me.cb5.AutoSize = True
        Me.cb5.BackColor = System.Drawing.Color.Green
        Me.cb5.ForeColor = System.Drawing.Color.Green
        Me.cb5.Location = New System.Drawing.Point(285, 315)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(15, 14)
        Me.cb5.TabIndex = 47
        Me.cb5.UseVisualStyleBackColor = False
        '
        'cb6
        '
        Me.cb6.AutoSize = True
        Me.cb6.BackColor = System.Drawing.Color.Green
        Me.cb6.ForeColor = System.Drawing.Color.Green
        Me.cb6.Location = New System.Drawing.Point(285, 367)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(15, 14)
        Me.cb6.TabIndex = 48
        Me.cb6.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label12.Location = New System.Drawing.Point(41, 592)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(40, 40)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "٭"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(37, 621)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 59)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "٭"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(84, 614)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 18)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Select from Menu"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(84, 643)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 18)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "Input Required"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(39, 621)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 59)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "٭"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 421)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 24)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "Control:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 562)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 24)
        Me.Label8.TabIndex = 121
        Me.Label8.Text = "Legend:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(84, 676)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "Help"
        '
        'lbHelp
        '
        Me.lbHelp.Image = CType(resources.GetObject("lbHelp.Image"), System.Drawing.Image)
        Me.lbHelp.Location = New System.Drawing.Point(41, 671)
        Me.lbHelp.Name = "lbHelp"
        Me.lbHelp.Size = New System.Drawing.Size(37, 29)
        Me.lbHelp.TabIndex = 124
        Me.lbHelp.Text = " "
        '
        'HomeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(914, 720)
        Me.Controls.Add(Me.lbHelp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cb6)
        Me.Controls.Add(Me.cb5)
        Me.Controls.Add(Me.btnResult)
        Me.Controls.Add(Me.btnPlume)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lbGraph)
        Me.Controls.Add(Me.lbGrid)
        Me.Controls.Add(Me.btnExportGraph)
        Me.Controls.Add(Me.chGraph)
        Me.Controls.Add(Me.btnExportDataTable)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.cb4)
        Me.Controls.Add(Me.cb3)
        Me.Controls.Add(Me.cb2)
        Me.Controls.Add(Me.cb1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnGeo)
        Me.Controls.Add(Me.btnTrans)
        Me.Controls.Add(Me.btnInject)
        Me.Controls.Add(Me.btnAqui)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "HomeForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Main Menu"
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAqui As System.Windows.Forms.Button
    Friend WithEvents btnInject As System.Windows.Forms.Button
    Friend WithEvents btnTrans As System.Windows.Forms.Button
    Friend WithEvents btnGeo As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb3 As System.Windows.Forms.CheckBox
    Friend WithEvents cb4 As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportGraph As System.Windows.Forms.Button
    Friend WithEvents chGraph As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnExportDataTable As System.Windows.Forms.Button
    Friend WithEvents lbGrid As System.Windows.Forms.Label
    Friend WithEvents lbGraph As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPlume As System.Windows.Forms.Button
    Friend WithEvents btnResult As System.Windows.Forms.Button
    Friend WithEvents cb5 As System.Windows.Forms.CheckBox
    Friend WithEvents cb6 As System.Windows.Forms.CheckBox
    Private WithEvents dgResults As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents lbHelp As System.Windows.Forms.Label
End Class
