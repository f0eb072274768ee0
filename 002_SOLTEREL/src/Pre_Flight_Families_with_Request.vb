''' <summary>
''' Options of the families-with-a-request report, as Pre_Flight_Request1 sets them: an optional
''' range of request dates (Report_lower_Date, Report_Upper_Date, both empty for every date) and a
''' page break per family (pass8). Cancel sets pass14 = -1.
''' </summary>
Public Class Pre_Flight_Families_with_Request
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        If Date_filtering.Checked Then
            Report_lower_Date = Date_Short_Time(Date_From.Value)
            Report_Upper_Date = DateAdd("d", +1, Date_Short_Time(Date_To.Value))
            Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        Else
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If
        pass8 = Page_Break.Checked
        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Close()
    End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        Date_From.Enabled = Date_filtering.Checked
        Date_To.Enabled = Date_filtering.Checked
    End Sub
End Class
