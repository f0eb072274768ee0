Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub Display_Initial_CheckedChanged(sender As Object, e As EventArgs) Handles Display_Initial.CheckedChanged
        Try
            If loaded = True Then
                If Display_Initial.Checked = True Then
                    Address_Book.ColumnWidth = 160
                    Common_Setups.Address_book_Blank_Photos(family_portrait, Portrait_background)
                    load_address_book()

                    Dim filename As String = local_setting_path & "\Address_Book_full.dat"
                    If System.IO.File.Exists(filename) = True Then
                        System.IO.File.Delete(filename)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Display_Full_Name_CheckedChanged(sender As Object, e As EventArgs) Handles Display_Full_Name.CheckedChanged
        Try
            If loaded = True Then
                If Display_Full_Name.Checked = True Then
                    Address_Book.ColumnWidth = 213
                    Common_Setups.Address_book_Blank_Photos(family_portrait, Portrait_background)
                    load_address_book()

                    Dim filename As String = local_setting_path & "\Address_Book_full.dat"
                    If System.IO.File.Exists(filename) = False Then
                        Dim sw2 As New System.IO.StreamWriter(filename)
                        sw2.WriteLine(Now)
                        sw2.Close()
                        sw2.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Email_Text_Changed(sender As Object, e As EventArgs) Handles Email_Text.Changed
        If TX_Text_Control_Paragraph_Change = True Then Call TX_Restore_Pargraph_Change_Values(Email_Text)
    End Sub
    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Email_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            For Each image As TXTextControl.Image In Email_Text.Images
                If Not image.InsertionMode.ToString = "AsCharacter" Then
                    image.SaveMode = TXTextControl.ImageSaveMode.Compressed
                    image.Sizeable = True
                    image.ExportFilterIndex = 2
                    image.InsertionMode = TXTextControl.ImageInsertionMode.AsImage
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Dashboard_btn_Click(sender As Object, e As EventArgs) Handles Dashboard_btn.Click
        If Dashboard_loading = True Then Exit Sub
        Dashboard_loading = True
        Win_width = Me.Width
        If Me.Height = 729 Then
            win_height = 730
        Else
            win_height = Me.Height
        End If
        win_top = Me.Top
        win_left = Me.Left
        win_State = Me.WindowState
        If Secure_Test(68) > 0 Then
            Dashboard_loading = False
            Exit Sub
        End If
        Dim frm1 = New Dashboard
        frm1.Show()
        Call Top_Window(Me)
        Me.Hide()
    End Sub
    Private Sub Btn_Alerts_Click(sender As Object, e As EventArgs) Handles Btn_Alerts.Click
        Dim test As Integer = 0
        Dim answer As Integer
        For i As Integer = 0 To Alerts_List.Items.Count - 1
            Dim data As Integer = CommonClass.ListItemD(Alerts_List, i)
            If data = 2 Then
                test = True
                answer = MsgBox("You currently have an Evaluation alert." & Carriage_R_D & "Do wish to view the Evaluation information window before opening the Alert Window?", vbQuestion + vbYesNo, Pc)
                If answer = vbYes Then
                    Alert_Evaluation_Edition.ShowDialog()
                End If
            End If
            If data = 3 And test = False Then
                answer = MsgBox("You currently have an Unregistered alert." & Carriage_R_D & "Do wish to view the Unregistered information window before opening the Alert Window?", vbQuestion + vbYesNo, Pc)
                If answer = vbYes Then
                    Alert_Unregistered_Edition.ShowDialog()
                End If
            End If
        Next

        pass2 = True
        Alert_Display.ShowDialog()
        Call Activate_Alerts_Display()
    End Sub
    Public Sub Activate_Alerts_Display()
        Alerts_List.Items.Clear()
        If Alert_Activate_program = 1 Then
            Alert_Activate_program = 0
            Dashboard_Alert_Active = True
            Dashboard_btn.PerformClick()
            Exit Sub
        End If
        If Alert_Activate_program = 2 Then
            Alert_Activate_program = 0
            Alert_Open_SMS_Queue()
        End If
        If Alert_Activate_program = 3 Then
            Alert_Activate_program = 0
            Alert_Open_Email_Queue()
        End If
        If Alert_Activate_program = 5 Then
            Alert_Activate_program = 0
            Dashboard_Alert_Active = True
            Dashboard_btn.PerformClick()
            Exit Sub
        End If
        Btn_Alerts.BackColor = btn_address_open.BackColor
        Alerts_List.ForeColor = Color.Black
        If CarePlus_Alerts_Active_Total > 0 Then
            Call CommonClass.ListBuild(Alerts_List, CarePlus_Alerts_Active_Total & " Child Safe Alerts Exist", 1)
        End If
        If Venue_Alerts_Active_Total > 0 Then
            If Venue_Alerts_Active_Total = 1 Then
                Call CommonClass.ListBuild(Alerts_List, Venue_Alerts_Active_Total & " Venue Booking Conflict", 1)
            Else
                Call CommonClass.ListBuild(Alerts_List, Venue_Alerts_Active_Total & " Venue Booking Conflicts", 1)
            End If
        End If
        If Venue_Reminder_Count > 0 Then
            If Venue_Reminder_Count = 1 Then
                Call CommonClass.ListBuild(Alerts_List, Venue_Reminder_Count & " Venue Booking Reminder", 1)
            Else
                Call CommonClass.ListBuild(Alerts_List, Venue_Reminder_Count & " Venue Booking Reminders", 1)
            End If
        End If
        If Date_Alerts_Active_Total > 0 Then
            Call CommonClass.ListBuild(Alerts_List, Date_Alerts_Active_Total & " Date Alerts Exist", 1)
        End If
        If Sms_Email_Alerts_Active_Total > 0 Then
            Call CommonClass.ListBuild(Alerts_List, Sms_Email_Alerts_Active_Total & " SMS or Email Alerts Exist", 1)
        End If
        If Asset_Alerts_Active_Total > 0 Then
            Call CommonClass.ListBuild(Alerts_List, Asset_Alerts_Active_Total & " Asset Alerts Exist", 1)
        End If
        Test_Edition_Mode()
        If Venue_Alerts_Active_Total > 0 Or Alerts_List.Items.Count _
                    > 0 Or CarePlus_Alerts_Active_Total > 0 Or Date_Alerts_Active_Total > 0 _
                    Or Sms_Email_Alerts_Active_Total Or Asset_Alerts_Active_Total > 0 Then
            Btn_Alerts.Enabled = True
            Alerts_List.BackColor = Color.White
            Alert_timer.Enabled = True
        Else
            Btn_Alerts.Enabled = False
            Alerts_List.BackColor = Color.LightGray
            Alert_timer.Enabled = False
        End If
    End Sub

    Private Sub Alerts_List_DoubleClick(sender As Object, e As EventArgs) Handles Alerts_List.DoubleClick
        If Alerts_List.SelectedIndex > -1 Then
            Dim value As Integer = CommonClass.ListItemD(Alerts_List, -1)
            If value = 1 Then
                pass2 = True
                Alert_Display.ShowDialog()
                Call Activate_Alerts_Display()
            End If
            If value = 2 Then
                Alert_Evaluation_Edition.ShowDialog()
            End If
            If value = 3 Then
                Alert_Unregistered_Edition.ShowDialog()
            End If
        Else
            MsgBox("No Alerts Exist", vbInformation, Pc)
        End If
    End Sub
    Private Sub Btn_Help_File_Click(sender As Object, e As EventArgs) Handles Btn_Help_File.Click
        Call LoadHelpButton(Tag)
    End Sub
    Private Sub Btn_Help_Remote_Click(sender As Object, e As EventArgs) Handles Btn_Help_Remote.Click
        Try
            pass5 = 0
            Remote_Connection.ShowDialog()
            If pass5 = -1 Then Exit Sub
            If pass1 = 3 Then
                pass1 = 0
                Exit Sub
            End If
            MsgBox("Pastoral Care is now going to download an application and then run it so we can connect to your computer" & Carriage_R_D _
                       & "This process will take just a minute or so depending on your internet speed." & Carriage_R_D _
                       & "Depending on your Windows edition you most likely will be asked to give permission from Windows User Account Control to run the application, please give permission.", vbInformation, Pc)
            Call CursorBusy()
            Dim myWebClient As New Net.WebClient
            If pass1 = 1 Then
                If System.IO.File.Exists(local_setting_path & "AnyDesk.exe") = False Then
                    myWebClient.DownloadFile("https://download.anydesk.com/AnyDesk.exe", local_setting_path & "AnyDesk.exe")
                Else
                    Try
                        System.IO.File.Delete(local_setting_path & "AnyDesk.exe")
                    Catch ex As Exception
                    End Try
                    myWebClient.DownloadFile("https://download.anydesk.com/AnyDesk.exe", local_setting_path & "AnyDesk.exe")
                End If
                System.Diagnostics.Process.Start(local_setting_path & "AnyDesk.exe")
            End If

            If pass1 = 2 Then
                If System.IO.File.Exists(local_setting_path & "TeamViewerQS_en.exe") = False Then
                    myWebClient.DownloadFile("https://download.teamviewer.com/download/TeamViewerQS_en.exe", local_setting_path & "TeamViewerQS_en.exe")
                Else
                    Try
                        System.IO.File.Delete(local_setting_path & "TeamViewerQS_en.exe")
                    Catch ex As Exception
                    End Try
                    myWebClient.DownloadFile("https://download.teamviewer.com/download/TeamViewerQS_en.exe", local_setting_path & "TeamViewerQS_en.exe")
                End If
                System.Diagnostics.Process.Start(local_setting_path & "TeamViewerQS_en.exe")
            End If
            pass1 = 0
        Catch ex As Exception
            Call CursorFree()
            Dim AddN As String = ""
            Error_Control.err("Remote connection", ex, AddN, 0)
        End Try
        Call CursorFree()
    End Sub
    Private Sub TextControl_LostFocus(sender As Object, e As EventArgs) Handles TextControl.LostFocus
    End Sub
    Private Sub TextControl_TextChanged(sender As Object, e As EventArgs) Handles TextControl.TextChanged

    End Sub

    Private Sub GettingStartedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GettingStartedToolStripMenuItem.Click
        Tools_Control.ToolBox_Help(Tag, 6)
    End Sub
    Private Sub Cloud_Syn_Now_Click(sender As Object, e As EventArgs) Handles Cloud_Syn_Now.Click
        Call Forced_Refresh()
    End Sub

    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Update_Check.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Update_Dropbox.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub Venue_Btn_Click(sender As Object, e As EventArgs) Handles Venue_Btn.Click
        Call Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripDropDownButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Help.Click

    End Sub
    Private Sub ToolStripButton_Update_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Update.Click
    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Call Venue_Booking_Activate()
    End Sub

    Private Sub Drop_Tool_About_Click(sender As Object, e As EventArgs) Handles Drop_Tool_About.Click
        Tools_Control.ToolBox_Help(Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Try
            System.Diagnostics.Process.Start("http://www.care-software.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton_Tutor_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Tutor.Click
        Tools_Control.ToolBox_Help(Tag, 7)
    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tools_Control.ToolBox_Help(Tag, 7)
    End Sub

    Private Sub Email_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Text.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call TX_Get_Pargraph_Change_Values(Email_Text)
        End If
    End Sub

    Private Sub Btn_complete1_Click(sender As Object, e As EventArgs) Handles Btn_complete.Click
        Try
            If visitation_list.SelectedRows.Count = 0 Then
                MsgBox("Please select which person that you wish to complete a visitation with first", vbInformation, Pc)
                Exit Sub
            End If
            Dim surname_id As Integer = Val(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value)
            Call OpenSV("SELECT * FROM Qry_Visitation_Request_load WHERE surname_id=" & surname_id & ";")
            If MaxRowSV = -1 Then
                MsgBox("Currently there are no 'Visitation Requests' for this family to 'Complete'", vbInformation, Pc)
                Exit Sub
            End If
            pass1 = surname_id
            pass2 = Val(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value)
            pass3 = 36
            pass4 = True
            PassA = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(2).Value
            Pastoral_Visitation_complete2.ShowDialog()
            Call Top_Window(Me)
            If pass4 <> 55 Then
                If pass2 = True Then
                    visitation_loading = True
                    Dim row As DataGridViewRow = visitation_list.CurrentRow
                    visitation_list.Rows.Remove(row)
                    visitation_loading = False
                    Pre_Visit_Note.Text = ""
                    If visitation_list.Rows.Count = 0 Then
                        visitation_list.Enabled = False
                        Label11.Enabled = False
                        Pre_Visit_Note.Enabled = False
                        Btn_visit_note_save.Enabled = False
                        Btn_Delete.Enabled = False
                        Btn_complete.Enabled = False
                    ElseIf visitation_list.SelectedRows.Count > 0 Then
                        Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value
                    End If
                End If
            End If
100:
            pass3 = 0
            pass4 = 0
        Catch ex As Exception
            Error_Control.err("Main Menu visit complete", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Error_Report_Click(sender As Object, e As EventArgs) Handles Btn_Error_Report.Click
        MsgBox("Loading will take a minute", vbInformation, Pc)
        Call CursorBusy()
        Downloaded_Error_Message.ShowDialog()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
