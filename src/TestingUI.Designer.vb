<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestingUI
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
        Me.tbSimNum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExportGraph = New System.Windows.Forms.Button()
        Me.chGraph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnExportDataTable = New System.Windows.Forms.Button()
        Me.dgResults = New System.Windows.Forms.DataGridView()
        Me.btnK = New System.Windows.Forms.Button()
        Me.tbRatio = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnkMod = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbtest = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dec = New System.Windows.Forms.TextBox()
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSimNum
        '
        Me.tbSimNum.Location = New System.Drawing.Point(12, 34)
        Me.tbSimNum.Name = "tbSimNum"
        Me.tbSimNum.Size = New System.Drawing.Size(95, 20)
        Me.tbSimNum.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Simulation Number"
        '
        'btnExportGraph
        '
        Me.btnExportGraph.Location = New System.Drawing.Point(274, 377)
        Me.btnExportGraph.Name = "btnExportGraph"
        Me.btnExportGraph.Size = New System.Drawing.Size(368, 23)
        Me.btnExportGraph.TabIndex = 19
        Me.btnExportGraph.Text = "Export Graph Data"
        Me.btnExportGraph.UseVisualStyleBackColor = True
        '
        'chGraph
        '
        ChartArea1.Name = "ChartArea1"
        Me.chGraph.ChartAreas.Add(ChartArea1)
        Me.chGraph.Location = New System.Drawing.Point(284, 65)
        Me.chGraph.Name = "chGraph"
        Series1.ChartArea = "ChartArea1"
        Series1.Name = "Series1"
        Me.chGraph.Series.Add(Series1)
        Me.chGraph.Size = New System.Drawing.Size(368, 220)
        Me.chGraph.TabIndex = 17
        Me.chGraph.Text = "Chart1"
        Me.chGraph.Visible = False
        '
        'btnExportDataTable
        '
        Me.btnExportDataTable.Location = New System.Drawing.Point(274, 415)
        Me.btnExportDataTable.Name = "btnExportDataTable"
        Me.btnExportDataTable.Size = New System.Drawing.Size(368, 23)
        Me.btnExportDataTable.TabIndex = 20
        Me.btnExportDataTable.Text = "Export Table Data"
        Me.btnExportDataTable.UseVisualStyleBackColor = True
        '
        'dgResults
        '
        Me.dgResults.AllowUserToAddRows = False
        Me.dgResults.AllowUserToDeleteRows = False
        Me.dgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResults.Location = New System.Drawing.Point(666, 23)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.ReadOnly = True
        Me.dgResults.Size = New System.Drawing.Size(240, 436)
        Me.dgResults.TabIndex = 18
        Me.dgResults.Visible = False
        '
        'btnK
        '
        Me.btnK.Location = New System.Drawing.Point(274, 319)
        Me.btnK.Name = "btnK"
        Me.btnK.Size = New System.Drawing.Size(368, 23)
        Me.btnK.TabIndex = 21
        Me.btnK.Text = "K"
        Me.btnK.UseVisualStyleBackColor = True
        '
        'tbRatio
        '
        Me.tbRatio.Location = New System.Drawing.Point(12, 91)
        Me.tbRatio.Name = "tbRatio"
        Me.tbRatio.Size = New System.Drawing.Size(95, 20)
        Me.tbRatio.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Ratio"
        '
        'btnkMod
        '
        Me.btnkMod.Location = New System.Drawing.Point(274, 348)
        Me.btnkMod.Name = "btnkMod"
        Me.btnkMod.Size = New System.Drawing.Size(368, 23)
        Me.btnkMod.TabIndex = 24
        Me.btnkMod.Text = "New K"
        Me.btnkMod.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(62, 234)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 23)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Run BatchFileTest"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbtest
        '
        Me.lbtest.AutoSize = True
        Me.lbtest.Location = New System.Drawing.Point(45, 167)
        Me.lbtest.Name = "lbtest"
        Me.lbtest.Size = New System.Drawing.Size(19, 13)
        Me.lbtest.TabIndex = 26
        Me.lbtest.Text = "36"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(48, 377)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 23)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dec
        '
        Me.dec.Location = New System.Drawing.Point(48, 348)
        Me.dec.Name = "dec"
        Me.dec.Size = New System.Drawing.Size(100, 20)
        Me.dec.TabIndex = 28
        '
        'TestingUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 495)
        Me.Controls.Add(Me.dec)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lbtest)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnkMod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbRatio)
        Me.Controls.Add(Me.btnK)
        Me.Controls.Add(Me.btnExportGraph)
        Me.Controls.Add(Me.chGraph)
        Me.Controls.Add(Me.btnExportDataTable)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbSimNum)
        Me.Name = "TestingUI"
        Me.Text = "TestingUI"
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbSimNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExportGraph As System.Windows.Forms.Button
    Friend WithEvents chGraph As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnExportDataTable As System.Windows.Forms.Button
    Friend WithEvents dgResults As System.Windows.Forms.DataGridView
    Friend WithEvents btnK As System.Windows.Forms.Button
    Friend WithEvents tbRatio As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnkMod As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbtest As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents dec As System.Windows.Forms.TextBox
End Class
