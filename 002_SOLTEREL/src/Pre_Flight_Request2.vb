''' <summary>
''' Dialog that collects report options into shared variables and then closes. OK stores an optional
''' date range and four checkbox states, while Cancel only sets pass14 to -1. The date filtering
''' checkbox turns the date pickers and their label on or off. The constructor places
''' InitializeComponent between two scaling calls.
''' </summary>
Public Class Pre_Flight_Request2
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Me.Close()

    End Sub

    Private Sub Btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ok.Click
        If Date_filtering.Checked = True Then
            ' Both bounds go through Date_Short_Time and are then passed together to
            ' Fix_actual_Dates, which may adjust them.
            Report_lower_Date = Date_Short_Time(Date_From.Value)
            Report_Upper_Date = Date_Short_Time(Date_To.Value)
            ' Moves the upper bound one day past the chosen end date, so an end day N is stored as
            ' day N+1.
            Report_Upper_Date = DateAdd("d", 1, Report_Upper_Date)
            Call Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        Else
            ' With filtering off, both bounds are cleared rather than left holding earlier values.
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If
        ' OK leaves pass14 unchanged, so only Cancel sets it to -1.
        pass5 = CheckBox1.Checked
        pass6 = CheckBox2.Checked
        pass7 = CheckBox3.Checked
        pass8 = Page_Break.Checked
        Me.Close()
    End Sub


    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        ' The pickers can be edited only while filtering is checked.
        If Date_filtering.Checked Then
            Date_From.Enabled = True
            Date_To.Enabled = True
            Label2.Enabled = True
        Else
            Date_From.Enabled = False
            Date_To.Enabled = False
            Label2.Enabled = False
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Date_From.ValueChanged

    End Sub

    Private Sub Date_To_ValueChanged(sender As Object, e As EventArgs) Handles Date_To.ValueChanged

    End Sub
    Sub New()
        MyBase.New
        ' Scale_Mode_Rescale_Set runs after InitializeComponent, so it sees the created controls
        ' and Scale_Mode_Auto_Set does not.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Pre_Flight_Request2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
