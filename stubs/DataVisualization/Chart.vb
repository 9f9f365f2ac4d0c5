' Stand-in for System.Windows.Forms.DataVisualization, whose Mono build throws NotImplementedException
' at ChartAreas.Add. It holds only what the forms use, and draws the first chart area: both axes
' over Minimum..Maximum with a labelled tick every Interval, both titles, and each series' bound
' points as a line BorderWidth wide.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Exit Sub
            Dim oArea As ChartArea = ChartAreas(0)
            Dim g As Graphics = e.Graphics
            Dim oPlot As New Rectangle(60, 10, Width - 75, Height - 60)
            ' Minimum and Maximum default to 0 here, and an axis left that way makes nothing draw;
            ' the library scales an unset axis bound to the data.
            If oPlot.Width <= 0 OrElse oPlot.Height <= 0 OrElse oArea.AxisX.Maximum <= oArea.AxisX.Minimum OrElse oArea.AxisY.Maximum <= oArea.AxisY.Minimum Then Exit Sub

            Dim toX = Function(x As Double) CSng(oPlot.Left + (x - oArea.AxisX.Minimum) / (oArea.AxisX.Maximum - oArea.AxisX.Minimum) * oPlot.Width)
            Dim toY = Function(y As Double) CSng(oPlot.Bottom - (y - oArea.AxisY.Minimum) / (oArea.AxisY.Maximum - oArea.AxisY.Minimum) * oPlot.Height)

            g.DrawRectangle(Pens.Black, oPlot)
            DrawTicks(g, oArea.AxisX, Function(v) New PointF(toX(v), oPlot.Bottom), True)
            DrawTicks(g, oArea.AxisY, Function(v) New PointF(oPlot.Left, toY(v)), False)
            If Not String.IsNullOrEmpty(oArea.AxisX.Title) Then
                Dim oSize As SizeF = g.MeasureString(oArea.AxisX.Title, Font)
                g.DrawString(oArea.AxisX.Title, Font, Brushes.Black, oPlot.Left + (oPlot.Width - oSize.Width) / 2, Height - oSize.Height - 2)
            End If
            If Not String.IsNullOrEmpty(oArea.AxisY.Title) Then
                Dim oSize As SizeF = g.MeasureString(oArea.AxisY.Title, Font)
                Dim oState = g.Save()
                g.TranslateTransform(2, oPlot.Top + (oPlot.Height + oSize.Width) / 2)
                g.RotateTransform(-90)
                g.DrawString(oArea.AxisY.Title, Font, Brushes.Black, 0, 0)
                g.Restore(oState)
            End If

            g.SetClip(oPlot)
            ' Each series is drawn as a SteelBlue line in the first area whatever its ChartType
            ' and ChartArea say, where the library draws it by its type in the area it names.
            For Each oSeries As Series In Series
                If oSeries.Points.Count < 2 Then Continue For
                Dim oPoints As PointF() = oSeries.Points.Select(Function(p) New PointF(toX(p.X), toY(p.Y))).ToArray()
                Using oPen As New Pen(Color.SteelBlue, oSeries.BorderWidth)
                    g.DrawLines(oPen, oPoints)
                End Using
            Next
            g.ResetClip()
        End Sub

        Private Sub DrawTicks(ByVal g As Graphics, ByVal oAxis As Axis, ByVal toPoint As Func(Of Double, PointF), ByVal horizontal As Boolean)
            ' An Interval of 0, the default here, draws no ticks or labels; the library chooses an
            ' interval itself.
            If oAxis.Interval <= 0 Then Exit Sub
            Dim count As Integer = CInt(Math.Floor((oAxis.Maximum - oAxis.Minimum) / oAxis.Interval + 0.000001))
            For i As Integer = 0 To count
                Dim v As Double = oAxis.Minimum + i * oAxis.Interval
                Dim p As PointF = toPoint(v)
                Dim label As String = Math.Round(v, 6).ToString()
                Dim oSize As SizeF = g.MeasureString(label, Font)
                If horizontal Then
                    g.DrawLine(Pens.Black, p.X, p.Y, p.X, p.Y + 4)
                    g.DrawString(label, Font, Brushes.Black, p.X - oSize.Width / 2, p.Y + 5)
                Else
                    g.DrawLine(Pens.Black, p.X - 4, p.Y, p.X, p.Y)
                    g.DrawString(label, Font, Brushes.Black, p.X - oSize.Width - 5, p.Y - oSize.Height / 2)
                End If
            Next
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits List(Of ChartArea)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly oChart As Chart

        Public Sub New(ByVal Owner As Chart)
            oChart = Owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Points.oChart = oChart
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public Property Minimum As Double
        Public Property Maximum As Double
        Public Property Interval As Double
        Public Property Title As String
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Inherits List(Of PointD)

        Friend oChart As Chart

        ''' <summary>
        ''' Replaces the points with one per row of the source, read from the named x and y fields.
        ''' </summary>
        Public Sub DataBind(ByVal dataSource As IEnumerable, ByVal xField As String, ByVal yFields As String, ByVal otherFields As String)
            Clear()
            For Each oRow As DataRowView In dataSource
                ' Only one y field is read and otherFields is ignored, where the library accepts
                ' several comma-separated y fields.
                Add(New PointD(Convert.ToDouble(oRow(xField)), Convert.ToDouble(oRow(yFields))))
            Next
            If oChart IsNot Nothing Then oChart.Invalidate()
        End Sub
    End Class

    Public Structure PointD
        Public X As Double
        Public Y As Double

        Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
            X = xValue
            Y = yValue
        End Sub
    End Structure

End Namespace
