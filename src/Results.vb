' Shows results on a form: Graph draws paired x/y lists as a line chart, and PopulateGrid shows
' fraction strings beside values in a grid. Graph scales its x-axis ticks with GetXInterval and
' rounds the axis end up to a whole tick. GetPercentDataTable builds the grid's table. Both list
' pairs are matched by index, so each second list must be at least as long as the first.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Results

    Public Sub Graph(ByVal xCords As List(Of Decimal), ByVal yCords As List(Of Decimal))
        Dim dt As New DataTable
        dt.Columns.Add("x", GetType(Decimal))
        dt.Columns.Add("y", GetType(Decimal))

        Dim remain As Decimal
        For i = 0 To xCords.Count - 1
            dt.Rows.Add(xCords(i), yCords(i))
        Next

        Dim minx As Integer = 0
        ' Reads index 100, so both lists need at least 101 entries; the y-axis range likewise
        ' comes from entries 0 and 100.
        Dim maxx As Integer = xCords.Item(100)

        Dim miny As Decimal = yCords.Item(0)
        Dim maxy As Decimal = yCords.Item(100)

        Dim xInterval As Integer = GetXInterval(maxx)
        If xCords.Item(0) < 0 Then
            minx = CInt(xCords.Item(0)) - xInterval
        ElseIf xCords.Item(0) < 0 And xCords.Item(0) < xInterval Then
            minx = 0
        End If

        ' Rounds the axis end up to the next tick: for 237 with interval 100, remain is 37 and
        ' maxx becomes 237 + 63 = 300.
        remain = maxx Mod xInterval
        If remain > 0 Then
            maxx = CInt(xCords.Item(100)) + (xInterval - remain)
        End If

        ' The extra point at the padded maximum, with y of 1, carries the line to the axis end.
        dt.Rows.Add(maxx, 1)

        With chGraph.ChartAreas(0)
            .AxisX.Interval = xInterval
            .AxisX.Minimum = minx
            .AxisX.Maximum = maxx

            .AxisY.Minimum = miny
            .AxisY.Maximum = maxy
            .AxisY.Interval = 0.1

            .AxisX.Title = "Number of Additional Pore Volume Counts"
            .AxisY.Title = "Mass Fraction"
        End With

        With chGraph.Series(0)
            .Points.DataBind(dt.DefaultView, "x", "y", Nothing)

            .ChartType = SeriesChartType.Line
            .BorderWidth = 4

        End With

        chGraph.Visible = True
    End Sub


    Public Sub PopulateGrid(ByVal Percents As List(Of String), ByVal Values As List(Of Decimal))
        Dim dt As DataTable = GetPercentDataTable(Percents, Values)

        dgResults.DataSource = dt
        dgResults.Visible = True
    End Sub

    Private Function GetPercentDataTable(ByVal Percents As List(Of String), ByVal Values As List(Of Decimal)) As DataTable
        Dim dtReturn As New DataTable
        dtReturn.Columns.Add("Percents", GetType(String))
        dtReturn.Columns.Add("Values", GetType(Decimal))

        For i = 0 To Percents.Count - 1
            ' A fraction string such as "0.25" becomes "25%"; CDbl throws on text it cannot parse.
            dtReturn.Rows.Add(String.Format("{0}{1}", CDbl(Percents.Item(i)) * 100, "%"), Values.Item(i))
        Next

        Return dtReturn
    End Function

    Private Function GetXInterval(ByVal Value As Integer) As Integer
        Dim i As Integer = 0

        ' A value of 0 to 10, or a negative one, gets interval 1, while 237 gets 100.
        Select Case Value
            Case Is <= 10
                i = 1
            Case Is <= 100
                i = 10
            Case Is <= 1000
                i = 100
            Case Is <= 10000
                i = 1000
            Case Is <= 100000
                i = 10000
            Case Is <= 1000000
                i = 100000
            Case Is > 1000000
                i = 1000000
        End Select

        Return i
    End Function

End Class
