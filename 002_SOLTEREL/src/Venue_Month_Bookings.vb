''' <summary>
''' The bookings of the day clicked on the month calendar. In: PassA the comma list of the rows of
''' Datagridview_Global that fall on the day (as Venue_Month_Display keeps them), pass2 the venue,
''' Pass_Current_Date_1 the day. A booking opened or added here sets pass10 = -1 and
''' Rebuild_Booking_Calendar = -1, so the calendar is rebuilt and the day reopened.
''' </summary>
Public Class Venue_Month_Bookings
    Dim Venue_id As Integer

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Venue_Month_Bookings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Venue_id = pass2
        Day_Label.Text = "Bookings on " & Date_Short_Time(Pass_Current_Date_1)
        For Each p As String In Split(PassA, ",")
            If Val(p) < Datagridview_Global.Rows.Count Then
                Dim r As DataGridViewRow = Datagridview_Global.Rows(CInt(Val(p)))
                Day_Grid.Rows.Add(r.Cells(1).Value, r.Cells(2).Value, r.Cells(4).Value, r.Cells(5).Value, r.Cells(6).Value, r.Cells(15).Value)
            End If
        Next
    End Sub

    Private Sub Open_Booking(booking_id As Integer)
        pass1 = booking_id
        pass2 = Venue_id
        pass10 = 0
        Make_Booking.ShowDialog(Me)
        If pass10 = -1 Then
            Rebuild_Booking_Calendar = -1
            Close()
        End If
    End Sub

    Private Sub View_Edit_Click(sender As Object, e As EventArgs) Handles View_Edit.Click, Day_Grid.DoubleClick
        If Day_Grid.CurrentRow IsNot Nothing Then Open_Booking(Val(Day_Grid.CurrentRow.Cells(5).Value & ""))
    End Sub

    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles Btn_New.Click
        If security_mode = -1 AndAlso security_level(75) = -1 Then
            MsgBox("Unable to create a new booking as your security access level only allows you to view records.", vbInformation, pc)
            Exit Sub
        End If
        Setup_Venue_Booking_Date = -1
        Open_Booking(0)
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Close()
    End Sub
End Class
