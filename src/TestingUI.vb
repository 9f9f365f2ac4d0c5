' Windows Forms screen that reads a simulation number and a ratio from text boxes, fetches that
' simulation's results through FetchOutPut, and shows them as a line chart and a percent grid. The
' btnK and btnkMod handlers build an OutPutObj from the stored number, call Action, then pass the
' coordinate lists to Graph and the percent lists to PopulateGrid. btnkMod first rescales y values
' and percent entries by the ratio and inserts points at x = 0. The last data shown is also kept
' in oGraphData and oTableData.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class TestingUI

    ''' <summary>
    ''' Set only by tbSimNum_TextChanged, so it stays 0 until a positive number is typed.
    ''' </summary>
    Private oSimNumber As Integer = 0
    Private oPercent As Decimal = 0
    ''' <summary>
    ''' Set only by tbRatio_Validated and read by btnkMod as the ratio r; it stays 0 until valid
    ''' input arrives.
    ''' </summary>
    Private oRatio As Decimal = 0
    Public oGraphData As GraphData = Nothing
    Public oTableData As TableData = Nothing

    Public Sub Graph(xCords As List(Of Decimal), yCords As List(Of Decimal))
        ' Or evaluates both sides. yCords is indexed by the positions of xCords, so it must hold
        ' at least as many items.
        If xCords.Count <= 0 Or yCords.Count <= 0 Then
            MessageBox.Show(String.Format("System was either unable to locate the Simulation Number or Retrieve data based on this Number!"), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim outputTable As DataTable = New DataTable()
        outputTable.Columns.Add("x", GetType(Decimal))
        outputTable.Columns.Add("y", GetType(Decimal))

        Dim i As Integer

        For i = 0 To xCords.Count - 1
            outputTable.Rows.Add(xCords.Item(i), yCords.Item(i))
        Next

        ' The first and last x give the axis ends. CInt rounds to the nearest integer, with halves
        ' going to the even one.
        Dim startNum As Integer = CInt(xCords.Item(0))
        Dim endNum As Integer = CInt(xCords.Item(xCords.Count - 1))
        Dim rangeMin As Integer = 0
        Dim rangeMax As Integer = 1
        Dim interval As Integer
        ' The tick step is chosen from the upper end only and is then reused to round the lower
        ' end.
        interval = Me.GetXInterval(endNum)
        If endNum < 0 Then
            endNum = 0
        Else
            ' Always at least one step past the data: 47 with step 10 gives CInt(4.7) = 5, so the
            ' maximum is 60; 40 gives 50.
            endNum = (CInt(endNum / interval) + 1) * interval
        End If
        If startNum > 0 Then
            startNum = 0
        Else
            ' 0 or below rounds outward: -23 with step 10 gives -(2 + 1) * 10 = -30. A start of
            ' exactly 0 still becomes -10.
            startNum = (CInt(Math.Abs(startNum) / interval) + 1) * interval * -1
        End If

        ' Extra point at the right edge with y = 1, so the line reaches the axis end at full
        ' fraction.
        outputTable.Rows.Add(endNum, 1)

        With chGraph.ChartAreas(0)
            .AxisX.Interval = interval
            .AxisX.Minimum = startNum
            .AxisX.Maximum = endNum
            .AxisY.Minimum = rangeMin
            .AxisY.Maximum = rangeMax
            .AxisY.Interval = 0.1
            .AxisX.Title = "Number of Additional Pore Volume Counts"
            .AxisY.Title = "Mass Fraction"
        End With

        With chGraph.Series(0)
            .Points.DataBind(outputTable.DefaultView, "x", "y", Nothing)
            .ChartType = DataVisualization.Charting.SeriesChartType.Line
            .BorderWidth = 4
        End With

    End Sub

    Public Sub PopulateGrid(Percents As List(Of String), Values As List(Of Decimal))

        If Percents.Count <= 0 Or Values.Count <= 0 Then
            MessageBox.Show(String.Format("System was either unable to locate the Simulation Number or Retrieve data based on this Number!"), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim outputTable As DataTable = GetPercentDataTable(Percents, Values)
        dgResults.DataSource = outputTable

    End Sub

    Private Function GetPercentDataTable(Percents As List(Of String), Values As List(Of Decimal)) As DataTable

        Dim outputTable As DataTable = New DataTable()
        outputTable.Columns.Add("Mass Fraction", GetType(String))
        outputTable.Columns.Add("Number of Additional Pore Volume Counts", GetType(Decimal))

        Dim i As Integer

        For i = 0 To Percents.Count - 1
            ' The text is converted with CDbl, which follows the current culture, then scaled to a
            ' percent: "0.25" gives "25%".
            outputTable.Rows.Add(String.Format("{0}{1}", CDbl(Percents.Item(i)) * 100, "%"), Values.Item(i))
        Next

        Return outputTable
    End Function

    ''' <summary>
    ''' Returns a power of ten sized to the value: 10 gives 1, 11 gives 10, 47 gives 10, and a
    ''' negative value gives 1.
    ''' </summary>
    Private Function GetXInterval(Value As Integer) As Integer

        Dim retVal As Integer = 0

        Select Case Value
            Case Is <= 10
                retVal = 1
            Case Is <= 100
                retVal = 10
            Case Is <= 1000
                retVal = 100
            Case Is <= 10000
                retVal = 1000
            Case Is <= 100000
                retVal = 10000
            Case Is <= 1000000
                retVal = 100000
            Case Else
                retVal = 1000000
        End Select

        Return retVal

    End Function

    ''' <summary>
    ''' Runs on every keystroke. Empty text keeps the previous number, and non-numeric text makes
    ''' CDec throw, which reaches the catch without colouring the box. 2.5 rounds to 2.
    ''' </summary>
    Private Sub tbSimNum_TextChanged(sender As Object, e As System.EventArgs) Handles tbSimNum.TextChanged
        Dim UserEntry As Decimal = 0
        Try
            If Not String.IsNullOrEmpty(tbSimNum.Text) Then
                UserEntry = CDec(tbSimNum.Text)
                If UserEntry > 0 Then
                    oSimNumber = CInt(UserEntry)
                    ' Color.Empty returns the box to its default background.
                    tbSimNum.BackColor = Color.Empty
                Else
                    MessageBox.Show("Simulation Number must be positive!", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbSimNum.BackColor = Color.Yellow
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Invalid Entry! Please Retry!", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only after the box loses focus and validates. A value of zero or less keeps the
    ''' previous ratio.
    ''' </summary>
    Private Sub tbRatio_Validated(sender As Object, e As System.EventArgs) Handles tbRatio.Validated
        Dim UserEntry As Decimal = 0
        Try
            If Not String.IsNullOrEmpty(tbRatio.Text) Then
                UserEntry = CDec(tbRatio.Text)
                If UserEntry > 0 Then
                    oRatio = UserEntry
                    tbRatio.BackColor = Color.Empty

                Else
                    MessageBox.Show("Ratio must be positive!", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbRatio.BackColor = Color.Yellow
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Invalid Entry! Please Retry!", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExportGraph_Click(sender As System.Object, e As System.EventArgs) Handles btnExportGraph.Click
        Dim SimObj As New OutPutObj(oSimNumber)
        Dim graph As New FetchOutPut(SimObj)
    End Sub

    Private Sub btnExportDataTable_Click(sender As System.Object, e As System.EventArgs) Handles btnExportDataTable.Click
        Dim SimObj1 As New OutPutObj(oSimNumber)
        Dim graph1 As New FetchOutPut(SimObj1)
    End Sub

    Private Sub btnK_Click(sender As System.Object, e As System.EventArgs) Handles btnK.Click
        Dim SimObj1 As New OutPutObj(oSimNumber)
        Dim graph1 As New FetchOutPut(SimObj1)

        ' Action must run before xCords, yCords and the percent lists are read below.
        graph1.Action()

        oGraphData = New GraphData(graph1.xCords, graph1.yCords)
        oTableData = New TableData(graph1.oPercentsColumn, graph1.oPercentValues)


        Me.Graph(graph1.xCords, graph1.yCords)
        Me.PopulateGrid(graph1.oPercentsColumn, graph1.oPercentValues)
        Me.chGraph.Visible = True
        Me.dgResults.Visible = True

    End Sub


    ''' <summary>
    ''' Applies the ratio r according to the sign of the x range. When the first x is at least 0,
    ''' every y becomes (1 - r) + y * r; with r = 0.8, y = 0.5 gives 0.6. When every x is 0 or
    ''' below, y becomes y * r. A mixed range does both, split at zero.
    ''' </summary>
    Private Sub btnkMod_Click(sender As Object, e As EventArgs) Handles btnkMod.Click


        Dim SimObj1 As New OutPutObj(oSimNumber)
        Dim graph1 As New FetchOutPut(SimObj1)
        graph1.Action()

        If graph1.xCords.Item(0) >= 0 Then
            Dim a, row As Integer

            For a = 0 To graph1.yCords.Count - 1
                graph1.yCords.Item(a) = (1 - oRatio) + (graph1.yCords.Item(a) * oRatio)

            Next
            For row = 0 To graph1.oPercentsColumn.Count - 1
                ' Each percent string is parsed with CDec, scaled the same way, and stored back as
                ' text.
                graph1.oPercentsColumn.Item(row) = (1 - oRatio) + (CDec(graph1.oPercentsColumn.Item(row)) * oRatio)

            Next

            ' Two points at x = 0 go in front, a vertical step from 0 up to 1 - r.
            graph1.xCords.Insert(0, 0)
            graph1.yCords.Insert(0, 0)
            graph1.xCords.Insert(1, 0)
            graph1.yCords.Insert(1, 1 - oRatio)

        ElseIf graph1.xCords.Item(graph1.xCords.Count - 1) <= 0 Then
            Dim b1, row As Integer
            For b1 = 0 To graph1.yCords.Count - 1
                graph1.yCords.Item(b1) = graph1.yCords.Item(b1) * oRatio

            Next
            For row = 0 To graph1.oPercentsColumn.Count - 1
                graph1.oPercentsColumn.Item(row) = CDec(graph1.oPercentsColumn.Item(row)) * oRatio

            Next

            ' Two x = 0 points are appended: the first holds the last scaled y, and the second
            ' rises to 1.
            graph1.xCords.Add(0)
            graph1.yCords.Add(graph1.yCords.Item(graph1.yCords.Count - 1))
            graph1.xCords.Add(0)
            graph1.yCords.Add(1)
        ElseIf graph1.xCords.Item(0) < 0 And graph1.xCords.Item(graph1.xCords.Count - 1) > 0 Then
            Dim firstPositiveIndex, c, d, row As Integer
            ' A positive x is certain to be found, because this branch requires the last x to be
            ' above 0.
            For c = 0 To graph1.xCords.Count - 1
                If graph1.xCords.Item(c) > 0 Then
                    firstPositiveIndex = c
                    Exit For
                End If
            Next
            For d = 0 To graph1.xCords.Count - 1
                ' Points at exactly x = 0 keep their y unchanged.
                If graph1.xCords.Item(d) < 0 Then
                    graph1.yCords.Item(d) = graph1.yCords.Item(d) * oRatio
                ElseIf graph1.xCords.Item(d) > 0 Then
                    graph1.yCords.Item(d) = (1 - oRatio) + (graph1.yCords.Item(d) * oRatio)
                End If
            Next
            ' Runs backwards so that RemoveAt does not shift rows not yet visited. Rows whose
            ' value is 0 or less are dropped, and the rest are shifted by (1 - r).
            For row = graph1.oPercentsColumn.Count - 1 To 0 Step -1
                If graph1.oPercentValues.Item(row) > 0 Then
                    graph1.oPercentsColumn.Item(row) = (1 - oRatio) + (CDec(graph1.oPercentsColumn.Item(row)) * oRatio)
                Else
                    graph1.oPercentsColumn.RemoveAt(row)
                    graph1.oPercentValues.RemoveAt(row)
                End If
            Next
            ' Two x = 0 points go before the first positive x: the first takes the y of the point
            ' just before it, and the second is 1 - r higher.
            graph1.xCords.Insert(firstPositiveIndex, 0)
            ' firstPositiveIndex - 1 is at least 0 because the first x is negative. With x = [-2,
            ' -1, 3], two zeros go in at index 2, giving [-2, -1, 0, 0, 3].
            graph1.yCords.Insert(firstPositiveIndex, graph1.yCords.Item(firstPositiveIndex - 1))
            graph1.xCords.Insert(firstPositiveIndex + 1, 0)
            graph1.yCords.Insert(firstPositiveIndex + 1, graph1.yCords.Item(firstPositiveIndex) + (1 - oRatio))

        End If
        ' Stores the adjusted lists, which are the same ones then drawn and shown in the grid.
        oGraphData = New GraphData(graph1.xCords, graph1.yCords)
        oTableData = New TableData(graph1.oPercentsColumn, graph1.oPercentValues)


        Me.Graph(graph1.xCords, graph1.yCords)
        Me.PopulateGrid(graph1.oPercentsColumn, graph1.oPercentValues)
        Me.chGraph.Visible = True
        Me.dgResults.Visible = True

    End Sub


    Private Sub TestingUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim sdec As Decimal = CDec(Me.dec.Text)
            ' "#.#####" rounds to at most five decimals and drops the leading zero: 1.234567 shows
            ' as 1.23457, and 0.5 shows as .5.
            MsgBox(Format(sdec, "#.#####"))
        Catch ex As Exception
            MessageBox.Show("Invalid Entry! Please Retry!", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
