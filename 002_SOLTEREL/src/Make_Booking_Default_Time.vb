''' <summary>
''' The list of usual booking start times (Tbl_Venue_Default_Time). Choosing one sets pass1 = -1 and
''' PassA to the time text that Setup_Time reads; closing without a choice leaves pass1 = 0.
''' Make_Booking_Default_Period is the same list for booking lengths.
''' </summary>
Public Class Make_Booking_Default_Time
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Protected Overridable ReadOnly Property Table_Name As String
        Get
            Return "Tbl_Venue_Default_Time"
        End Get
    End Property
    Protected Overridable ReadOnly Property Column_Name As String
        Get
            Return "Time_List"
        End Get
    End Property

    Private Sub Make_Booking_Default_Time_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = 0
        Time_List.Items.Clear()
        OpenSV("SELECT * FROM [" & Table_Name & "] ORDER BY [" & Column_Name & "];")
        For i As Integer = 0 To MaxRowSV
            Time_List.Items.Add(ViewSV(Column_Name, i))
        Next
    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim value As String = New_Time.Value.ToString("HH:mm")
        If Time_List.Items.Contains(value) Then Exit Sub
        OpenSE("SELECT * FROM [" & Table_Name & "];")
        AddRowSE()
        RowDataSE(Column_Name, value)
        UpdateRowSE()
        SaveSE()
        Time_List.Items.Add(value)
    End Sub

    Private Sub Btn_Remove_Click(sender As Object, e As EventArgs) Handles Btn_Remove.Click
        If Time_List.SelectedIndex = -1 Then Exit Sub
        Dim value As String = Time_List.SelectedItem.ToString
        OpenSE("SELECT * FROM [" & Table_Name & "];")
        For i As Integer = MaxRowSE To 0 Step -1
            If ViewSE(Column_Name, i) = value Then DeleteRowSE(i)
        Next
        SaveSE()
        Time_List.Items.RemoveAt(Time_List.SelectedIndex)
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click, Time_List.DoubleClick
        If Time_List.SelectedIndex = -1 Then Exit Sub
        PassA = Time_List.SelectedItem.ToString
        pass1 = -1
        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Close()
    End Sub
End Class
