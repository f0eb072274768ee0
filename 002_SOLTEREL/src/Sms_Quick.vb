''' <summary>
''' The main menu's quick SMS: the message in MainMenu.Sms_Text goes to the people of the list chosen
''' in MainMenu.Sms_List_Name. The list is loaded (load_Sms_List, Sms_Load_Progress in list mode 4)
''' into Sms_List; Send creates the messages through Sms_Create and starts the SMS queue sending,
''' Queue only places them in the queue. Shown modeless, so the main menu stays usable.
''' </summary>
Public Class Sms_Quick
    Dim Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount As String
    Dim Sms_Daylight_Saving As Integer

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Quick_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            list_name.Text = MainMenu.Sms_List_Name.SelectedItem.ToString
            Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
            Global_Sms_Hidden_Checkbox = New CheckBox
            Global_Sms_Surname_Checkbox = New CheckBox
            If load_Sms_List(CInt(ListItemD(MainMenu.Sms_List_Name, MainMenu.Sms_List_Name.SelectedIndex))) = -1 Then Close() : Exit Sub
            ' Family lists (list_Send 1) load one line a family, as the group SMS does with pass1 -1.
            pass1 = If(list_Family_Mode = 1, -1, 0)
            Reveal_None_Data = 0
            Sms_Mode = 4
            Global_Table.Columns.Clear()
            Sms_Load_Progress.ShowDialog()
            Sms_List.DataSource = Global_Table
            record_no.Text = "Members Total = " & Sms_List.Rows.Count
        Catch ex As Exception
            err("Quick SMS Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Create_Sms(ByVal typ As Integer)
        Try
            If Len(Trim(Sms_Name)) = 0 Or Len(Trim(Sms_Password)) = 0 Or Len(Trim(Sms_Return_Mobile)) = 0 Then
                MsgBox("You need to enter the SMS User Name, Password and return mobile in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Sms_List.RowCount = 0 Then
                MsgBox("Currently nobody has been selected to receive any SMS messages.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            PassB = Trim(Sms_Return_Mobile)
            PassC = "" : PassD = "" : PassE = "" : PassF = ""
            Sms_Message_Memory = Trim(MainMenu.Sms_Text.Text)
            Datagridview_Global = Sms_List
            Test_Email_Sms_Active = 0
            CursorBusy()
            Sms_Create.ShowDialog()
            If typ = 1 Then
                Activate_Sms_Queue(1, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
            Else
                MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status.", MsgBoxStyle.Information, Pc)
            End If
            Close()
        Catch ex As Exception
            err("Quick SMS Create", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Send_Click(sender As Object, e As EventArgs) Handles Btn_Send.Click
        Create_Sms(1)
    End Sub

    Private Sub Btn_Queue_Click(sender As Object, e As EventArgs) Handles Btn_Queue.Click
        Create_Sms(2)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Sms_Quick_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
