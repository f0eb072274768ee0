''' <summary>
''' Dialog that collects report options, an optional date range and a page-break flag, and hands
''' them back through shared variables rather than a return value. Cancel sets pass14 to -1. OK
''' fills Report_lower_Date and Report_Upper_Date, or blanks both when filtering is off, then copies
''' the checkbox into pass8.
''' </summary>
Public Class Pre_Flight_History2

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        If Date_filtering.Checked Then
            Report_lower_Date = Date_Short_Time(Date_From.Value)
            Report_Upper_Date = Date_Short_Time(Date_To.Value)
            ' Pushes the upper bound one day past the chosen To date, e.g. a To of 5 March becomes
            ' 6 March.
            Report_Upper_Date = DateAdd("d", 1, Report_Upper_Date)
            Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        Else
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If
        pass8 = Page_Break.Checked
        Me.Close()
    End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        ' Keeps the pickers usable only while filtering is on, matching Btn_ok, which reads them
        ' only in that case.
        If Date_filtering.Checked = True Then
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


    Public Sub New()
        ' Scale mode is set before the controls are created and rescaling is applied after they
        ' exist.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_History2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
