' The SMS counterpart of Bulk_Pickup_Email: the class students' pickup people with a mobile number
' (Email_SMS_load_Class_Students), a message, and Create, which hands the ticked rows to
' Pickup_Plus_Bulk_SMS_Create for the SMS queue (Create and Send also starts the queue). The student,
' teacher and single-person SMS forms are built on it with their own Load_Recipients and Send_Option
' (the grid layout Pickup_Plus_Bulk_SMS_Create reads).
Public Class Bulk_Pickup_Sms
    Dim loaded As Integer
    Dim Sms_Option As String, Sms_Name As String, Sms_Password As String, Sms_Return_Mobile As String
    Dim Sms_International_Area As String, Sms_Cost As String, Sms_First_Digits As String, Sms_Local_Area As String, Sms_Low_Amount As String
    Dim Sms_Daylight_Saving As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Protected Overridable Sub Load_Recipients()
        Email_SMS_load_Class_Students(Send_Sms_Grid, 1, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub

    Protected Overridable ReadOnly Property Send_Option As Integer
        Get
            Return 1
        End Get
    End Property

    Private Sub Bulk_Pickup_Sms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
        Return_Id.Text = Sms_Return_Mobile
        load_Department(Department)
    End Sub

    Private Sub Bulk_Pickup_Sms_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
        Load_List()
    End Sub

    Sub Load_List()
        If loaded = 0 Then Exit Sub
        If All_Class.Checked Then
            Sign_Class_Filter = ""
        ElseIf Class_Active.SelectedIndex > -1 Then
            Sign_Class_Filter = " Class_Id = " & CInt(ListItemD(Class_Active, -1))
        Else
            Exit Sub
        End If
        CursorBusy()
        Load_Recipients()
        CursorFree()
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        Sign_Department_Id = ComboItemD10(Department, 1, -1)
        load_Department_Class(Class_Active, All_Class)
        Load_List()
    End Sub

    Private Sub Filter_Changed(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged, Class_Active.SelectedIndexChanged, Name_Sort.CheckedChanged, chk_Duplicates.CheckedChanged
        Class_Active.Enabled = Not All_Class.Checked
        Load_List()
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click, btn_untag.Click
        For Each row As DataGridViewRow In Send_Sms_Grid.Rows
            row.Cells(0).Value = sender Is btn_tag
        Next
    End Sub

    Private Sub Create_and_Send_Click(sender As Object, e As EventArgs) Handles Create_and_Send.Click
        Create_Sms(1)
    End Sub

    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Sms(2)
    End Sub

    ' typ 1 creates the messages and starts the SMS queue sending; 2 leaves them in the queue.
    Sub Create_Sms(typ As Integer)
        Send_Sms_Grid.EndEdit()
        If Len(Trim(Sms_Text.Text)) = 0 Then
            MsgBox("Please enter the message to send.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Not Send_Sms_Grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells(0).Value = True) Then
            MsgBox("Please tag at least one person to send to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim Schedule_Send As String = "", Schedule_Display As String = "", Time_Picker As String = "", Date_Picker As String = ""
        Test_Schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, Schedule_Send, Schedule_Display, Time_Picker, Date_Picker)
        PassB = Trim(Return_Id.Text)
        PassC = Schedule_Display
        PassD = Schedule_Send
        PassE = Time_Picker
        PassF = Date_Picker
        Sms_Message_Memory = Trim(Sms_Text.Text)
        Datagridview_Global = Send_Sms_Grid
        Pickup_Adult_Send_option = Send_Option
        CursorBusy()
        Pickup_Plus_Bulk_SMS_Create.ShowDialog()
        CursorFree()
        If typ = 1 Then
            Activate_Sms_Queue(1, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
        Else
            MsgBox("The messages have been created and placed in the SMS 'Queue' ready to be sent.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    ' The single-person forms have no class to choose.
    Protected Sub Hide_Class_Choice()
        For Each c As Control In {Label2, Department, All_Class, Class_Active, Name_Sort, Class_Sort, chk_Duplicates}
            c.Visible = False
        Next
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Bulk_Pickup_Sms_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
End Class
