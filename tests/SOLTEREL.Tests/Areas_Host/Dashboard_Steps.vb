Imports SOLTEREL
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Issue 22: the Dashboard's gauges (shown at its start when Dashboard.dat asks) and its church chart, opened with the
''' Chart button; each prints what its chart's series holds, the chart's type changed once as a user picks it.
''' </summary>
Module Dashboard_Steps
    ''' <summary>The church chart: the Dashboard's Chart button pressed, then the Gauge button for the gauges again.</summary>
    Public Sub Charts()
        Dim board = Opened(Of Dashboard)()
        Pump(5)
        Class_Steps.Press(board.btn_Chart1)
        Pump(5)
        Say("DASHBOARD enabled " & board.Enabled)
        Class_Steps.Press(board.btn_Gauge1)
        Pump(5)
    End Sub

    Private Sub Say_Chart(name As String, chart As Chart)
        For Each s As Series In chart.Series
            Say("CHART " & name & " " & String.Join(",", chart.Titles.Cast(Of Title).Select(Function(t) t.Text)) & " " & s.ChartType.ToString() & ": " &
                String.Join("|", s.Points.Cast(Of DataPoint).Select(Function(p) p.AxisLabel & "=" & p.YValues(0))))
        Next
    End Sub

    ''' <summary>Answers the Dashboard's analysis windows (they close themselves), its gauges and its chart.</summary>
    Public Function Answer(window As Form) As Boolean
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If job.ElementAtOrDefault(1) <> "charts" Then Return False
        If TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Dashboard_Analysing_Records Then Return True
        Dim gauges = TryCast(window, Dashboard_Gauge_Church)
        If gauges IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say_Chart("gauges", gauges.Chart1)
                                                     Say("GAUGES " & String.Join("|", {gauges.SpeedoMeter1, gauges.SpeedoMeter2, gauges.SpeedoMeter3}.Select(Function(m) m.Value & "/" & m.Maximum)))
                                                     Class_Steps.Press(gauges.btn_button)
                                                 End Sub))
            Return True
        End If
        Dim chart = TryCast(window, Dashboard_Chart)
        If chart Is Nothing Then Return False
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Say_Chart("church", chart.Chart1)
                                                 chart.Chart_type.SelectedIndex = chart.Chart_type.FindStringExact("Bar")
                                                 Say_Chart("church", chart.Chart1)
                                                 Class_Steps.Press(chart.btn_button)
                                             End Sub))
        Return True
    End Function
End Module
