''' <summary>
''' Filters of the monthly grid review (report 1312): those of Calendar_Venue_Pre_Flight, with the
''' range taken as the whole month of the From date.
''' </summary>
Public Class Calendar_Grid_Pre_Flight
    Inherits Calendar_Venue_Pre_Flight

    Protected Overrides Sub Report_Range(ByRef first As Date, ByRef last As Date)
        first = New Date(Date_From.Value.Year, Date_From.Value.Month, 1)
        last = first.AddMonths(1).AddDays(-1)
    End Sub

    Private Sub Calendar_Grid_Pre_Flight_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Monthly Grid Review"
        Date_To.Visible = False
        Label_To.Visible = False
        Date_From.CustomFormat = "MMMM yyyy"
        Date_From.Format = DateTimePickerFormat.Custom
    End Sub
End Class
