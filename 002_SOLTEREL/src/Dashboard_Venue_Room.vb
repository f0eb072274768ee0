''' <summary>
''' The bookings of one room (pass2 = room id, PassA the title) among those the owning Dashboard
''' lists for its date range. Booking_Grid has the Dashboard's Booking_Grid columns (12 email,
''' 13 surname, 14 given, 15 booking id), so the Email button hands it to C_Flexible_Email_Control
''' in mode 7. pass9 comes back -1 when a booking was changed here.
''' </summary>
Public Class Dashboard_Venue_Room
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Dashboard_Venue_Room_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Analysis_Name.Text = PassA
        load_Records()
    End Sub

    Sub load_Records()
        Dim source As DataGridView = CType(Owner, Dashboard).Booking_Grid
        Dim room As Integer = pass2
        Booking_Grid.Rows.Clear()
        If Booking_Grid.Columns.Count = 0 Then
            For Each c As DataGridViewColumn In source.Columns
                Booking_Grid.Columns.Add(CType(c.Clone(), DataGridViewColumn))
            Next
        End If
        OpenSV("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Room_ID] = " & room & ";")
        For Each r As DataGridViewRow In source.Rows
            For i As Integer = 0 To MaxRowSV
                If Val(r.Cells(15).Value & "") = ViewSV("Booking_ID", i) Then
                    Booking_Grid.Rows.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click
        Email_Mode = 7
        C_Flexible_Email_Control.ShowDialog(Me)
    End Sub

    Private Sub View_Edit_Click(sender As Object, e As EventArgs) Handles View_Edit.Click, Booking_Grid.DoubleClick
        If Booking_Grid.CurrentRow Is Nothing Then Exit Sub
        Dim room As Integer = pass2
        pass1 = Booking_Grid.CurrentRow.Cells(15).Value
        pass2 = Venue_Booking_Project_Id
        pass10 = 0
        Make_Booking.ShowDialog(Me)
        pass2 = room
        If pass10 = -1 Then
            pass9 = -1
            Close()
        End If
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Close()
    End Sub
End Class
