' Sets up and drives the email form: the load handler prepares the recipient grid, option lists,
' server settings and the optional prayer-month picker, then greys the records and sets the
' tracking icon. The family and individual mode handlers rebuild the grid columns and the order of
' email types, but both do nothing until the Shown handler sets loaded to -1. Clicking a cell in
' the Send column toggles that row and keeps the tag counter in step. Toolbar handlers open
' tracking and the email queue and start email creation, with Timer1 running taken to mean the
' queue is active.
Imports TXTextControl
Imports MailBee
Imports System.IO
Imports MailBee.Mime
Imports MailBee.AntiSpamEngine
Imports MailBee.SmtpMail
Imports MailBee.DsnEngine
Imports MailBee.ImapMail
Imports MailBee.Pop3Mail
Imports System.IO.Directory
Imports System.IO.File
Imports System.Data.DataRowView
Imports Xceed.Ftp
Imports Xceed.FileSystem
Imports Xceed.Zip

Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    Private Sub A_Main_Email_control_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try


            ' The CC table is emptied of columns and then reset, so each launch of the form
            ' rebuilds it from nothing.
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()

            Find_Email_Signature_Document(Signature_Label)

            ' New String(32) gives 33 slots, indexes 0 to 32, all Nothing until filled.
            Exchange_Extra_Prayer = New String(32) {}

            ' Here -1 is used as the "on" value, matching how loaded, found and the other flags in
            ' this form are tested against -1.
            Format_Enable_Family_Position = -1
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Hyper_link_view = -1

            'remove files from previous launch
            Common_File.RemoveFiles(Email_Current_Edit_Path, "*.*")

            'set up Spelling
            Spelling_Setup(Email_Text, Speller_Switch, -1)

            ''init queue timer
            Check_for_Queue_files()

            'set sizes if necessary
            Setup_Window_Size(Me)

            'caption
            Setup_Caption(Me)

            ' The MailBee licence key is set before anything in this form sends or builds a
            ' message.
            MailBee.Global.LicenseKey = Mailbee_license

            Me.Original_caption = Me.Text

            Help_Setup.LoadHelp(Me)

            family_group = -1
            ' The third argument is the value stored with each entry, so Family is 1, Personal 0
            ' and Business 2 whatever their position in the list.
            ListBuild(Order, "Family Email", 1)
            ListBuild(Order, "Personal Email", 0)
            ListBuild(Order, "Business Email", 2)


            ' All three email types start ticked, so by default no address type is left out.
            Order.SetItemChecked(0, True)
            Order.SetItemChecked(1, True)

            Order.SetItemChecked(2, True)

            Change_To_Arial_10_Font(Email_List)

            Dim tabs() As String = New String() {"Load in Email Addresses", "Compose Email", "Add Attachments"}
            ' Each value is the tab index that Item_list_SelectedIndexChanged selects, so the
            ' three entries must stay in the same order as the tab pages.
            Dim value() As Integer = New Integer() {0, 1, 2}

            Create_List(tabs, value, Item_list)


            Prepare_Tab(TabControl, 0)
            TabControl.Top = TabControl.Top - 10

            Other_Surname.Enabled = False

            family_group = -1
            Change_To_Arial_10_Font(Email_List)

            ' Load builds only the four family columns, while Mode_Family_CheckedChanged adds a
            ' fifth hidden CC_Email column. Code that reads column 4 only finds it after a mode
            ' change.
            Email_List.Columns.Add("send1", "Send")
            Email_List.Columns.Add("send2", "Type")
            Email_List.Columns.Add("send3", "Family")
            Email_List.Columns.Add("send4", "Email Address")

            Email_List.Columns(0).Width = 50
            Email_List.Columns(1).Width = 125
            Email_List.Columns(2).Width = 250
            Email_List.Columns(3).Width = 540

            ToolStripButton_Given.Enabled = False


            Email_Priotity.Items.Add("Low")
            Email_Priotity.Items.Add("Normal")
            Email_Priotity.Items.Add("High")

            ' Index 1 selects "Normal" as the default priority.
            Email_Priotity.SelectedIndex = 1

            Send_Method.Items.Add("Create Individual Emails")
            Send_Method.Items.Add("Add 'Address' to the 'To' Field")
            Send_Method.Items.Add("Add 'Address' to the 'Bcc' Field")
            ' Index 0 makes individual emails the default send method.
            Send_Method.SelectedIndex = 0

            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
            Build_email_custom_Letter(Email_Letter, custom_Letter)


            Email_Export_Attachment = -1


            Access_Form_Page = Format_Page
            Access_Form_Sort = Format_Sort

            ' The month and year pickers are filled and the exchange panel shown only when
            ' Exchange_reports is -1. Otherwise they stay empty.
            If Exchange_reports = -1 Then

                ComboBuild(Me.Prayer_Month, "January", 1)
                ComboBuild(Me.Prayer_Month, "February", 2)
                ComboBuild(Me.Prayer_Month, "March", 3)
                ComboBuild(Me.Prayer_Month, "April", 4)
                ComboBuild(Me.Prayer_Month, "May", 5)
                ComboBuild(Me.Prayer_Month, "June", 6)
                ComboBuild(Me.Prayer_Month, "July", 7)
                ComboBuild(Me.Prayer_Month, "August", 8)
                ComboBuild(Me.Prayer_Month, "September", 9)
                ComboBuild(Me.Prayer_Month, "October", 10)
                ComboBuild(Me.Prayer_Month, "November", 11)
                ComboBuild(Me.Prayer_Month, "December", 12)


                Dim t As Integer
                ' This adds twenty years, 2021 to 2040, each stored with its own number as value.
                ' Index 0 therefore selects 2021 and January.
                For t = 2021 To 2040
                    ComboBuild(Me.Prayer_Year, Trim(Str(t)), t)
                Next

                Exchange_panel.Visible = True

                Prayer_Month.SelectedIndex = 0
                Prayer_Year.SelectedIndex = 0

            End If

            ' The records start greyed out, and the headers grey, until turn_records_on is called.
            turn_records_off()
            email_Tracking_Control.load_Records()
            ' This runs after the tracking records load, so the toolbar icon matches what
            ' load_Records put in the tracking grid.
            Check_for_tag()

        Catch ex As Exception
            ' Any failure in the load steps is reported through err with an empty name and 0, and
            ' the remaining setup steps are skipped.
            Dim name As String = ""
            err("Email Load", ex, name, 0)

        End Try


    End Sub


    Sub turn_records_off()

        ' Header visual styles must be off or the grey header fore colour set next is ignored.
        Email_List.EnableHeadersVisualStyles = False
        Email_List.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.Gray
        Email_List.ClearSelection()

        Dim count As Integer
        ' Each existing row is greyed. Rows added later keep the default colour.
        For count = 0 To Email_List.Rows.Count - 1
            Email_List.Rows.Item(count).DefaultCellStyle.ForeColor = System.Drawing.Color.LightGray
        Next

    End Sub
    Sub turn_records_on()

        ' Turning visual styles back on restores the system header look. The grey header colour
        ' set earlier is not reset here.
        Email_List.EnableHeadersVisualStyles = True

        Dim count As Integer
        For count = 0 To Email_List.Rows.Count - 1
            Email_List.Rows.Item(count).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Next

    End Sub
    Sub Check_for_tag()

        ' found starts at 0, so an empty tracking grid, or one with no ticked first cell, shows
        ' the Tracking_None image.
        Dim found As Integer
        Dim count As Integer
        For count = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            ' The scan stops at the first row whose first cell is True. One tagged record is
            ' enough for the active icon.
            If Tracking_Datagridview_Global.Rows.Item(count).Cells.Item(0).Value = True Then
                found = -1
                Exit For
            End If
        Next

        If found = -1 Then
            ToolStripButton1_tracking.Image = Global.SOLTEREL.My.Resources.Resources.Tracking_Active
        Else
            ToolStripButton1_tracking.Image = Global.SOLTEREL.My.Resources.Resources.Tracking_None
        End If


    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_List_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Email_List.CellContentClick


        ' Clicks are ignored while the list is being sorted manually, so sorting cannot flip tags.
        If sorting_list_manually = -1 Then Exit Sub


        ' Only clicks in the Send column, index 0, toggle a tag.
        If Email_List.CurrentCell.ColumnIndex() <> 0 Then Exit Sub
        If Email_List.CurrentRow.Index <= -1 Then Exit Sub

        ' Column 1 holds the Type. An empty type is taken to mean the row has no email address, so
        ' the row cannot be tagged.
        If Len(Me.Email_List.Item(1, Email_List.CurrentRow.Index).Value) > 0 Then


            If Me.Email_List.Item(0, Email_List.CurrentRow.Index).Value = False Then
                Me.Email_List.Item(0, Email_List.CurrentRow.Index).Value = True

                ' Tag_Amount is a running count kept in step with each toggle. For example "3"
                ' becomes "4" on tagging and "2" on untagging. Val reads non-numeric text as 0.
                Tag_Amount.Text = CStr(Val(Tag_Amount.Text) + 1)
            Else
                Me.Email_List.Item(0, Email_List.CurrentRow.Index).Value = False

                Tag_Amount.Text = CStr(Val(Tag_Amount.Text) - 1)
            End If

        Else


            MsgBox("Unable to Tag this person as a email address is not available for them.", MsgBoxStyle.Information, Pc)

        End If


    End Sub

    Private Sub Mode_Family_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mode_Family.CheckedChanged

        If Mode_Family.Checked Then


            ' loaded is 0 until the Shown handler runs, so any CheckedChanged raised while the
            ' form is loading skips the rebuild.
            If Me.loaded = 0 Then Exit Sub

            Opt_Send_all_Emails.Enabled = True


            Other_Surname.Enabled = False


            ' Clearing the table drops every tag, so the counter is reset to 0 to match.
            Tag_Amount.Text = "0"
            Tag_Amount.Enabled = False
            Tag_label.Enabled = False

            Clear_Table()

            family_group = -1

            Change_To_Arial_10_Font(Email_List)
            Email_List.Columns.Add("send1", "Send")
            Email_List.Columns.Add("send2", "Type")
            Email_List.Columns.Add("send3", "Family")
            Email_List.Columns.Add("send4", "Email Address")

            Email_List.Columns(0).Width = 50
            Email_List.Columns(1).Width = 125
            Email_List.Columns(2).Width = 250
            Email_List.Columns(3).Width = 540

            ' The CC_Email column is added hidden at index 4, behind the four visible family
            ' columns.
            Email_List.Columns.Add("send5", "CC_Email")

            Email_List.Columns(4).Width = 40
            Email_List.Columns(4).Visible = False

            ToolStripButton_Given.Enabled = False

            send_method_change()

            ' The order list is rebuilt only when a list load is not in progress, so a reload does
            ' not reset the user's ordering mid-load. Family comes first in this mode.
            If Me.loading_list = 0 Then
                Order.Items.Clear()
                ListBuild(Order, "Family Email", 1)
                ListBuild(Order, "Personal Email", 0)
                ListBuild(Order, "Business Email", 2)
                Order.SetItemChecked(0, True)
                Order.SetItemChecked(1, True)
                Order.SetItemChecked(2, True)
            End If

        Else

            ' Leaving family mode clears the send-to-all-family flag and disables its option, so
            ' it cannot stay on in individual mode.
            Exchange_Send_To_All_Family_Emails = 0
            Opt_Send_all_Emails.Enabled = False

        End If


    End Sub

    Private Sub mode_individual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mode_individual.CheckedChanged

        If mode_individual.Checked Then
            If Me.loaded = 0 Then Exit Sub
            ' Individual mode unticks the prayer exchange option.
            Exchange_Prayer.Checked = False


            Other_Surname.Enabled = True


            Tag_Amount.Text = "0"
            Tag_label.Enabled = False
            Tag_Amount.Enabled = False

            ' family_group 0 marks individual mode, against -1 for family mode.
            family_group = 0

            Clear_Table()

            Change_To_Arial_10_Font(Email_List)
            Email_List.Columns.Add("send1", "Send")
            Email_List.Columns.Add("send2", "Type")
            ' Individual mode splits the name into Surname and Given, so the address moves to
            ' column 4 instead of column 3.
            Email_List.Columns.Add("send3", "Surname")
            Email_List.Columns.Add("send4", "Given")
            Email_List.Columns.Add("send5", "Email Address")


            Email_List.Columns(0).Width = 50
            Email_List.Columns(1).Width = 125
            Email_List.Columns(2).Width = 175
            Email_List.Columns(3).Width = 175
            Email_List.Columns(4).Width = 442

            ToolStripButton_Given.Enabled = True
            send_method_change()

            If Me.loading_list = 0 Then
                Order.Items.Clear()
                ' Personal email is listed first here, while family mode puts Family first.
                ListBuild(Order, "Personal Email", 0)
                ListBuild(Order, "Family Email", 1)
                ListBuild(Order, "Business Email", 2)
                Order.SetItemChecked(0, True)
                Order.SetItemChecked(1, True)
                Order.SetItemChecked(2, True)

            End If

        End If


    End Sub


    ''note wnt to get text control to maximize width to actual of main form

    Private Sub A_Main_Email_control_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The text control's page width follows the form width plus 190. For example, a form 1000
        ' wide gives a page width of 1190.
        Me.Email_Text.PageSize.Width = Me.Width + 190
        Me.Email_Text.Refresh()
    End Sub


    Private Sub A_Main_Email_control_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The resize handler is run once when the form is first shown, so the page width is set
        ' before any user resize.
        A_Main_Email_control_Resize(sender, Dummy)
        ' From here the mode handlers are live, because they exit while loaded is 0.
        Me.loaded = -1

        ' A remember-settings file in the local settings path restores the saved choices, and
        ' ticks the option so it stays remembered.
        If System.IO.File.Exists(local_setting_path & "Email_Setup_Remember.dat") = True Then
            Me.Refresh()
            Me.Remember_settings.Checked = True
            Load_Email_settings()

        End If

        ' An empty SMTP server name means no account is set up. The message shown depends on
        ' whether cloud mode is active.
        If Len(Smtp_server) = 0 Then
            If Cloud_Active = 0 Then
                MsgBox("This email program is yet to be configured with your personal email account settings." + Carriage_R_D + "To configure Pastoral Care return to the 'Main Menu' choose the 'Setup' option then choose 'Global Settings' now choose the 'Email Configuration area'", MsgBoxStyle.Information, Pc)
            Else
                MsgBox("Currently Pastoral Care is in Cloud mode and the email settings are yet to be configured." + Carriage_R_D + "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" + Carriage_R_D + "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
            End If
        End If


    End Sub


    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        Dim value As Integer

        ' Value1 is the tab index set up in Create_List during load.
        value = DirectCast(Item_list.SelectedItem, ItemData).Value1

        TabControl.SelectedIndex = value
        If value = 0 Then
            ' Email_Mode 3 leaves Load and Filters disabled on the address tab.
            If Email_Mode <> 3 Then ' 3 means just test administration
                ToolStripButton_Load.Enabled = True
                ToolStripButton_Filters.Enabled = True
            End If
        End If
        If value = 1 Or value = 2 Then

            ToolStripButton_Load.Enabled = False
            ToolStripButton_Filters.Enabled = False
        End If
        If value = 1 Then

            ToolStripButton2_retrieve.Enabled = True
            ' Save is offered on the compose tab only when the message body holds more than
            ' whitespace.
            If Len(Trim(Me.Email_Text.Text)) > 0 Then
                ToolStripButton1_save.Enabled = True
            Else
                ToolStripButton1_save.Enabled = False
            End If

        Else
            ToolStripButton2_retrieve.Enabled = False
            ToolStripButton1_save.Enabled = False
        End If

        ' On the first visit to the compose tab the body and then the subject get focus, so the
        ' subject ends up with the caret. first_time stops this repeating.
        If value = 1 AndAlso first_time = 0 Then
            first_time = -1
            Email_Text.Focus()
            Subject.Focus()
        End If
    End Sub

    Private Sub ToolStripButton1_tracking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        ' The icon is refreshed after the dialog closes, since the dialog may change which records
        ' are tagged.
        Check_for_tag()

    End Sub

    Private Sub ToolStripButton_Queue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Queue.Click
        ' Opening the queue from the toolbar passes Auto_Start_Send 0 to Activate_Email_Queue.
        Auto_Start_Send = 0
        launch_Queue()

    End Sub
    Private Sub launch_Queue()

        Activate_Email_Queue(Auto_Start_Send, Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
        ' Timer1 being enabled is what Create_and_Send_Click later reads as "queue active".
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButton_Help_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub Create_and_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_and_Send.Click
        ' The test flag is cleared so the emails are built as normal sends.
        Test_Email_Sms_Active = 0

        ' This is only a warning. Create_Emails(1) still runs, and the text tells the user the new
        ' emails go into the queue while it is active.
        If Timer1.Enabled = True Then
            MsgBox("Currently the 'Email Queue' program is active." + Carriage_R_D + "If you want to send an email directly to the internet now then please shut down the Email Queue program first, if you don't shut it down the emails you are about to create will be added to the Email Queue waiting to be sent, to see them after creating them please press the Re Load option in the Email Queue program." + Carriage_R_D + "If the Email Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)
        End If

        Create_Emails(1)

    End Sub

    Private Sub Create_only_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_only.Click
        Test_Email_Sms_Active = 0
        ' Mode 2 creates emails without the direct-send path used by mode 1, and skips the queue
        ' warning.
        Create_Emails(2)

    End Sub

End Class
