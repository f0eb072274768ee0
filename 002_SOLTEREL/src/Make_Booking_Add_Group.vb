''' <summary>
''' Adds a room (pass4 = 1), event (2) or administrator (3) to the venue pass6 from the booking
''' form, as Venue_Setup keeps them (Tbl_Venue_Room/Event/Administrator_Setup, ids from
''' get_unique_id 77/78/79, a cloud line when cloud mode is on). Out: pass1 = 1 when cancelled,
''' else 0 with pass2 the id of the new entry, or of the existing entry of that name.
''' </summary>
Public Class Make_Booking_Add_Group
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Make_Booking_Add_Group_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = 1
        Input_Label.Text = Choose(pass4, "New Room to add", "New Event to add", "New Administrator to add")
    End Sub

    Private Sub New_Item_in_TextChanged(sender As Object, e As EventArgs) Handles New_Item_in.TextChanged
        btn_Ok.Enabled = Len(Trim(New_Item_in.Text)) > 0
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Try
            Dim value As String = Trim(New_Item_in.Text)
            If value = "" Then Exit Sub
            Dim area As String = Choose(pass4, "Room", "Event", "Administrator")
            Dim id As Integer
            OpenSE("SELECT * FROM [Tbl_Venue_" & area & "_Setup] WHERE [Venue_Project_Id]=" & pass6 & ";")
            For row As Integer = 0 To MaxRowSE
                If UCase(ViewSE(area & "_Name", row)) = UCase(value) Then
                    pass2 = ViewSE(area & "_Id", row) : pass1 = 0 : Close() : Exit Sub
                End If
            Next
            If get_unique_id(id, 76 + pass4) <> -1 Then Exit Sub
            AddRowSE()
            RowDataSE(area & "_Name", value)
            RowDataSE(area & "_Id", id)
            RowDataSE("Position1", MaxRowSE + 2)
            RowDataSE("Venue_Project_Id", pass6)
            UpdateRowSE()
            SaveSE()
            If Cloud_Active = -1 Then
                Using w As New System.IO.StreamWriter(Cloud_File_Venue_Setup(), True)
                    w.WriteLine("3☺" & pass4 & "☺" & id & "☺" & value & "☺" & (MaxRowSE + 1) & "☺" & pass6)
                End Using
            End If
            pass2 = id
            pass1 = 0
            Close()
        Catch ex As Exception
            err("Venue Booking add group", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass1 = 1
        Close()
    End Sub
End Class
