' Composes SMS messages and dispatches them to a recipient grid. The grid is filled either by the
' Sms_Lists dialog or by the load button, with separate column layouts for family and individual
' mode. Work_Out_Txt_Costs turns the message length and the tagged counts into part counts and
' cost labels, and Create_Sms checks the settings, recipients and text before it hands shared
' values to Sms_Create. Create_Sms then either starts the queue with auto-send or leaves the
' messages queued. Timer1 watches the queue's marker files, and Timer2 then polls the account
' balance. Forms exchange data through shared variables such as PassA–PassF, pass1 and
' Datagridview_Global, so each must be set before the ShowDialog that reads it.
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports TXTextControl
Imports GrapeCity.ActiveReports
Imports System.Data.OleDb
Partial Public Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the grid, both checkboxes and the Order list to Sms_Lists through shared globals. If
    ''' the dialog returns pass1 = 1, the edited grid and checkbox state are copied back, the
    ''' matching mode radio button is checked and the list is reloaded.
    ''' </summary>
    Private Sub btn_List_Click(sender As Object, e As EventArgs) Handles btn_List.Click
        Try
            Datagridview_Global = Sms_List
            Global_Sms_Hidden_Checkbox = Hidden_Sms
            Global_Sms_Surname_Checkbox = Other_Surname
            ' family_group is -1 in family mode and 0 in individual mode; Sms_Lists sees this as
            ' list_Family_Mode 1 or 2 and can hand back a different mode.
            If family_group = -1 Then
                list_Family_Mode = 1
            Else
                list_Family_Mode = 2
            End If
            Global_Checklist = Order
            Sms_Lists.ShowDialog()
            If pass1 = 1 Then
                Me.Text = "SMS List Loaded: " & PassA
                Sms_List = Datagridview_Global
                Hidden_Sms = Global_Sms_Hidden_Checkbox
                Other_Surname = Global_Sms_Surname_Checkbox
                ' loading_list is -1 while a mode radio button is checked, so the CheckedChanged
                ' handlers rebuild the grid columns but keep the Order list the dialog just
                ' supplied; it returns to 0 straight after.
                loading_list = -1
                If list_Family_Mode = 1 Then
                    family_group = -1
                    Mode_Family.Checked = True

                Else
                    family_group = 0
                    mode_individual.Checked = True
                End If
                loading_list = 0
                ' by_pass_reset is raised only for the duration of this load call and lowered
                ' right after it.
                by_pass_reset = -1

                ToolStripButton_Load_Click(sender, Dummy)
                by_pass_reset = 0

            End If
            ' Disposed whether or not a list was chosen in the dialog.
            Sms_Lists.Dispose()
        Catch ex As Exception
            Dim proc As String = ""
            err("SMS List Launch", ex, proc, 0)
        End Try
    End Sub


    Private Sub A_Main_Sms_Control_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The text control's page width follows the form width plus 190; for example, a form 800
        ' wide gives a page 990 wide.
        Sms_Text.PageSize.Width = Me.Width + 190
        Sms_Text.Refresh()
    End Sub

    Private Sub Main_Menu_Group_Email_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The resize runs first so the page width is right before anything is shown.
        A_Main_Sms_Control_Resize(sender, Dummy)
        ' From here on loaded is non-zero, which lets the mode CheckedChanged handlers rebuild the
        ' grid; before this they do nothing.
        loaded = -1
        ' The presence of this file alone decides whether remembered settings are restored.
        If File.Exists(local_setting_path & "SMS_Setup_Remember.dat") = True Then
            Me.Refresh()
            Remember_settings.Checked = True
            Load_SMS_settings()
        End If
        ' loaded_record turns the automatic load into a one-time step; it is set to -1 before
        ' loading, so later Shown events skip it.
        If loaded_record = 0 Then
            loaded_record = -1
            If Sms_Mode = 1 Or Sms_Mode = 2 Then
                ToolStripButton_Load_Click(sender, Dummy)
            End If
        End If

        ' The balance dialog needs both a name and a password; its result comes back in pass1,
        ' pass_1, PassA and Pass2.
        If Len(Sms_Name) > 0 And Len(Sms_Password) > 0 Then
            PassA = Sms_Name
            PassB = Sms_Password
            PassC = Sms_International_Area
            PassD = Sms_Low_Amount
            PassE = Sms_Cost
            Sms_Get_Balance.ShowDialog()
        Else
            ' Forces the no-connection branch below when the account is not configured.
            pass1 = -1
            MsgBox("This SMS program is yet to be configured with your personal SMS account settings." & Carriage_R_D & "To configure Pastoral Care return to the 'Main Menu' choose the 'Setup' option then choose 'Global Settings' now choose the 'SMS Configuration area'", MsgBoxStyle.Information, Pc)
        End If

        ' pass1 = -1 means no balance was obtained, so credit is shown as zero and
        ' Sms_Credit_Available is 0, which makes any later cost check in Create_Sms warn about
        ' funds.
        If pass1 = -1 Then
            No_Connection.Visible = True
            connection_established.Visible = False
            Label_Available_Credit.Text = "$0.00"
            Label_Txt_available.Text = "0"
            Sms_Credit_Available = 0
        Else
            No_Connection.Visible = False
            connection_established.Visible = True
            pass1 = 0
            ' pass_1 holds the numeric credit, PassA its display text and Pass2 the number of
            ' texts it buys.
            Sms_Credit_Available = pass_1
            Label_Available_Credit.Text = PassA
            Label_Txt_available.Text = Pass2
        End If


    End Sub

    Private Sub Create_and_Send_Click_1(sender As Object, e As EventArgs) Handles Create_and_Send.Click
        Test_Email_Sms_Active = 0
        ' Timer1 stays enabled from an earlier auto-send until Timer1_Tick_1 sees the queue's
        ' active marker gone; the message only informs, and creation still goes ahead.
        If Timer1.Enabled Then
            MsgBox("Currently the 'SMS Queue' program is active." & Carriage_R_D & "If you want to send an SMS directly to the internet now then please shut down the SMS Queue program first, if you don't shut it down the SMS's you are about to create will be added to the SMS Queue waiting to be sent, to see them after creating them please press the 'Re Load' option in the SMS Queue program." & Carriage_R_D & "If the SMS Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)
        End If
        ' Type 1 sends the messages at once.
        Create_Sms(1)
    End Sub

    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Test_Email_Sms_Active = 0
        ' Type 2 creates the messages without sending, so the test flag is cleared here as well.
        Create_Sms(2)
    End Sub

    ''' <summary>
    ''' typ 1 sends at once by starting the queue with auto-send; typ 2 only creates the messages
    ''' and leaves them in the queue marked 'Ready', as the flexible SMS forms do.
    ''' </summary>
    Private Sub Create_Sms(ByVal typ As Integer)
        ' i is read after the loop: it stays below RowCount only if a ticked row was found.
        Dim i As Integer
        Dim Schedule_Send As String = "", Schedule_Display As String = "", Schedule_Time_picker As String = "", Schedule_Date_picker As String = ""
        Try
            ' Each account setting is trimmed, so a value made only of spaces counts as missing.
            If Len(Trim(Sms_Name)) = 0 Or Len(Trim(Sms_Password)) = 0 Or Len(Trim(Sms_Cost)) = 0 Or Len(Trim(Sms_International_Area)) = 0 Then
                MsgBox("You need to enter the SMS User Name, Password, cost per SMS and international area code in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Sms_Option "1" enables landline numbers, which need the local area code.
            If Sms_Option = "1" And Len(Trim(Sms_Local_Area)) = 0 Then
                MsgBox("You need to enter your local area code for landline telephones in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Return_Id.Text)) = 0 Then
                MsgBox("You need to enter a return mobile number or text for the 'Return ID' before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Column 0 is the Send checkbox. With three rows and none ticked, i ends at 3, which
            ' equals RowCount; an empty grid ends with i = 0 = RowCount, and both cases give the
            ' message below.
            For i = 0 To Sms_List.RowCount - 1
                If Sms_List.Item(0, i).Value = True Then Exit For
            Next
            If i >= Sms_List.RowCount Then
                MsgBox("Currently nobody has been selected to receive any SMS messages.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Text.Text)) = 0 Then
                MsgBox("Currently no SMS messages have been entered to send", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Family mode disables the Given button: [Given] has no single person to fill it.
            If ToolStripButton_Given.Enabled = False And InStr(Sms_Text.Text, "[Given]") > 0 Then
                MsgBox("Please Note: Currently the people loaded have been loaded in 'Family' mode which means you are unable to use the [Given] replacement object in the text of the message. Please remove this object from from your message.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If typ = 1 Then
                If MsgBox("Total Cost for sending tagged messages is " & label_Total_Cost.Text & Carriage_R_D & "Do you wish to send them now?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
                ' The first character of the currency text is dropped before CSng, so "$12.50"
                ' becomes 12.5 and is compared with the stored credit. Answering Yes still sends.
                If CSng(Right1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1)) > Sms_Credit_Available Then
                    If MsgBox("Unable to send these SMS messages as you do not have sufficient funds in your SMS account to send these messages." & Carriage_R_D & "Are you sure that you wish to continue with sending these messages?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
                End If
            End If
            ' The four local schedule strings start empty and go into Test_Schedule_time together
            ' with the daylight-saving setting, the checkbox and the pickers; whatever they hold
            ' afterwards is what Sms_Create receives.
            Test_Schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, Schedule_Send, Schedule_Display, Schedule_Time_picker, Schedule_Date_picker)
            ' Sms_Create reads these shared values while it writes the queue files.
            PassB = Trim(Return_Id.Text)
            PassC = Schedule_Display
            PassD = Schedule_Send
            PassE = Schedule_Time_picker
            PassF = Schedule_Date_picker
            Sms_Message_Memory = Trim(Sms_Text.Text)
            Datagridview_Global = Sms_List
            ' The busy cursor is set before the create dialog opens and is not released in this
            ' method.
            CursorBusy()
            Sms_Create.ShowDialog()
            ' Individual_SMS_Sent is set after creation for both types.
            Individual_SMS_Sent = -1
            If typ = 1 Then
                ' Auto_Start_Send = 1 asks the queue to start sending straight away; Timer1 then
                ' polls until the queue has finished.
                Auto_Start_Send = 1
                Activate_Sms_Queue(Auto_Start_Send, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
                Timer1.Enabled = True
            Else
                ' Type 2 only refreshes the queue-file check; nothing is dispatched until the
                ' Queue button is used.
                Check_for_Queue_files()
                MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D & "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim er As String = ""
            err("SMS Create", ex, er, 0)
        End Try
    End Sub

    Private Sub Sms_Text_Click(sender As Object, e As EventArgs) Handles Sms_Text.Click
    End Sub

    ''' <summary>
    ''' Removes the images held by the text control, so pasted pictures do not stay in an SMS body;
    ''' any exception here is swallowed.
    ''' </summary>
    Private Sub Sms_Text_ImageCreated(sender As Object, e As ImageEventArgs) Handles Sms_Text.ImageCreated
        Try
            Dim obj As FrameBaseCollection.FrameBaseEnumerator = Sms_Text.Images.GetEnumerator()

            Dim temp As TXTextControl.Image
            Dim i As Integer

            For i = 0 To Sms_Text.Images.Count - 1
                obj.MoveNext()
                temp = obj.Current
                Sms_Text.Images.Remove(temp)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Sms_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles Sms_Text.KeyDown


    End Sub

    Private Sub Sms_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sms_Text.KeyPress


        ' Blocks Tab, '+', '[', '\' and ']' from the keyboard; with brackets refused, typing alone
        ' cannot produce a [Given] or [Surname] marker.
        If e.KeyChar = Chr(9) Then e.KeyChar = Nothing
        If e.KeyChar = Chr(43) Then e.KeyChar = Nothing
        If e.KeyChar = Chr(91) Then e.KeyChar = Nothing
        If e.KeyChar = Chr(92) Then e.KeyChar = Nothing
        If e.KeyChar = Chr(93) Then e.KeyChar = Nothing

        ' 765 is the five-part limit used in Work_Out_Txt_Costs. Past it the key is refused,
        ' but for Backspace. KeyPress fires before the new character lands.
        If Len(Trim(Sms_Text.Text)) > 765 Then
            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", MsgBoxStyle.Information, Pc)
            If e.KeyChar <> Chr(8) Then e.KeyChar = Nothing
        End If

    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
    End Sub

    Private Sub btn_Daylight_Click(sender As Object, e As EventArgs) Handles btn_Daylight.Click
        Try
            ' The current setting goes to the dialog in pass1, and the dialog's choice comes back
            ' in the same variable.
            pass1 = Sms_Daylight_Saving
            Sms_Daylightsaving.ShowDialog()

            ' The change is saved only when the value differs, in the order open, edit, save on
            ' tbl_Sms_setup, and the in-memory value is updated last.
            If Sms_Daylight_Saving <> pass1 Then
                OpenGSE("tbl_Sms_setup")
                EditGSE("SMS_Daylight_Saving", 0, pass1)
                SaveGSE()
                Sms_Daylight_Saving = pass1
            End If
        Catch ex As Exception
            Dim proc As String = ""
            err("Daylight saving", ex, proc, 0)
        End Try
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click
    End Sub

    Private Sub Schedule_CheckedChanged(sender As Object, e As EventArgs) Handles Schedule.CheckedChanged
        ' The date and time pickers and the daylight-saving button only matter for scheduled
        ' sends, so they follow the checkbox.
        If Schedule.Checked = True Then
            Schedule_Pick_Time.Enabled = True
            Schedule_Pick_Date.Enabled = True
            btn_Daylight.Enabled = True
        Else
            Schedule_Pick_Time.Enabled = False
            Schedule_Pick_Date.Enabled = False
            btn_Daylight.Enabled = False
        End If
    End Sub

    Private Sub Schedule_Pick_Date_ValueChanged(sender As Object, e As EventArgs) Handles Schedule_Pick_Date.ValueChanged
    End Sub

    Private Sub Schedule_Pick_Time_ValueChanged(sender As Object, e As EventArgs) Handles Schedule_Pick_Time.ValueChanged
    End Sub

    Private Sub Return_Id_KeyDown(sender As Object, e As KeyEventArgs) Handles Return_Id.KeyDown
    End Sub

    Private Sub Return_Id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Return_Id.KeyPress
    End Sub

    Private Sub Return_Id_TextChanged(sender As Object, e As EventArgs) Handles Return_Id.TextChanged
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        Check_for_Queue_files()
    End Sub

    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' While the queue runs, Queue_Active.Dat exists; once it is gone, the queue has finished,
        ' so the file list is refreshed and the polling stops.
        If File.Exists(Sms_Data_Path & "Queue_Active.Dat") = False Then
            Check_for_Queue_files()
            Timer1.Enabled = False
            ' Queue_Sent.Dat signals that messages went out. It is deleted so that the next run
            ' starts without it, and for an unscheduled send Timer2 starts watching the balance
            ' with its counter reset.
            If File.Exists(Sms_Data_Path & "Queue_Sent.Dat") Then
                File.Delete(Sms_Data_Path & "Queue_Sent.Dat")
                If Schedule.Checked = False Then
                    timer_count = 0
                    Timer2.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every count and cost label from the trimmed message text, the tagged and tracking
    ''' totals and Sms_Cost; Create_Sms later reads label_Total_Cost from here.
    ''' </summary>
    Public Sub Work_Out_Txt_Costs()
        Dim SMS_String As String
        Dim SMS_String_Length As Integer
        Dim sms_cost_length As Integer
        Dim Dollar_cost As Single
        Dim Total_people_cost As Single
        Dim Total_group_cost As Single
        Dim Total_cost As Single
        Dim data1 As String
        Try
            SMS_String = Trim(Sms_Text.Text)

            ' The caption text itself holds the state: captions switch to "Est." when a
            ' placeholder is present, because the final length then varies per recipient, and
            ' switch back only when no placeholder remains.
            If Label_Label_Characters.Text = "Characters :" Then
                If InStr(SMS_String, "[Given]") > 0 Or InStr(SMS_String, "[Surname]") > 0 Or InStr(SMS_String, "<Family Name>") > 0 Or InStr(SMS_String, "<Roster>") > 0 Then
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                    Label_label_cost.Text = "Estimate Cost:"
                End If
            Else
                If InStr(SMS_String, "[Given]") = 0 And InStr(SMS_String, "[Surname]") = 0 And InStr(SMS_String, "<Family Name>") = 0 And InStr(SMS_String, "<Roster>") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                    Label_label_cost.Text = "Cost :"

                End If
            End If

            SMS_String_Length = Len(SMS_String)

            ' 160 characters fit in one text; longer messages use 153 characters per part. For
            ' example, 200 characters make 2 texts and 765 make 5. Above 765 the same 153 characters
            ' per extra text continues.
            If SMS_String_Length = 0 Then
                label_Txt.Text = 0
                Label_Characters.Text = 0
            ElseIf SMS_String_Length < 161 Then
                label_Txt.Text = 1
                Label_Characters.Text = SMS_String_Length
            ElseIf SMS_String_Length > 153 And SMS_String_Length < 307 Then
                label_Txt.Text = 2
                Label_Characters.Text = SMS_String_Length
            ElseIf SMS_String_Length > 306 And SMS_String_Length < 460 Then
                label_Txt.Text = 3
                Label_Characters.Text = SMS_String_Length
            ElseIf SMS_String_Length > 459 And SMS_String_Length < 613 Then
                label_Txt.Text = 4
                Label_Characters.Text = SMS_String_Length
            ElseIf SMS_String_Length > 612 And SMS_String_Length < 766 Then
                label_Txt.Text = 5
                Label_Characters.Text = SMS_String_Length
            Else
                ' For example, 800 characters give 800 / 153 ≈ 5.23, which rounds up to 6 texts.
                label_Txt.Text = Math.Ceiling(SMS_String_Length / 153)
                Label_Characters.Text = SMS_String_Length
            End If
60:
            ' Recipients are the tagged people plus tracking copies. For example, 2 parts, 10
            ' tagged and 1 tracking give 20 + 2 = 22 texts to send.
            label_Tagged_txt.Text = Tag_Amount.Text
            label_Tracking_txt.Text = tracking_tag_total
            label_Total_tag_txt.Text = Val(Tag_Amount.Text) + tracking_tag_total
            Label_people_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tagged_txt.Text)
            Label_tracking_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tracking_txt.Text)
            Label_total_txt_To_send.Text = Val(Label_people_txt_To_send.Text) + Val(Label_tracking_txt_To_send.Text)
            ' The length of the Sms_Cost string chooses the decimals: "0.095" (5 characters) uses
            ' 3, and "0.09" uses 2. This choice is applied to every currency label below.
            If Len(Sms_Cost) > 4 Then
                sms_cost_length = 3
            Else
                sms_cost_length = 2
            End If
            Label_cost_per_txt.Text = FormatCurrency(Sms_Cost, sms_cost_length, , TriState.True, TriState.True)

            If Len(Label_cost_per_txt.Text) > 0 Then
                ' The cost comes from Val of the raw setting, not from the formatted label; a
                ' non-numeric setting therefore counts as 0.
                Dollar_cost = Val(Sms_Cost)
            Else
                Dollar_cost = 0
            End If
            ' For example, at 0.095 per text, 20 people's texts cost 1.9, shown as "$1.900" with
            ' three decimals.
            Total_people_cost = Dollar_cost * Val(Label_people_txt_To_send.Text)
            Label_people_cost.Text = FormatCurrency(Total_people_cost, sms_cost_length, , TriState.True, TriState.True)
            Total_group_cost = Dollar_cost * Val(Label_tracking_txt_To_send.Text)
            Label_tag_cost.Text = FormatCurrency(Total_group_cost, sms_cost_length, , TriState.True, TriState.True)
            ' The total adds the already rounded label amounts, with the first character (the
            ' currency symbol) stripped before CSng.
            Total_cost = CSng(Right1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)) + CSng(Right1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1))
            label_Total_Cost.Text = FormatCurrency(Total_cost, sms_cost_length, , TriState.True, TriState.True)

            Try
                ' With three decimals, one trailing zero is cut from each label, so "$1.900"
                ' becomes "$1.90" while "$0.095" stays as it is; any error in this trimming is
                ' ignored.
                If sms_cost_length = 3 Then
                    If Right1(Label_cost_per_txt.Text, 1) = "0" Then
                        Label_cost_per_txt.Text = Left1(Label_cost_per_txt.Text, Len(Label_cost_per_txt.Text) - 1)
                    End If
                    If Right1(Label_people_cost.Text, 1) = "0" Then
                        Label_people_cost.Text = Left1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)
                    End If
                    If Right1(Label_tag_cost.Text, 1) = "0" Then
                        Label_tag_cost.Text = Left1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1)
                    End If
                    If Right1(label_Total_Cost.Text, 1) = "0" Then
                        label_Total_Cost.Text = Left1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1)
                    End If
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
            data1 = ""
            err("Working out costs", ex, data1, 0)
        End Try

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click
    End Sub

    ''' <summary>
    ''' Opens the SMS provider's sign-up page in the default browser. If that fails, the error text
    ''' tells the user to open the site by hand.
    ''' </summary>
    Private Sub btn_account_Click(sender As Object, e As EventArgs) Handles btn_account.Click
        Dim proc As String
        Try
            CursorBusy()
            Process.Start("https://www.smsglobal.com/?aff=AFFILIATE_ID")
            CursorFree()
        Catch ex As Exception
            proc = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            Err("Smsglobal Account Creation", ex, proc, 0)
        End Try

    End Sub

    Private Sub ToolStripButton1_achive_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_achive.Click
        ' A current row is required. The phone number sits in column 3 of the four-column family
        ' layout and in column 4 of the five-column individual layout.
        If Sms_List.CurrentRow IsNot Nothing AndAlso Sms_List.CurrentRow.Index > -1 Then
            If family_group = -1 Then
                ' PassB carries the number to SMS_Archive; an empty cell gives length 0 and stops
                ' the dialog from opening.
                PassB = Sms_List.Item(3, Sms_List.CurrentRow.Index).Value
            Else
                PassB = Sms_List.Item(4, Sms_List.CurrentRow.Index).Value
            End If
            If Len(PassB) = 0 Then
                MsgBox("Currently no phone number exists for this person to find records on", MsgBoxStyle.Information, Pc)
            Else
                SMS_Archive.ShowDialog()
            End If
        Else
            MsgBox("Please choose which person who you would like to view the archive of messages sent", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub B_Flexible_Sms_Control_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

    End Sub

    ''' <summary>
    ''' Each tick checks the account balance once. A balance below the stored credit means the last
    ''' send has been charged, so the labels are updated and polling stops.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try
            Dim New2 As Integer = 0
            Dim Data1 As String = ""
            Dim new1 As Single

            timer_count = timer_count + 1

            SMS_Find_Balance(New2, Data1, new1, Sms_Name, Sms_Password, Sms_International_Area, Sms_Cost)
            If new1 < Sms_Credit_Available Then
                Sms_Credit_Available = new1
                Label_Available_Credit.Text = Data1
                Label_Txt_available.Text = New2
                Timer2.Enabled = False
                MsgBox("The SMS account has just been updated with a new account balance of " & Data1 & " since sending the last messages", MsgBoxStyle.Information, Pc)
            End If
            ' Polling stops after 30 ticks even if the balance never changes.
            If timer_count = 30 Then
                Timer2.Enabled = False
            End If
        Catch ex As Exception
            Dim proc As String = ""
            err("SMS Timer 2 getting new balance", ex, proc, 0)
        End Try
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Acts only after Shown has set loaded. It resets tagging, clears the grid and rebuilds it
    ''' with four columns, with the phone number at index 3. [Given] is disabled because a family
    ''' row has no single given name.
    ''' </summary>
    Private Sub Mode_Family_CheckedChanged(sender As Object, e As EventArgs) Handles Mode_Family.CheckedChanged
        If Mode_Family.Checked = True Then
            If loaded <> 0 Then
                Other_Surname.Enabled = False
                Tag_Amount.Text = "0"
                Tag_Amount.Enabled = False
                Tag_label.Enabled = False
                Clear_Table()
                family_group = -1
                Common_Scaling.Change_To_Arial_10_Font(Sms_List)
                Sms_List.Columns.Add("send1", "Send")
                Sms_List.Columns.Add("send2", "Type")
                Sms_List.Columns.Add("send3", "Family")
                Sms_List.Columns.Add("send4", "Phone Number")
                Sms_List.Columns(0).Width = 50
                Sms_List.Columns(1).Width = 125
                Sms_List.Columns(2).Width = 250
                Sms_List.Columns(3).Width = 540
                ToolStripButton_Given.Enabled = False
                ' The Order list is rebuilt only when the user switched modes, not while a list is
                ' loading. Family Mobile comes first, and with Sms_Option "1" the landline, fax
                ' and business entries are added unchecked after both mobiles.
                If loading_list = 0 Then
                    Order.Items.Clear()

                    ListBuild(Order, "Family Mobile", 1)
                    ListBuild(Order, "Personal Mobile", 0)
                    If Sms_Option = "1" Then
                        ListBuild(Order, "Family Phone", 2)
                        ListBuild(Order, "Family Fax", 3)
                        ListBuild(Order, "Business Phone", 4)
                        ListBuild(Order, "Business Fax", 5)
                    End If
                    Order.SetItemChecked(0, True)
                    Order.SetItemChecked(1, True)

                    If Sms_Option = "1" Then
                        Order.SetItemChecked(2, False)
                        Order.SetItemChecked(3, False)
                        Order.SetItemChecked(4, False)
                        Order.SetItemChecked(5, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reset as family mode, but it builds five columns with the phone number at index 4,
    ''' enables [Given] and the other-surname option, and puts Personal Mobile first in the Order
    ''' list.
    ''' </summary>
    Private Sub mode_individual_CheckedChanged(sender As Object, e As EventArgs) Handles mode_individual.CheckedChanged
        If mode_individual.Checked = True Then
            If loaded <> 0 Then
                Other_Surname.Enabled = True
                family_group = 0
                Tag_Amount.Enabled = False
                Tag_label.Enabled = False
                Tag_Amount.Text = "0"
                Clear_Table()
                Common_Scaling.Change_To_Arial_10_Font(Sms_List)
                Sms_List.Columns.Add("send1", "Send")
                Sms_List.Columns.Add("send2", "Type")
                Sms_List.Columns.Add("send3", "Surname")
                Sms_List.Columns.Add("send4", "Given")
                Sms_List.Columns.Add("send5", "Phone Number")
                Sms_List.Columns(0).Width = 50
                Sms_List.Columns(1).Width = 125
                Sms_List.Columns(2).Width = 175
                Sms_List.Columns(3).Width = 175
                Sms_List.Columns(4).Width = 440
                ToolStripButton_Given.Enabled = True
                If loading_list = 0 Then
                    Order.Items.Clear()
                    ListBuild(Order, "Personal Mobile", 0)
                    ListBuild(Order, "Family Mobile", 1)
                    If Sms_Option = "1" Then
                        ListBuild(Order, "Family Phone", 2)
                        ListBuild(Order, "Family Fax", 3)
                        ListBuild(Order, "Business Phone", 4)
                        ListBuild(Order, "Business Fax", 5)
                    End If
                    Order.SetItemChecked(0, True)
                    Order.SetItemChecked(1, True)
                    If Sms_Option = "1" Then
                        Order.SetItemChecked(2, False)
                        Order.SetItemChecked(3, False)
                        Order.SetItemChecked(4, False)
                        Order.SetItemChecked(5, False)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_History_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_History.Click
        Sms_History.ShowDialog()
    End Sub

    Private Sub ToolStripButton_test_Click(sender As Object, e As EventArgs) Handles ToolStripButton_test.Click
        If Len(Sms_Text.Text) = 0 Then
            MsgBox("Please enter in a message to send first by choosing the 'Compose SMS Message' option", MsgBoxStyle.Information, Pc)
        Else
            ' The return mobile is offered to the test dialog only if it reads as a positive
            ' number; otherwise PassA is empty.
            If Val(Sms_Return_Mobile) > 0 Then
                PassA = Trim(Sms_Return_Mobile)
            Else
                PassA = ""
            End If
            Sms_Test.ShowDialog()
            ' pass1 = -1 from Sms_Test confirms the test. The test flag is then set to -1 and the
            ' normal send path runs with it; both create buttons clear it again.
            If pass1 = -1 Then
                Test_Email_Sms_Active = -1
                Create_Sms(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the message as a template named by PassA under Sms_Path, replacing any existing file.
    ''' In Cloud mode it also offers to send a zipped copy to the church office, but only when the
    ''' host has SMS templates enabled.
    ''' </summary>
    Private Sub save_SMS()
        Dim Path As String
        Dim Data1 As String
        Dim Data2 As String
        Dim Sw As StreamWriter
        Try
            Cloud_SMS_Template_Change_Update()

            If File.Exists(Sms_Path & PassA & ".Src") Then Kill(Sms_Path & PassA & ".Src")
            Path = Sms_Path & PassA & ".Src"
            Sw = New StreamWriter(Path)
            Data1 = Trim(Sms_Text.Text)
            ' Line breaks are stored as "!%#" so the template is written as one line; for example,
            ' "Hi" CR LF "Bye" is saved as "Hi!%#Bye".
            Data2 = Data1.Replace(Chr(13) & Chr(10), "!%#")
            Data1 = Data2
            Sw.Write(Data1)
            Sw.Close()
            Sw.Dispose()

            ' saved_name records the template name only after the file has been written.
            saved_name = PassA

            If Cloud_Active = -1 Then
                If Cloud_SMS_Active = 0 Then
                    MsgBox("Unable to add this SMS Template to the Cloud network." & Carriage_R_D &
                           "This is because the Cloud Host program operating at the church office does not have SMS Templates enabled within its setup area." & Carriage_R_D &
                           "To enable SMS Templates over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D &
                           "This SMS template will now be saved locally on this workstation.", MsgBoxStyle.Information, Pc)
                Else
                    If MsgBox("Currently you are in Cloud mode and this SMS Template has been saved locally" & Carriage_R_D & "Would you like this SMS Template also updated at the church office?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                        Try
                            ' Any older copy in the guest edit folder is deleted before the new
                            ' file is zipped up. A failure in either step only shows the Dropbox
                            ' message, and the local save stands.
                            If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".Src") Then File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".Src")
                            Zip_Up_file_Custom(Sms_Path & PassA & ".Src", PassA & ".Src")
                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", MsgBoxStyle.Information, Pc)
                        End Try
                    End If
                End If
            End If
60:
        Catch ex As Exception
            Data1 = ""
            err("Save SMS", ex, Data1, 0)
        End Try
    End Sub
End Class
