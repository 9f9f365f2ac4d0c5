<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Results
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
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.chGraph = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.dgResults = New System.Windows.Forms.DataGridView()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chGraph
        '
        ChartArea3.Name = "ChartArea1"
        Me.chGraph.ChartAreas.Add(ChartArea3)
        Me.chGraph.Location = New System.Drawing.Point(12, 54)
        Me.chGraph.Name = "chGraph"
        Series3.ChartArea = "ChartArea1"
        Series3.Name = "Series1"
        Me.chGraph.Series.Add(Series3)
        Me.chGraph.Size = New System.Drawing.Size(368, 220)
        Me.chGraph.TabIndex = 13
        Me.chGraph.Text = "Chart1"
        Me.chGraph.Visible = False
        '
        'dgResults
        '
        Me.dgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResults.Location = New System.Drawing.Point(394, 12)
        Me.dgResults.Name = "dgResults"
        Me.dgResults.Size = New System.Drawing.Size(240, 436)
        Me.dgResults.TabIndex = 14
        Me.dgResults.Visible = False
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(12, 353)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(368, 23)
        Me.btnExport.TabIndex = 15
        Me.btnExport.Text = "Export Graph Data"
        Me.btnExport.UseVisualStyleBackColor = True
        Me.btnExport.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 391)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(368, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Export Table Data"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 473)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.dgResults)
        Me.Controls.Add(Me.chGraph)
        Me.Name = "Results"
        Me.Text = "Results"
        CType(Me.chGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chGraph As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents dgResults As System.Windows.Forms.DataGridView
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
