''' <summary>
''' Shows church figures on three speedometer gauges and draws a column chart of people by age,
''' reading both from grids on the owning Dashboard form. Load fills the three selectors from
''' Church_Info. Shown then restores the checkboxes and selections from pass3 to pass7, draws the
''' chart and sets form_loaded to -1. From then on, each user change redraws the gauges where
''' relevant, saves the new state back into the pass variables and sets pass8 to -1. The Owner must
''' be a Dashboard, because every data read casts it.
''' </summary>
Public Class Dashboard_Gauge_Church

#Region "Common Code"
    ''' <summary>
    ''' The rescale call comes after InitializeComponent, so the designer's controls already exist
    ''' when it runs.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' The form disposes itself as it closes, so it is not reused after closing.
    ''' </summary>
    Private Sub Dashboard_Gauge_Church_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Each Church_Info row supplies a name from cell 0 and an id from cell 1, and the same pair
    ''' goes into all three selectors, keeping their item lists identical. Any exception is
    ''' swallowed and can leave the lists partly filled.
    ''' </summary>
    Private Sub Dashboard_Gauge_Church_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim temp_name As String
        Dim temp_Id As Integer
        Try
            For j = 0 To CType(Owner, Dashboard).Church_Info.Rows.Count - 1
                temp_name = CType(CType(Owner, Dashboard).Church_Info.Rows(j).Cells(0).Value, String)

                ' Val turns non-numeric text into 0, so a bad cell gives an id of 0 instead of
                ' throwing.
                temp_Id = CInt(Val(CType(Owner, Dashboard).Church_Info.Rows(j).Cells(1).Value))
                Common_Combobox.ComboBuild(Options1, temp_name, temp_Id)
                Common_Combobox.ComboBuild(Options2, temp_name, temp_Id)
                Common_Combobox.ComboBuild(Options3, temp_name, temp_Id)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex here fires the selection handlers, which redraw the gauges. Because
    ''' form_loaded is not yet -1, they do not write the pass values back. An out-of-range saved
    ''' index throws and skips the assignments after it.
    ''' </summary>
    Private Sub Dashboard_Gauge_Church_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If pass3 = 1 Then
                Display_gauge.Checked = True
            Else
                Display_gauge.Checked = False
            End If
            If pass4 = 1 Then
                All_scales.Checked = True
            Else
                All_scales.Checked = False
            End If
            Options1.SelectedIndex = pass5
            Options2.SelectedIndex = pass6
            Options3.SelectedIndex = pass7
        Catch ex As Exception

        End Try
        Run_Graph()
        ' Marks restoring as finished, so later control changes count as user edits.
        form_loaded = -1
    End Sub

    ''' <summary>
    ''' All three gauges are redrawn, because with All_scales checked a change to one selector
    ''' changes the shared scale of every gauge.
    ''' </summary>
    Private Sub Options1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Options1.SelectedIndexChanged
        Dim tnum As Integer
        tnum = CInt(Common_Combobox.ComboItemD(Options1, -1))
        do_Gauge(tnum, SpeedoMeter1)
        tnum = CInt(Common_Combobox.ComboItemD(Options2, -1))
        do_Gauge(tnum, SpeedoMeter2)
        tnum = CInt(Common_Combobox.ComboItemD(Options3, -1))
        do_Gauge(tnum, SpeedoMeter3)
        If form_loaded = -1 Then
            pass5 = Options1.SelectedIndex
            pass8 = -1
        End If
    End Sub

    ''' <summary>
    ''' Stays 0 until Shown completes, then -1. It gates every write to the pass variables.
    ''' </summary>
    Private form_loaded As Integer

    ''' <summary>
    ''' The gauge keeps its own value in temp_num, while vl only picks the scale. The maximum is the
    ''' next multiple of 50 above vl. The tick spacing is a tenth of that, except 5 below 50 and 10
    ''' from 100 to 149. For example, vl = 120 gives a maximum of 150 with ticks every 10.
    ''' </summary>
    Sub do_Gauge(ByVal vl As Integer, ByVal SpeedoMeter1 As PC_Speed_Meter_Version1.SpeedoMeter)
        Dim Max_value As Integer = 0
        Dim temp_num As Integer
        Dim Min_value As Integer
        Dim rnum1 As Integer
        Dim rnum2 As Integer
        Dim rnum3 As Integer
        temp_num = vl
        ' Max_value starts at 0, so a negative value never raises it. If all three values are 0 or
        ' less, vl becomes 0 and falls into the lowest band.
        If All_scales.Checked Then
            rnum1 = CInt(Common_Combobox.ComboItemD(Options1, -1))
            rnum2 = CInt(Common_Combobox.ComboItemD(Options2, -1))
            rnum3 = CInt(Common_Combobox.ComboItemD(Options3, -1))
            If rnum1 > Max_value Then Max_value = rnum1
            If rnum2 > Max_value Then Max_value = rnum2
            If rnum3 > Max_value Then Max_value = rnum3
            vl = Max_value
        End If
        ' Negative values also land in this first band.
        If vl < 50 Then
            Min_value = 5
            Max_value = 50
        ElseIf vl < 100 Then
            Min_value = 10
            Max_value = 100
        ElseIf vl < 150 Then
            Min_value = 10
            Max_value = 150
        ElseIf vl < 200 Then
            Min_value = 20
            Max_value = 200
        ElseIf vl < 250 Then
            Min_value = 25
            Max_value = 250
        ElseIf vl < 300 Then
            Min_value = 30
            Max_value = 300
        ElseIf vl < 350 Then
            Min_value = 35
            Max_value = 350
        ElseIf vl < 400 Then
            Min_value = 40
            Max_value = 400
        ElseIf vl < 450 Then
            Min_value = 45
            Max_value = 450
        ElseIf vl < 500 Then
            Min_value = 50
            Max_value = 500
        ElseIf vl < 550 Then
            Min_value = 55
            Max_value = 550
        ElseIf vl < 600 Then
            Min_value = 60
            Max_value = 600
        ElseIf vl < 650 Then
            Min_value = 65
            Max_value = 650
        ElseIf vl < 700 Then
            Min_value = 70
            Max_value = 700
        ElseIf vl < 750 Then
            Min_value = 75
            Max_value = 750
        ElseIf vl < 800 Then
            Min_value = 80
            Max_value = 800
        ElseIf vl < 850 Then
            Min_value = 85
            Max_value = 850
        ElseIf vl < 900 Then
            Min_value = 90
            Max_value = 900
        ElseIf vl < 950 Then
            Min_value = 95
            Max_value = 950
        ElseIf vl < 1000 Then
            Min_value = 100
            Max_value = 1000
        Else
            ' From 1000 upward the maximum rounds up to a hundred. For example, 1234 gives 1300
            ' with ticks every 130, and exactly 1000 gives 1000 with ticks every 100.
            Max_value = CInt(Math.Ceiling(CDbl(vl) / 100) * 100)
            Min_value = CInt(Max_value / 10)
        End If
        SpeedoMeter1.Value = 0
        SpeedoMeter1.Maximum = Max_value
        SpeedoMeter1.Value = temp_num
        SpeedoMeter1.TickEvery = Min_value
    End Sub

    ''' <summary>
    ''' Same redraw as the first selector, but it saves this selector's index into pass7.
    ''' </summary>
    Private Sub Options3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Options3.SelectedIndexChanged
        Dim tnum As Integer
        tnum = CInt(Common_Combobox.ComboItemD(Options1, -1))
        do_Gauge(tnum, SpeedoMeter1)
        tnum = CInt(Common_Combobox.ComboItemD(Options2, -1))
        do_Gauge(tnum, SpeedoMeter2)
        tnum = CInt(Common_Combobox.ComboItemD(Options3, -1))
        do_Gauge(tnum, SpeedoMeter3)
        If form_loaded = -1 Then
            pass7 = Options3.SelectedIndex
            pass8 = -1
        End If
    End Sub

    ''' <summary>
    ''' Same redraw as the first selector, but it saves this selector's index into pass6.
    ''' </summary>
    Private Sub Options2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Options2.SelectedIndexChanged
        Dim tnum As Integer
        tnum = CInt(Common_Combobox.ComboItemD(Options1, -1))
        do_Gauge(tnum, SpeedoMeter1)
        tnum = CInt(Common_Combobox.ComboItemD(Options2, -1))
        do_Gauge(tnum, SpeedoMeter2)
        tnum = CInt(Common_Combobox.ComboItemD(Options3, -1))
        do_Gauge(tnum, SpeedoMeter3)
        If form_loaded = -1 Then
            pass6 = Options2.SelectedIndex
            pass8 = -1
        End If
    End Sub

    ''' <summary>
    ''' Ignored while Shown is restoring state. Afterwards it rescales every gauge for the new mode
    ''' and records the choice as 1 or 0 in pass4.
    ''' </summary>
    Private Sub All_scales_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_scales.CheckedChanged
        Dim tnum As Integer
        If form_loaded = -1 Then
            tnum = CInt(Common_Combobox.ComboItemD(Options1, -1))
            do_Gauge(tnum, SpeedoMeter1)
            tnum = CInt(Common_Combobox.ComboItemD(Options2, -1))
            do_Gauge(tnum, SpeedoMeter2)
            tnum = CInt(Common_Combobox.ComboItemD(Options3, -1))
            do_Gauge(tnum, SpeedoMeter3)
            If form_loaded = -1 Then
                If All_scales.Checked Then
                    pass4 = 1
                    pass8 = -1
                Else
                    pass4 = 0
                    pass8 = -1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The series and titles are cleared first, so each call rebuilds the chart instead of adding
    ''' to it. Each Age_info row becomes one column: the trimmed cell 0 text is the x label and cell
    ''' 1 is the height.
    ''' </summary>
    Public Sub Run_Graph()
        Dim yrx As String
        Dim yry As String
        Dim yrh As Integer
        Chart1.Series.Clear()
        Chart1.Titles.Clear()
        Chart1.Series.Add("Data")
        Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Column
        yrh = 0
        For i = 0 To CType(Owner, Dashboard).Age_info.Rows.Count - 1
            yrx = Trim(CType(CType(Owner, Dashboard).Age_info.Rows(i).Cells(0).Value, String))
            yry = CType(CType(Owner, Dashboard).Age_info.Rows(i).Cells(1).Value, String)
            Chart1.Series("Data").Points.AddXY(yrx, yry)
            yrh += 1
        Next
        With Chart1.ChartAreas(0)
            .BackColor = Color.Azure
            .ShadowColor = Color.Red
            .Area3DStyle.Enable3D = True
            .AxisY.Title = "People"
            .AxisX.Title = "Age"
            ' An interval of 1 labels every age column.
            .AxisX.Interval = 1
        End With
    End Sub

    ''' <summary>
    ''' Only records the choice as 1 or 0 in pass3 once loading is finished. It does not change the
    ''' gauges on this form.
    ''' </summary>
    Private Sub Display_gauge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Display_gauge.CheckedChanged
        If form_loaded = -1 Then
            If Display_gauge.Checked Then
                pass3 = 1
                pass8 = -1
            Else
                pass3 = 0
                pass8 = -1
            End If
        End If
    End Sub


End Class
