''' <summary>
''' Edits the exclusion periods of the booking on its owner (Make_Booking.Exclusion_Dates: start
''' and finish date per row). pass3 comes in as the owner's change flag and goes back as -1 once a
''' period was added or removed.
''' </summary>
Public Class Make_Booking_Exclusion
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private ReadOnly Property Dates As DataGridView
        Get
            Return CType(Owner, Make_Booking).Exclusion_Dates
        End Get
    End Property

    Private Sub Make_Booking_Exclusion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show_Periods()
    End Sub

    Private Sub Show_Periods()
        Period_List.Items.Clear()
        For Each r As DataGridViewRow In Dates.Rows
            Period_List.Items.Add(r.Cells(0).Value & " - " & r.Cells(1).Value)
        Next
    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim s As Date = Exclude_From.Value.Date, f As Date = Exclude_To.Value.Date
        If f < s Then Swap_Date(s, f)
        Dates.Rows.Add(Date_Short_Time(s), Date_Short_Time(f))
        pass3 = -1
        Show_Periods()
    End Sub

    Private Sub Btn_Remove_Click(sender As Object, e As EventArgs) Handles Btn_Remove.Click
        If Period_List.SelectedIndex = -1 Then Exit Sub
        Dates.Rows.RemoveAt(Period_List.SelectedIndex)
        pass3 = -1
        Show_Periods()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Shared Sub Swap_Date(ByRef a As Date, ByRef b As Date)
        Dim t As Date = a : a = b : b = t
    End Sub
End Class
