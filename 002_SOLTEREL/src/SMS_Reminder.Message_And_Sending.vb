' Handles the message side of the roster SMS reminder form: building the text, costing it, and
' creating or queueing the messages. Typing, placeholder buttons, tag clicks and text changes all
' end in Work_Out_Txt_Costs, which fills the count and cost labels from the text length,
' Tag_Amount, tracking_tag_total and Sms_Cost. Turn_Grid_off and turn_grid_on switch the two grids
' and the message controls together, using Send_SMS.EnableHeadersVisualStyles as their on/off
' flag. Create_Sms checks the setup, hands its inputs to SMS_Reminder_Create through shared
' globals, then either launches the queue or reports that the messages are waiting there.
Imports TXTextControl
Partial Public Class SMS_Reminder
    Inherits Form


    Public Sub Turn_Grid_off()

        Try


            ' The header style flag doubles as the on/off state, so a second call while already
            ' off does nothing. Rows are cleared before the grids are disabled.
            If Send_SMS.EnableHeadersVisualStyles = True Then
                Send_SMS.Rows.Clear()
                Send_SMS.EnableHeadersVisualStyles = False
                Send_SMS.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Send_SMS.ClearSelection()
                Dim I As Integer
                For I = 0 To Send_SMS.Rows.Count - 1
                    Send_SMS.Rows.Item(I).DefaultCellStyle.ForeColor = Color.LightGray
                Next
                ' Btn_Details is disabled here unconditionally, while turn_grid_on enables it only
                ' when Send_SMS has rows.
                Send_SMS.Enabled = False
                No_Mobile.Rows.Clear()
                No_Mobile.EnableHeadersVisualStyles = False
                No_Mobile.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                No_Mobile.ClearSelection()
                For I = 0 To No_Mobile.Rows.Count - 1
                    No_Mobile.Rows.Item(I).DefaultCellStyle.ForeColor = Color.LightGray
                Next
                No_Mobile.Enabled = False
                Label2.Enabled = False
                Label5.Enabled = False
                btn_tag.Enabled = False
                btn_untag.Enabled = False
                Sms_Text.Enabled = False
                btn_Given.Enabled = False
                btn_Surname.Enabled = False
                btn_Rostered.Enabled = False
                btn_date.Enabled = False
                ToolStripDropDownButton1.Enabled = False
                ToolStripButton1_tracking.Enabled = False
                ToolStripDropDownButton2.Enabled = False
                ToolStripButton_Queue.Enabled = False
                ToolStripButton1_Save.Enabled = False
                Label_Label_Characters.Enabled = False
                Label_Characters.Enabled = False
                label_label_Txt.Enabled = False
                label_Txt.Enabled = False
                Label8.Enabled = False
                label_Total_Cost.Enabled = False
                Btn_Details.Enabled = False
                Sms_Text.ForeColor = Color.LightGray
            End If
        Catch ex As Exception
            err("Roster SMS Reminder - Turn Grid Off", ex, "", 0)
        End Try




    End Sub
    Public Sub turn_grid_on()


        Try

            ' Runs only when the grids are off, so it pairs with Turn_Grid_off. It recolours
            ' whatever rows are present but does not reload them.
            If Send_SMS.EnableHeadersVisualStyles = False Then


                Send_SMS.EnableHeadersVisualStyles = True
                Dim I As Integer
                For I = 0 To Send_SMS.Rows.Count - 1
                    Send_SMS.Rows.Item(I).DefaultCellStyle.ForeColor = Color.Black
                Next
                No_Mobile.EnableHeadersVisualStyles = True
                For I = 0 To No_Mobile.Rows.Count - 1
                    No_Mobile.Rows.Item(I).DefaultCellStyle.ForeColor = Color.Black
                Next

                Send_SMS.Enabled = True
                No_Mobile.Enabled = True
                Label2.Enabled = True
                Label5.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                Sms_Text.Enabled = True
                btn_Given.Enabled = True
                btn_Surname.Enabled = True
                btn_Rostered.Enabled = True
                btn_date.Enabled = True
                ToolStripDropDownButton1.Enabled = True
                ToolStripButton1_tracking.Enabled = True
                ToolStripDropDownButton2.Enabled = True
                ToolStripButton1_Save.Enabled = True
                ToolStripButton_Queue.Enabled = True
                Label_Label_Characters.Enabled = True
                Label_Characters.Enabled = True
                label_label_Txt.Enabled = True
                label_Txt.Enabled = True
                Label8.Enabled = True
                label_Total_Cost.Enabled = True
                Sms_Text.ForeColor = Color.Black
                ' Details needs a row to act on, so it stays off for an empty Send_SMS grid.
                If Send_SMS.Rows.Count > 0 Then
                    Btn_Details.Enabled = True
                Else
                    Btn_Details.Enabled = False
                End If
            End If
        Catch ex As Exception
            err("Roster SMS Reminder - Turn Grid On", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Every edit, including token inserts from the buttons below, recomputes the counts and costs
    ''' at once.
    ''' </summary>
    Private Sub Sms_Text_Changed(sender As Object, e As EventArgs) Handles Sms_Text.Changed
        Work_Out_Txt_Costs()
    End Sub
    Private Sub Sms_Text_Click(sender As Object, e As EventArgs) Handles Sms_Text.Click
    End Sub
    Private Sub btn_Given_Click(sender As Object, e As EventArgs) Handles btn_Given.Click
        ' Replaces the current selection, or inserts at the caret, with the token, then returns
        ' focus so typing can go on.
        Sms_Text.Selection.Text = "[Given]"
        Sms_Text.Focus()
    End Sub
    Private Sub btn_Surname_Click(sender As Object, e As EventArgs) Handles btn_Surname.Click
        Sms_Text.Selection.Text = "[Surname]"
        Sms_Text.Focus()
    End Sub
    Private Sub btn_Rostered_Click(sender As Object, e As EventArgs) Handles btn_Rostered.Click
        Sms_Text.Selection.Text = "[Roster_Event_Duty]"
        Sms_Text.Focus()
    End Sub
    Private Sub btn_tag_Click(sender As Object, e As EventArgs)
    End Sub
    Public Sub Work_Out_Txt_Costs()

        Dim Txt_length As String
        Try
            Txt_length = Trim(Sms_Text.Text)
            Dim Length As Integer
            Dim Decimal_Places As Integer
            Dim Costs As Single
            Dim Cost_Of_People As Single
            Dim Cost_of_Tags As Single
            Dim Total_cost As Single
            ' The label caption records whether estimate mode is on. It switches to the estimate
            ' captions when any of the five tokens appears and back when none is left, so the
            ' caption only changes on a real switch.
            If Label_Label_Characters.Text = "Characters :" Then
                If InStr(Txt_length, "[Given]") > 0 Or InStr(Txt_length, "[Surname]") > 0 Or InStr(Txt_length, "<Family Name>") > 0 Or InStr(Txt_length, "<Roster>") > 0 Or InStr(Txt_length, "[Roster_Event_Duty]") > 0 Then
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                    Label8.Text = "Estimate Cost:"
                End If
            Else
                If InStr(Txt_length, "[Given]") = 0 And InStr(Txt_length, "[Surname]") = 0 And InStr(Txt_length, "<Family Name>") = 0 And InStr(Txt_length, "<Roster>") = 0 And InStr(Txt_length, "[Roster_Event_Duty]") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                    Label8.Text = "Cost :"
                End If
            End If
            ' The length is taken after Trim, so leading and trailing spaces are not counted or
            ' charged.
            Length = Len(Txt_length)

            ' Maps the length to message parts. The first branch catches 1 to 160, so the second
            ' effectively covers 161 to 306. For example, 200 characters gives 2 parts and 700
            ' gives 5. From 766 up, parts are the length divided by 153, rounded up, so 1000 gives
            ' Ceiling(6.54) = 7.
            If Length = 0 Then
                label_Txt.Text = 0
                Label_Characters.Text = 0
            ElseIf Length < 161 Then
                label_Txt.Text = 1
                Label_Characters.Text = Length
            ElseIf Length > 153 And Length < 307 Then
                label_Txt.Text = 2
                Label_Characters.Text = Length
            ElseIf Length > 306 And Length < 460 Then
                label_Txt.Text = 3
                Label_Characters.Text = Length
            ElseIf Length > 459 And Length < 613 Then
                label_Txt.Text = 4
                Label_Characters.Text = Length
            ElseIf Length > 612 And Length < 766 Then
                label_Txt.Text = 5
                Label_Characters.Text = Length
            Else
                label_Txt.Text = Math.Ceiling(Length / 153)
                Label_Characters.Text = Length
            End If


            'determine the maximum amount of people able to send txt to fully or partialy fill broadband memory

            Dim ix As Integer
            ' Tagged people come from Tag_Amount, which the grid checkbox handler keeps counting.
            ' Tracking tags come from tracking_tag_total. Each group's text count is parts times
            ' people, for example 2 parts times 10 people gives 20.
            ix = 60
            'determine total people to send txt to
            label_Tagged_txt.Text = Tag_Amount.Text

            'the amount of tracking tags to send txt to using broadband allocation to person
            label_Tracking_txt.Text = tracking_tag_total

            ' total broadband messages to create for this roster
            label_Total_tag_txt.Text = Val(Tag_Amount.Text) + tracking_tag_total

            'total amount of txt's to send to people who have a tag attached and are allocated the broadcast
            Label_people_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tagged_txt.Text)

            'total amount of txt's to send to tracking tags to track any faulty txt's received by rosters in the past
            Label_tracking_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tracking_txt.Text)
            'total amount of txt's to send out
            Label_total_txt_To_send.Text = Val(Label_people_txt_To_send.Text) + Val(Label_tracking_txt_To_send.Text)
            ' The cost string's length picks the precision. For example, "0.085" has 5 characters
            ' and shows 3 places, while "0.08" has 4 and shows 2.
            If Len(Sms_Cost) > 4 Then
                Decimal_Places = 3
            Else
                Decimal_Places = 2
            End If
            'work out cost amount per txt and format from single point to 2 decimal places
            Label_cost_per_txt.Text = FormatCurrency(Sms_Cost, Decimal_Places, TriState.UseDefault, TriState.True, TriState.True)

            'the cost per txt with another number to hold the raw numeric.
            If Len(Label_cost_per_txt.Text) > 0 Then
                ' The raw numeric cost is read with Val from Sms_Cost itself, not from the
                ' formatted label, so currency formatting does not affect the arithmetic.
                Costs = Val(Sms_Cost)
            Else
                Costs = 0.0
            End If

            'work out cost amount for people to sent to and format from single point to 2 decimal places

            Cost_Of_People = Costs * Val(Label_people_txt_To_send.Text)
            ' People and tag costs are each rounded by FormatCurrency before the total is built
            ' from those labels. The total therefore always equals the sum of the displayed parts.
            Label_people_cost.Text = FormatCurrency(Cost_Of_People, Decimal_Places, TriState.UseDefault, TriState.True, TriState.True)

            'work out cost amount for tags to send to and format from single point to 2 decimal places
            Cost_of_Tags = Costs * Val(Label_tracking_txt_To_send.Text)
            Label_tag_cost.Text = FormatCurrency(Cost_of_Tags, Decimal_Places, TriState.UseDefault, TriState.True, TriState.True)

            'work out total cost for tags to send to and format from single point to 2 decimal places

            Total_cost = CSng(Right1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)) + CSng(Right1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1))
            label_Total_Cost.Text = FormatCurrency(Total_cost, Decimal_Places, TriState.UseDefault, TriState.True, TriState.True)
            Try

                ' With 3 places, one trailing zero is dropped from each label. For example,
                ' "$0.080" becomes "$0.08", while "$0.085" is left as it is. Any error here is
                ' swallowed so the figures already shown remain.
                If Decimal_Places = 3 Then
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
            Catch EX As Exception


            End Try


        Catch ex As Exception
            err("SMS Reminder Working out costs", ex, "", 0)

        End Try

    End Sub
    Private Sub Send_SMS_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Send_SMS.CellContentClick
        Try

            ' Only clicks in column 0, the checkbox column, toggle a row. Tag_Amount moves by one
            ' in step with each toggle, so it stays equal to the number of ticked rows only if
            ' nothing else changes the checkboxes.
            If Send_SMS.CurrentCell.ColumnIndex = 0 AndAlso Send_SMS.CurrentRow.Index > -1 Then
                If Send_SMS.Item(0, Send_SMS.CurrentRow.Index).Value = False Then
                    Send_SMS.Item(0, Send_SMS.CurrentRow.Index).Value = True
                    Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                    Work_Out_Txt_Costs()

                Else
                    Send_SMS.Item(0, Send_SMS.CurrentRow.Index).Value = False
                    Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                    Work_Out_Txt_Costs()
                End If
            End If
            ' Set on any content click, toggle or not, marking the roster selection as changed.
            Roster_memory_change = -1

        Catch ex As Exception
            err("SMS Reminder Menu Contact Cell Clicked", ex, "", 0)
        End Try

    End Sub

    Private Sub Sms_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Sms_Text.ImageCreated


        Try
            Dim img As TXTextControl.Image
            ' Removes every image from the text control, so pasted or inserted pictures never
            ' remain in the SMS body. Any failure is ignored.
            Dim imageEnumerator As TXTextControl.FrameBaseCollection.FrameBaseEnumerator = Sms_Text.Images.GetEnumerator

            For p = 0 To Sms_Text.Images.Count - 1

                imageEnumerator.MoveNext()
                img = imageEnumerator.Current

                Sms_Text.Images.Remove(img)

            Next


        Catch ex As Exception

        End Try


    End Sub


    Private Sub Sms_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles Sms_Text.KeyDown

    End Sub

    Private Sub Sms_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sms_Text.KeyPress

        ' Tab, plus, both square brackets and backslash are swallowed by turning them into Chr(0).
        ' Because brackets cannot be typed, bracketed tokens can only enter the text through the
        ' Given, Surname and Rostered buttons.
        If e.KeyChar = Chr(9) Then
            e.KeyChar = Chr(0)
        End If
        If e.KeyChar = Chr(43) Then

            e.KeyChar = Chr(0)

        End If
        If e.KeyChar = Chr(91) Then

            e.KeyChar = Chr(0)

        End If
        If e.KeyChar = Chr(92) Then

            e.KeyChar = Chr(0)

        End If
        If e.KeyChar = Chr(93) Then
            e.KeyChar = Chr(0)
        End If
        ' The limit of 765 matches the top of the 5 part table in Work_Out_Txt_Costs. Past it
        ' the key is refused, but for Backspace, and the length tested is the text before this
        ' key press is added.
        If Len(Trim(Sms_Text.Text)) > 765 Then
            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", MsgBoxStyle.Information, Pc)
            If e.KeyChar <> Chr(8) Then e.KeyChar = Chr(0)
            Dim Sms_Characters = 0
        End If
    End Sub

    Private Sub Send_SMS_DoubleClick(sender As Object, e As EventArgs) Handles Send_SMS.DoubleClick
        ' Double-clicking either grid triggers the same Details action as the button.
        Btn_Details.PerformClick()
    End Sub

    Private Sub Send_SMS_GotFocus(sender As Object, e As EventArgs) Handles Send_SMS.GotFocus
        ' Grid_view records which grid was focused last, 0 for Send_SMS and 1 for No_Mobile. The
        ' other grid's current row is deselected so only one grid shows a selection.
        Grid_view = 0
        If No_Mobile.Rows.Count > 0 Then
            No_Mobile.Rows.Item(No_Mobile.CurrentRow.Index).Selected = False
        End If
        If Send_SMS.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub
    Private Sub Send_SMS_SelectionChanged(sender As Object, e As EventArgs) Handles Send_SMS.SelectionChanged

        ' Keeps Details tied to whether Send_SMS has rows whenever the selection moves.
        If Send_SMS.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub



    Private Sub No_Mobile_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles No_Mobile.CellDoubleClick

    End Sub

    Private Sub No_Mobile_DoubleClick(sender As Object, e As EventArgs) Handles No_Mobile.DoubleClick
        Btn_Details.PerformClick()
    End Sub

    Private Sub No_Mobile_GotFocus(sender As Object, e As EventArgs) Handles No_Mobile.GotFocus
        ' Mirror of Send_SMS_GotFocus, with the roles of the two grids swapped.
        Grid_view = 1
        If Send_SMS.Rows.Count > 0 Then
            Send_SMS.Rows.Item(Send_SMS.CurrentRow.Index).Selected = False
        End If
        If No_Mobile.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub

    Private Sub Create_and_Send_Click(sender As Object, e As EventArgs) Handles Create_and_Send.Click


        ' An enabled Timer1 is taken as a sign the queue program is active. The user is warned but
        ' creation still goes ahead.
        If Timer1.Enabled = True Then
            MsgBox("Currently the 'SMS Queue' program is active." & Carriage_R_D & "If you want to send an SMS directly to the internet now then please shut down the SMS Queue program first, if you don't shut it down the SMS's you are about to create will be added to the SMS Queue waiting to be sent, to see them after creating them please press the Re Load option in the SMS Queue program." + Carriage_R_D + "If the SMS Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the Queue program to force a reset.", MsgBoxStyle.Information, Pc)
        End If
        ' typ 1 creates and then launches the queue for sending, while typ 2 only creates and
        ' leaves the messages in the queue.
        Create_Sms(1)
    End Sub
    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Sms(2)

    End Sub
    Private Sub Create_Sms(typ As Integer)

        Dim reply As Integer, idx As Integer, Schedule_Greenwhich As String, Schedule_Greenwhich_Date As String
        Dim Schedule_Time_DST As String, Schedule_Time_DST_Date As String
        Try
            ' The setup checks run in a fixed order, and the first missing value shows its message
            ' and stops. The local area code is required only when Sms_Option is "1".
            If Len(Trim(Sms_Name)) = 0 Then
                reply = MsgBox("You need to enter a SMS User Name in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Password)) = 0 Then
                reply = MsgBox("You need to enter a SMS Password in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Return_Id.Text)) = 0 Then
                reply = MsgBox("You need to enter a return mobile number or text for the 'Return ID' before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Cost)) = 0 Then
                reply = MsgBox("You need to enter the cost amount per SMS sent in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_International_Area)) = 0 Then
                reply = MsgBox("You need to enter your international area code in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Sms_Option = "1" Then
                If Len(Trim(Sms_Local_Area)) = 0 Then
                    reply = MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            Dim Data_Avail = 0
            ' Stops at the first ticked row. Data_Avail uses -1 for true, as VB converts True to
            ' -1.
            For idx = 0 To (Send_SMS.RowCount - 1)
                ' Loop through the rows and cells of the grid cell value
                If Send_SMS.Item(0, idx).Value = True Then
                    Data_Avail = -1
                    Exit For
                End If
            Next
            If Data_Avail = 0 Then
                MsgBox("Currently nobody has been selected to receive any SMS messages.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Text.Text)) = 0 Then
                MsgBox("Currently no SMS messages have been entered to send", MsgBoxStyle.Information, Pc)
                Sms_Text.Focus()
                Exit Sub
            End If


            ' Scheduling only changes the warning shown here. The schedule values themselves come
            ' from Test_Schedule_time below.
            If Schedule.Checked Then
                If typ = 1 Then
                    MsgBox("You have chosen the 'Scheduled' option, once these messages have be sent you will be charged for the messages at the scheduled time when they leave Smsglobal servers." & Carriage_R_D & "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost at the scheduled time.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("You have chosen the 'Scheduled' option and placing the messages on 'Hold' in the SMS Queue program." & Carriage_R_D & "These messages will need to be sent from the SMS Queue program so that they can be sent to the tagged people at the scheduled time." & Carriage_R_D & "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost of the messages at the scheduled time.", MsgBoxStyle.Information, Pc)

                End If
            End If
            ' Only the send path asks for confirmation and checks credit. Create-only goes
            ' straight to creation.
            If typ = 1 Then
                If MsgBox("Total Cost for sending tagged messages is " & label_Total_Cost.Text & Carriage_R_D & "Do you wish to send them now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            If typ = 1 Then
                ' Parses the total label the same way Work_Out_Txt_Costs does, dropping its first
                ' character, and compares it with Sms_Credit_Available. A shortfall still lets the
                ' user continue on Yes.
                If CSng(Right1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1)) > Sms_Credit_Available Then

                    reply = MsgBox("Unable to send these SMS messages as you do not have sufficient funds in your SMS account with Smsglobal to send these messages." & Carriage_R_D & "Are you sure that you wish to continue with sending these messages?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If reply = vbNo Then
                        Exit Sub
                    End If
                End If
            End If

            ' The four schedule strings are reset before Test_Schedule_time, so each run starts
            ' from empty values rather than values left by an earlier run.
            Schedule_Greenwhich = ""
            Schedule_Greenwhich_Date = ""
            Schedule_Time_DST = ""
            Schedule_Time_DST_Date = ""

            Test_Schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, Schedule_Greenwhich, Schedule_Greenwhich_Date, Schedule_Time_DST, Schedule_Time_DST_Date)


            ' SMS_Reminder_Create receives its inputs through these globals, so all of them,
            ' including the grid reference, must be set before ShowDialog below.
            PassB = Trim(Return_Id.Text)
            PassC = Schedule_Greenwhich_Date
            PassD = Schedule_Greenwhich
            PassE = Schedule_Time_DST
            PassF = Schedule_Time_DST_Date
            Sms_Message_Memory = Trim(Sms_Text.Text)
            Datagridview_Global = Send_SMS


            CursorBusy()
            ' ShowDialog blocks until the creation dialog closes, so the queue is launched or
            ' checked only afterwards.
            SMS_Reminder_Create.ShowDialog()
            If typ = 1 Then
                ' Auto_Start_Send is set before launch_Queue so the queue can start sending as
                ' soon as it opens.
                Auto_Start_Send = 1
                launch_Queue()
            End If
            If typ = 2 Then
                Call Check_for_Queue_files()
                ' When Network is not 0, the message adds that the queued files stay on this local
                ' computer.
                If Network = 0 Then
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button." + Carriage_R_D + "PLEASE NOTE - The SMS Messages created reside on this local computer, not on the network server, to access these SMS Messages waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)

                End If
            End If

        Catch ex As Exception
            err("Roster Reminder SMS Create", ex, "", 0)
        End Try


    End Sub
    Private Sub Schedule_CheckedChanged(sender As Object, e As EventArgs) Handles Schedule.CheckedChanged
        ' The date and time pickers can be edited only while Schedule is ticked.
        If Schedule.Checked Then
            Schedule_Pick_Time.Enabled = True
            Schedule_Pick_Date.Enabled = True
        Else
            Schedule_Pick_Time.Enabled = False
            Schedule_Pick_Date.Enabled = False

        End If

    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        ' The spelling check is rerun after the dictionary dialog closes, so words just added stop
        ' being flagged.
        Call Redo_spelling_check(Sms_Text)
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Call Spelling_Setup(Sms_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()


    End Sub

    Private Sub Hidden_Mobile_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Mobile.CheckedChanged
        ' reply is fixed at -1, so the test always passes. Every toggle runs Remember_People,
        ' load_People and Redo_people_Tagged in that order, which reloads the people list under
        ' the new Hidden_Mobile setting.
        Dim reply As Integer = -1
        If reply <> 0 Then
            Remember_People()
            load_People()


            Call Redo_people_Tagged()

        End If

    End Sub


    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        ' The toolbar icon shows Filter_None only when all three filter flags are 0. Otherwise it
        ' shows Filter_Active.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' A Format_Load_Now value of -1 is reset to 0 before load_filters_data runs.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
        End If
        load_filters_data()
    End Sub

End Class
