' Builds and sends SMS messages from the people listed in Sms_List, either straight away or into a
' local SMS Queue, and keeps the cost and credit labels current. Validation in Create_Sms hands
' the text, grid and schedule values to the C_Flexible_Sms_Create dialog through shared globals,
' then either starts the queue with auto-send or refreshes the queue icon. launch_Queue turns on
' Timer1, which watches for Queue_Active.Dat to disappear; when Queue_Sent.Dat is also found,
' Timer2 polls the Smsglobal balance until it changes or 30 ticks pass. Work_Out_Txt_Costs turns
' text length and tag counts into message counts and currency totals that Create_Sms later reads
' back from label_Total_Cost.
Imports System.IO
Imports TXTextControl

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Partial Public Class C_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates settings, recipients and text, then creates the messages; typ 1 sends now through
    ''' the queue with auto-start, typ 2 only places them in the queue. Every failed check shows a
    ''' message and returns before anything is created.
    ''' </summary>
    Private Sub Create_Sms(ByVal typ As Integer)
        'type = 1 send now
        'type = 2 send to queue to be sent later

        Dim i As Integer
        Dim c_1 As Integer
        Dim generated$
        Dim start_schedule$
        Dim date_schedule$
        Dim time_schedule$
        Dim zone_schedule$

        Try

            If Len(Trim(Sms_Name)) = 0 Then
                i = MsgBox("You need to enter a SMS User Name in the SMS setup area before creating any SMS messages", vbInformation, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_Password)) = 0 Then
                i = MsgBox("You need to enter a SMS Password in the SMS setup area before creating any SMS messages", vbInformation, Pc)
                Exit Sub
            End If

            If Len(Trim(Return_Id.Text)) = 0 Then
                i = MsgBox("You need to enter a return mobile number or text for the 'Return ID' before creating any SMS messages", vbInformation, Pc)
                Exit Sub
            End If


            If Len(Trim(Sms_Cost)) = 0 Then
                i = MsgBox("You need to enter the cost amount per SMS sent in the SMS setup area before creating any SMS messages", vbInformation, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_International_Area)) = 0 Then
                i = MsgBox("You need to enter your international area code in the SMS setup area before creating any SMS messages", vbInformation, Pc)
                Exit Sub
            End If

            If Sms_Option = "1" Then
                If Len(Trim(Sms_Local_Area)) = 0 Then
                    i = MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area before creating any SMS messages", vbInformation, Pc)
                    Exit Sub
                End If

            End If

            ' c_1 becomes -1 as soon as one row has its first-column tick set, so the loop stops
            ' at the first tagged person.
            c_1 = 0

            For i = 0 To Sms_List.RowCount - 1


                If Sms_List.Item(0, i).Value = True Then
                    c_1 = -1
                    Exit For
                End If
            Next

            If c_1 = 0 Then
                MsgBox("Currently nobody has been selected to receive any SMS messages.", vbInformation, Pc)
                Exit Sub
            End If

            'check if a text message has been entered
            If Len(Trim(Sms_Text.Text)) = 0 Then
                MsgBox("Currently no SMS messages have been entered to send", vbInformation, Pc)
                Sms_Text.Focus()
                Exit Sub
            End If

            ' A disabled Given button is read as family mode, where [Given] cannot be filled in,
            ' so a message containing that token is refused.
            If ToolStripButton_Given.Enabled = False Then   'in family mode
                If InStr(Sms_Text.Text, "[Given]") > 0 Then
                    MsgBox("Please Note: Currently the people loaded have been loaded in 'Family' mode which means you are unable to use the [Given] replacement object in the text of the message. Please remove this object from from your message.",
                               vbInformation, Pc)
                    Exit Sub
                End If
            End If


            ' The scheduling notices are informational only; both typ values carry on after them.
            If Schedule.Checked = True Then

                If typ = 1 Then
                    MsgBox("You have chosen the 'Scheduled' option, once these messages have be sent you will be charged for the messages at the scheduled time when they leave Smsglobal servers." _
                               & Carriage_R_D & "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost at the scheduled time.", vbInformation, Pc)

                Else
                    MsgBox("You have chosen the 'Scheduled' option and placing the messages on 'Hold' in the SMS Queue program." _
                               & Carriage_R_D & "These messages will need to be sent from the SMS Queue program so that they can be sent to the tagged people at the scheduled time." _
                               & Carriage_R_D & "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost of the messages at the scheduled time.", vbInformation, Pc)

                End If

            End If

            If typ = 1 Then
                If MsgBox("Total Cost for sending tagged messages is " & label_Total_Cost.Text & Carriage_R_D &
                    "Do you wish to send them now?", vbQuestion + vbYesNo, Pc) = vbNo Then
                    Exit Sub
                End If
            End If

            If typ = 1 Then
                ' Asks Right1 for all but the first character of the total cost label before
                ' converting it to Single. For example "$1.70" is compared as 1.7 against
                ' Sms_Credit_Available.
                If CType(Right1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1), Single) > Sms_Credit_Available Then

                    i = MsgBox("Unable to send these SMS messages as you do not have sufficient funds in your SMS account with Smsglobal to send these messages." _
                               & Carriage_R_D & "Are you sure that you wish to continue with sending these messages?", vbQuestion + vbYesNo, Pc)
                    ' 7 is vbNo; answering Yes carries on and sends even though the credit looks
                    ' too low.
                    If i = 7 Then  'don't send the messages
                        Exit Sub
                    End If

                End If
            End If

            ' When one individual was loaded and text_tab_loaded is still 0, Item_list is moved to
            ' index 1 before creation.
            If Individual_SMS_ID > 0 Then
                If text_tab_loaded = 0 Then  'if individual has been loaded and haven't seen text tab
                    Item_list.SelectedIndex = 1
                End If
            End If

            ' The four schedule strings start empty so any that Test_Schedule_time leaves unset
            ' are handed on empty.
            start_schedule = ""
            date_schedule = ""
            time_schedule = ""
            zone_schedule = ""

            ' sept 2014
            Test_Schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, start_schedule, date_schedule, time_schedule, zone_schedule)


            ' These shared Pass values, the message text and the grid are all set before
            ' C_Flexible_Sms_Create is shown, so the order of these lines ahead of ShowDialog
            ' matters.
            PassB = Trim(Return_Id.Text)
            PassC = date_schedule
            PassD = start_schedule
            PassE = time_schedule
            PassF = zone_schedule


            Sms_Message_Memory = Trim(Sms_Text.Text)  'copy te message text to memory
            Datagridview_Global = Sms_List
            CursorBusy()
            C_Flexible_Sms_Create.ShowDialog()  'create the SMS messages

            ' Set to -1 after creation whichever typ was chosen.
            Individual_SMS_Sent = -1

            ' Auto_Start_Send must be set before launch_Queue, which passes it to
            ' Activate_Sms_Queue.
            If typ = 1 Then
                Auto_Start_Send = 1
                launch_Queue()
            End If

            ' Queue-only mode refreshes the toolbar icon so the new .Qsm files show as an active
            ' queue.
            If typ = 2 Then
                Check_for_Queue_files()

                ' With Network not 0 the user is also told that the queued files stay on this
                ' computer.
                If Network = 0 Then
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." _
                               & Carriage_R_D & "To dispatch them press the 'Queue' button.", vbInformation, Pc)
                Else
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." _
                               & Carriage_R_D & "To dispatch them press the 'Queue' button." _
                               & Carriage_R_D & "PLEASE NOTE - The SMS Messages created reside on this local computer, not on the network server, to access these SMS Messages waiting to be sent they must be accessed from this computer only",
                               vbInformation, Pc)

                End If


            End If

        Catch ex As Exception
            ' Any exception during validation or creation is reported through err under the "C SMS
            ' Create" label.
            generated = ""
            err("C SMS Create", ex, generated, 0)

        End Try


    End Sub

    Public Sub Check_for_Queue_files()
        ' A .Qsm file in the send or the error folder shows the active queue image.
        If CountFiles(Sms_To_Send_Path, "*.Qsm") + CountFiles(Sms_Error_Send_Path, "*.Qsm") > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If
    End Sub

    Private Sub launch_Queue()

        ' Passes the current SMS account settings and the auto-send flag to the queue program.
        Activate_Sms_Queue(Auto_Start_Send, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)

        ' Timer1_Tick_1 later turns this timer off when it sees the queue has finished, so
        ' Timer1.Enabled doubles as the "queue is running" flag checked in
        ' Create_and_Send_Click_1.
        Timer1.Enabled = True  'start timer that checks when SMS queue has ended

    End Sub

    Private Sub ToolStripButton_Save_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub ToolStripButton_retrieve_Click(sender As Object, e As EventArgs)


        Dim filename$
        Dim generated$
        Dim sr As System.IO.StreamReader

        Try

            ' The retrieve dialog reports a cancel by setting pass1 to -1 and the chosen name in
            ' PassA.
            Sms_Retrieve.ShowDialog()

            If pass1 = -1 Then
                Exit Sub

            End If


            ' Saved messages live in Sms_Path as the chosen name with a .Src extension.
            filename = Sms_Path & PassA & ".Src"

            sr = New System.IO.StreamReader(filename)
            ' Only the first line of the file is loaded into Sms_Text.
            Sms_Text.Text = sr.ReadLine()
            sr.Close()
            sr.Dispose()

            ' Remembering the name in saved_name and enabling save ties later saves to this
            ' retrieved message.
            ToolStripButton1_save.Enabled = True
            saved_name = PassA


        Catch ex As Exception
            generated = ""
            err("C Load SMS", ex, generated, 0)

        End Try


    End Sub

    Private Sub ToolStripButton_Given_Click(sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Given.Click

        'inserts given name into text
        Sms_Text.Selection.Text = "[Given]"
        ' Focus goes back to the editor so typing continues after the inserted token.
        Sms_Text.Focus()

    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Surname.Click

        'inserts surname into text
        Sms_Text.Selection.Text = "[Surname]"


        Sms_Text.Focus()

    End Sub


    Private Sub ToolStripButton_Queue_Click_1(sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Queue.Click

        'Shows the sms  queue

        Auto_Start_Send = 0  'don't send automatically
        ' The queue is opened for viewing with auto-send off, unlike the send-now path in
        ' Create_Sms.
        launch_Queue()


    End Sub


    Private Sub ToolStripButton1_tracking_Click(sender As Object, ByVal e As EventArgs) Handles ToolStripButton1_tracking.Click

        Sms_Tracking_Control.ShowDialog()

        ' Recounts the tracking tags after the tracking dialog, because it may have changed the
        ' ticks in Tracking_Datagridview_Global.
        Check_for_tag()


    End Sub

    Sub Check_for_tag()

        ' Reset each time so the total reflects only the rows ticked now; c1 stays 0 unless some
        ' row is ticked.
        tracking_tag_total = 0

        Dim c1 As Integer

        ' Column 0 of the tracking grid holds the tick; each ticked row adds one to
        ' tracking_tag_total.
        For i As Integer = 0 To Tracking_Datagridview_Global.Rows.Count - 1

            If Tracking_Datagridview_Global.Rows(i).Cells(0).Value = True Then
                c1 = -1
                tracking_tag_total = tracking_tag_total + 1
            End If

        Next

        If c1 = -1 Then
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If

        ' The tracking total feeds the tracking message counts and costs, so costs are
        ' recalculated after every recount.
        Work_Out_Txt_Costs()


    End Sub

    Private Sub B_Flexible_Sms_Control_Resize(sender As Object, ByVal e As EventArgs)


        ' The text control's page is kept 175 wider than the form so the text lays out across the
        ' full width.
        Sms_Text.PageSize.Width = Me.Width + 175  'widen page

        Sms_Text.Refresh()

    End Sub

    Private Sub Main_Menu_Group_Email_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        ' Dummy stands in for the event arguments because the resize handler is called directly
        ' here.
        B_Flexible_Sms_Control_Resize(sender, Dummy)

        ' People are loaded before the balance check so Sms_List and Tag_Amount are filled
        ' whatever the connection result.
        load_People()

        ' The balance dialog is only shown when both a user name and a password are set; otherwise
        ' pass1 is forced to -1 so the no-connection display below is used.
        If Len(Sms_Name) > 0 And Len(Sms_Password) > 0 Then

            ' Account settings go to Sms_Get_Balance through the shared Pass values.
            PassA = Sms_Name
            PassB = Sms_Password
            PassC = Sms_International_Area
            PassD = Sms_Low_Amount
            PassE = Sms_Cost


            Sms_Get_Balance.ShowDialog()

        Else

            pass1 = -1

            MsgBox("This SMS program is yet to be configured with your personal SMS account settings." _
                       & Carriage_R_D & "To configure Pastoral Care return to the 'Main Menu' choose the 'Setup' option then choose 'Global Settings' now choose the 'SMS Configuration area'",
                       MsgBoxStyle.Information, Pc)

        End If

        ' After the dialog, pass1 = -1 means no connection: credit is shown as $0.00 and
        ' Sms_Credit_Available becomes 0, so the later credit check in Create_Sms will ask before
        ' any paid send.
        If pass1 = -1 Then
            No_Connection.Visible = True
            connection_established.Visible = False
            Label_Available_Credit.Text = "$0.00"
            Label_Txt_available.Text = "0"
            Sms_Credit_Available = 0


        Else
            No_Connection.Visible = False
            connection_established.Visible = True

            ' On success the dialog's results are read back: pass_1 as the numeric credit, PassA
            ' as the displayed credit and pass2 as the number of texts available.
            pass1 = 0
            Sms_Credit_Available = pass_1
            Label_Available_Credit.Text = PassA
            Label_Txt_available.Text = CType(pass2, String)

        End If


    End Sub


    Private Sub Create_and_Send_Click_1(sender As Object, ByVal e As EventArgs) Handles Create_and_Send.Click


        ' This is only a warning; creation still runs, and the new messages join the queue that is
        ' already active.
        If Timer1.Enabled = True Then

            MsgBox("Currently the 'SMS Queue' program is active." _
            & Carriage_R_D & "If you want to send an SMS directly to the internet now then please shut down the SMS Queue program first, if you don't shut it down the SMS's you are about to create will be added to the SMS Queue waiting to be sent, to see them after creating them please press the 'Re Load' option in the SMS Queue program." _
            & Carriage_R_D & "If the SMS Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", vbInformation, Pc)

        End If


        Create_Sms(1)


    End Sub

    Private Sub Create_only_Click(sender As Object, ByVal e As EventArgs) Handles Create_only.Click

        ' Creates the messages and leaves them in the queue without sending.
        Create_Sms(2)

    End Sub

    Private Sub Sms_Text_Click(sender As Object, ByVal e As EventArgs) Handles Sms_Text.Click

    End Sub

    Private Sub Sms_Text_ImageCreated(sender As Object, ByVal e As ImageEventArgs) Handles Sms_Text.ImageCreated

        'don't allow pics
        Try

            ' Walks the Images collection with its enumerator and removes each image so only text
            ' stays in the message; any error in the loop is ignored.
            Dim objImageEnumerator As FrameBaseCollection.FrameBaseEnumerator
            objImageEnumerator = Sms_Text.Images.GetEnumerator()


            Dim current As TXTextControl.Image

            For i = 0 To Sms_Text.Images.Count - 1

                objImageEnumerator.MoveNext()
                current = CType(objImageEnumerator.Current, TXTextControl.Image)
                Sms_Text.Images.Remove(current)

            Next


        Catch ex As Exception


        End Try

    End Sub


    Private Sub Sms_Text_KeyDown(sender As Object, ByVal e As KeyEventArgs) Handles Sms_Text.KeyDown

    End Sub


    Private Sub Sms_Text_KeyPress(sender As Object, ByVal e As KeyPressEventArgs) Handles Sms_Text.KeyPress

        Dim c As Object

        ' Tab, plus, backslash and square brackets have their KeyChar overwritten here, so
        ' brackets reach the text only through the [Given] and [Surname] buttons.
        If e.KeyChar = ChrW(9) Then
            e.KeyChar = ""
        End If

        If e.KeyChar = ChrW(43) Then
            e.KeyChar = ""
        End If

        If e.KeyChar = ChrW(91) Then
            e.KeyChar = ""
        End If

        If e.KeyChar = ChrW(92) Then
            e.KeyChar = ""
        End If

        If e.KeyChar = ChrW(93) Then
            e.KeyChar = ""
        End If


        ' Past 765 trimmed characters, the five-message limit used by Work_Out_Txt_Costs, every
        ' key except backspace is blocked so the text can only shrink.
        If Len(Trim(Sms_Text.Text)) > 765 Then
            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", vbInformation, Pc)
            If e.KeyChar <> ChrW(8) Then
                e.KeyChar = ""
            End If
            c = 0
            Exit Sub
        End If


    End Sub


    Private Sub ToolStripDropDownButton1_Click(sender As Object, ByVal e As EventArgs) Handles ToolStripDropDownButton1.Click


    End Sub

    Private Sub btn_Daylight_Click(sender As Object, ByVal e As EventArgs) Handles btn_Daylight.Click
        Try

            ' pass1 carries the current setting into the dialog and the chosen setting back out.
            pass1 = Sms_Daylight_Saving

            Sms_Daylightsaving.ShowDialog()

            ' The setup table is written only when the choice changed, opening, editing and saving
            ' in that order, and the in-memory value is updated after the save.
            If Sms_Daylight_Saving <> pass1 Then
                OpenGSE("tbl_Sms_setup")
                EditGSE("SMS_Daylight_Saving", 0, pass1)
                SaveGSE()

                Sms_Daylight_Saving = pass1
            End If

        Catch ex As Exception
            Dim generated$
            generated = ""
            err("C daylight saving", ex, generated, 0)

        End Try

    End Sub

    Private Sub TabPage2_Click(sender As Object, ByVal e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Schedule_CheckedChanged(sender As Object, ByVal e As EventArgs) Handles Schedule.CheckedChanged

        ' Scheduling controls, including the daylight-saving button, are usable only while
        ' Schedule is ticked.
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

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

        Check_for_Queue_files()

    End Sub

    Private Sub Timer1_Tick_1(sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        'checks whether the Queue_Active.Dat file has been deleted to indicate that all SMS have been sent
        ' this shuts the queue program down
        If System.IO.File.Exists(Sms_Data_Path & "Queue_Active.Dat") = False Then
            ' The queue is treated as finished once Queue_Active.Dat is gone; the icon is
            ' refreshed and Timer1 stops so the active-queue warning no longer shows.
            Check_for_Queue_files()
            Timer1.Enabled = False

            ' Queue_Sent.Dat marks that messages were actually sent; it is deleted so the balance
            ' poll starts only once per run.
            If System.IO.File.Exists(Sms_Data_Path & "Queue_Sent.Dat") = True Then
                System.IO.File.Delete(Sms_Data_Path & "Queue_Sent.Dat")

                ' Scheduled messages are not polled for a balance change; timer_count restarts so
                ' Timer2 gets its full 30 ticks.
                If Schedule.Checked = False Then
                    timer_count = 0
                    Timer2.Enabled = True
                End If


            End If


        End If

    End Sub

    ''' <summary>
    ''' Recomputes character count, message count and the people, tracking and total costs from
    ''' Sms_Text, Tag_Amount and tracking_tag_total, and writes them to the labels.
    ''' </summary>
    Public Sub Work_Out_Txt_Costs()  'work out how many txts will need to be sent out

        Dim c$  'text without []

        Dim ccc_3 As Integer
        Dim total_txt_Cost As Single
        Dim total_tag_Cost As Single
        Dim grand_Total As Single
        Dim generated$

        Try

            c = Trim(Sms_Text.Text)

            ' Labels switch to "Est." wording while any replacement token is present, because the
            ' real length depends on the names filled in later; they switch back once all tokens
            ' are gone.
            If Label_Label_Characters.Text = "Characters :" Then
                If InStr(c, "[Given]") > 0 Or InStr(c, "[Surname]") > 0 Or
       InStr(c, "<Family Name>") > 0 Or InStr(c, "<Roster>") > 0 Then ' include address fields
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                    Label_label_cost.Text = "Estimate Cost:"
                End If

            Else

                If InStr(c, "[Given]") = 0 And InStr(c, "[Surname]") = 0 _
                 And InStr(c, "<Family Name>") = 0 And InStr(c, "<Roster>") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                    Label_label_cost.Text = "Cost :"
                End If

            End If


            ' Length is measured after trimming. Up to 160 characters counts as one message, and
            ' each further 153 characters adds one. For example, 400 characters gives
            ' 3 messages and 700 gives 5.
            ccc_3 = Len(c)

            ' Empty text gives 0 messages and 0 characters.
            If ccc_3 = 0 Then
                label_Txt.Text = CType(0, String)
                Label_Characters.Text = CType(0, String)

            ElseIf ccc_3 < 161 Then
                label_Txt.Text = CType(1, String)
                Label_Characters.Text = CType(ccc_3, String)

            ElseIf ccc_3 > 153 And ccc_3 < 307 Then
                label_Txt.Text = CType(2, String)
                Label_Characters.Text = CType(ccc_3, String)

            ElseIf ccc_3 > 306 And ccc_3 < 460 Then
                label_Txt.Text = CType(3, String)
                Label_Characters.Text = CType(ccc_3, String)

            ElseIf ccc_3 > 459 And ccc_3 < 613 Then
                label_Txt.Text = CType(4, String)
                Label_Characters.Text = CType(ccc_3, String)

            ElseIf ccc_3 > 612 And ccc_3 < 766 Then
                label_Txt.Text = CType(5, String)
                Label_Characters.Text = CType(ccc_3, String)

            Else
                ' Above 765 characters the count is the ceiling of length over 153; for example
                ' 800 gives 6.
                label_Txt.Text = CType(Math.Ceiling(ccc_3 / 153), String)
                Label_Characters.Text = CType(ccc_3, String)

            End If

60:
            ' Tag_Amount holds the count of people with a mobile number set by load_People.
            label_Tagged_txt.Text = CType(Tag_Amount.Text, String)

            label_Tracking_txt.Text = CType(tracking_tag_total, String)


            ' The totals use Val on label text, so an empty or non-numeric label counts as 0.
            label_Total_tag_txt.Text = CType(Val(Tag_Amount.Text) + tracking_tag_total, String)

            ' Message counts are messages per text times recipients; for example 2 messages, 10
            ' tagged people and 3 tracking tags give 20, 6 and 26.
            Label_people_txt_To_send.Text = CType(Val(label_Txt.Text) * Val(label_Tagged_txt.Text), String)
            Label_tracking_txt_To_send.Text = CType(Val(label_Txt.Text) * Val(label_Tracking_txt.Text), String)
            Label_total_txt_To_send.Text = CType(Val(Label_people_txt_To_send.Text) + Val(Label_tracking_txt_To_send.Text), String)

            Dim total_decimals As Integer

            ' A cost string longer than four characters, such as "0.085", is shown to 3 decimals;
            ' "0.08" uses 2.
            If Len(Sms_Cost) > 4 Then
                total_decimals = 3
            Else
                total_decimals = 2
            End If

            Label_cost_per_txt.Text = FormatCurrency(Sms_Cost, total_decimals, TriState.UseDefault, TriState.True, TriState.True)

            Dim single_cost As Single

            If Len(Label_cost_per_txt.Text) > 0 Then
                ' Val on Sms_Cost gives 0 for text that is not a number, so costs come out as zero
                ' then.
                single_cost = CType(Val(Sms_Cost), Single)
            Else

                single_cost = 0.00
            End If

            ' With cost 0.085 and 20 people messages this is 1.7, formatted as "$1.700" before the
            ' trailing-zero trim below.
            total_txt_Cost = CType(single_cost * Val(Label_people_txt_To_send.Text), Single)

            Label_people_cost.Text = FormatCurrency(total_txt_Cost, total_decimals, TriState.UseDefault, TriState.True, TriState.True)

            total_tag_Cost = CType(single_cost * Val(Label_tracking_txt_To_send.Text), Single)

            Label_tag_cost.Text = FormatCurrency(total_tag_Cost, total_decimals, TriState.UseDefault, TriState.True, TriState.True)

            ' The grand total is rebuilt from the formatted labels, minus their first character,
            ' so it adds the rounded amounts shown to the user; this must happen before the trim
            ' below changes those labels.
            grand_Total = CType(CType(Right1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1), Single) + CType(Right1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1), Single), Single)

            label_Total_Cost.Text = FormatCurrency(grand_Total, total_decimals, TriState.UseDefault, TriState.True, TriState.True)

            ' At 3 decimals one trailing zero is cut from each label, so "$1.700" becomes "$1.70";
            ' only one zero is ever removed, and any error here is ignored.
            Try

                If total_decimals = 3 Then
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
            generated = ""
            err("C Working out costs", ex, generated, 0)

        End Try

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub btn_account_Click(sender As Object, ByVal e As EventArgs) Handles btn_account.Click

        Dim generated$

        Try
            'open browser
            CursorBusy()

            ' Opens the Smsglobal site in the default browser; if that throws, the user is told to
            ' open the site by hand.
            System.Diagnostics.Process.Start("https://www.smsglobal.com/?aff=AFFILIATE_ID")
            CursorFree()

        Catch ex As Exception
            generated = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            err("Smsglobal Account Creation", ex, generated, 0)

        End Try


    End Sub

    Private Sub B_Flexible_Sms_Control_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Timer2_Tick(sender As Object, ByVal e As EventArgs) Handles Timer2.Tick

        Try

            ' Counts polls so the loop can give up after 30 ticks.
            timer_count = timer_count + 1

            Dim num_txt As Integer
            Dim available As String
            num_txt = 0
            available = ""


            Dim available_credit As Single


            ' Fetches the current balance; num_txt, available and available_credit are filled by
            ' this call.
            SMS_Find_Balance(num_txt, available, available_credit, Sms_Name, Sms_Password, Sms_International_Area, Sms_Cost)


            'once the balance is updated, check whether balance is different
            If available <> Label_Available_Credit.Text Then
                ' A changed balance text is taken as the sent messages having been charged: the
                ' new credit is stored, the labels updated and polling stops.
                Sms_Credit_Available = available_credit
                Label_Available_Credit.Text = available
                Label_Txt_available.Text = CType(num_txt, String)
                Timer2.Enabled = False  'turn off timer

                MsgBox("The SMS account has just been updated with a new account balance of " & available & " since sending the last messages", vbInformation, Pc)

            End If

            ' Polling also stops on the 30th tick even if the balance never changed.
            If timer_count = 30 Then
                Timer2.Enabled = False  'turn off timer
            End If

        Catch ex As Exception
            Dim generated$
            generated = ""
            err("C SMS Timer 2 getting new balance", ex, generated, 0)

        End Try

    End Sub


    Private Sub ToolStrip1_ItemClicked(sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Fills Sms_List (tick, surname, given, mobile) with the people the opening form hands on,
    ''' chosen by Sms_Mode as C_Flexible_Email_Control.load_People does by Email_Mode: 1-3 the ticked
    ''' registry records of Registry_Find, 4/5 and 8/9 the booking grids of the venue forms (mobile
    ''' one column before the email), 6/10/11 the contact of the booking forms, 12-15 the person on
    ''' the Registry_Church tab. People without a mobile go to Sms_Without.
    ''' </summary>
    Public Sub load_People()
        ' Rows from every source go through add, so Tag_Amount counts only people with a mobile.
        Try
            CursorBusy()
            Dim cnt As Integer
            ' Concatenating with "" turns Nothing into an empty string; a blank mobile sends the
            ' person to Sms_Without, and a row with no name at all is skipped.
            Dim add = Sub(Surname As String, Given As String, Mobile As String)
                          If Len(Trim(Mobile & "")) > 0 Then
                              Sms_List.Rows.Add(True, Surname, Given, Trim(Mobile))
                              cnt = cnt + 1
                          ElseIf Len(Surname & "") > 0 Or Len(Given & "") > 0 Then
                              Sms_Without.Rows.Add(Surname, Given)
                          End If
                      End Sub
            ' Booking grids keep surname two columns and given name three columns after the mobile
            ' column.
            Dim from_grid = Sub(grid As DataGridView, mobile_col As Integer)
                                For x As Integer = 0 To grid.Rows.Count - 1
                                    add(grid(mobile_col + 2, x).Value & "", grid(mobile_col + 3, x).Value & "", grid(mobile_col, x).Value & "")
                                Next
                            End Sub
            Select Case Sms_Mode
                Case 1, 2, 3
                    Dim find As Registry_Find = CType(Owner, Registry_Find)
                    ' Choose is 1-based on Sms_Mode, picking the commitment, marriage or funeral
                    ' grid, table, id column and key in step.
                    Dim grid As DataGridView = Choose(Sms_Mode, find.Commitment_find, find.Marriage_Find, find.Funeral_Find)
                    OpenSV(Choose(Sms_Mode, "tbl_Registry_Commitment_table", "tbl_Registry_Marriage_table", "tbl_Registry_Funeral_table"))
                    Dim id_col As Integer = Choose(Sms_Mode, 5, 6, 5)
                    Dim key As String = Choose(Sms_Mode, "Commitment_Record_id=", "Marriage_Record_id=", "Funeral_Record_id=")
                    For x As Integer = 0 To grid.Rows.Count - 1
                        If grid(0, x).Value = True Then
                            ' Only ticked rows are looked up, by record id read from that mode's
                            ' id column; a missing record adds nobody.
                            Dim data = DataRow_Retrieve_Data.LRow(key & CInt(grid(id_col, x).Value))
                            If data.length > 0 Then
                                ' A marriage adds two people, groom then bride, each with their
                                ' own mobile from the record.
                                If Sms_Mode = 2 Then
                                    add(grid(2, x).Value, grid(3, x).Value, Vrow(data(0)("Groom_Mobile")))
                                    add(grid(4, x).Value, grid(5, x).Value, Vrow(data(0)("Bride_Mobile")))
                                ElseIf Sms_Mode = 3 Then ' the funeral's contact, whose mobile it is
                                    add(Vrow(data(0)("Rel_Surname")), Vrow(data(0)("Rel_Given")), Vrow(data(0)("Mobile")))
                                Else
                                    add(grid(3, x).Value, grid(4, x).Value, Vrow(data(0)("Mobile")))
                                End If
                            End If
                        End If
                    Next
                ' Each booking grid passes the column index of its mobile number; the owner form's
                ' type is fixed by Sms_Mode.
                Case 4 : from_grid(CType(Owner, A_Venue_Booking).Booking_Grid, 11)
                Case 5 : from_grid(CType(Owner, A_Venue_Booking).All_Booking_Grid, 10)
                Case 7 : from_grid(CType(Owner, Dashboard_Venue_Room).Booking_Grid, 11)
                Case 8 : from_grid(CType(Owner, Dashboard_Venue_Global).All_Booking_Grid, 10)
                Case 9 : from_grid(CType(Owner, View_all_Shared_Conflict).All_Booking_Grid, 10)
                ' Single-contact modes add one person from the owning form's text boxes.
                Case 6 : add(Trim(CType(Owner, Make_Booking).Contact_Surname.Text), Trim(CType(Owner, Make_Booking).Contact_Given.Text), CType(Owner, Make_Booking).Contact_Mobile.Text)
                Case 10 : add(Trim(CType(Owner, Make_Booking_Conflict).Contact_Surname.Text), Trim(CType(Owner, Make_Booking_Conflict).Contact_Given.Text), CType(Owner, Make_Booking_Conflict).Contact_Mobile.Text)
                Case 11 : add(Trim(CType(Owner, Make_Booking_Shared).Contact_Surname.Text), Trim(CType(Owner, Make_Booking_Shared).Contact_Given.Text), CType(Owner, Make_Booking_Shared).Contact_Mobile.Text)
                Case 12 : add(Trim(CType(Owner, Registry_Church).Comm_Surname.Text), Trim(CType(Owner, Registry_Church).Comm_Given.Text), CType(Owner, Registry_Church).Comm_mobile.Text)
                Case 13 : add(Trim(CType(Owner, Registry_Church).Groom_Surname.Text), Trim(CType(Owner, Registry_Church).Groom_Given.Text), CType(Owner, Registry_Church).Groom_Mobile.Text)
                Case 14 : add(Trim(CType(Owner, Registry_Church).Bride_Surname.Text), Trim(CType(Owner, Registry_Church).Bride_Given.Text), CType(Owner, Registry_Church).Bride_mobile.Text)
                Case 15 : add(Trim(CType(Owner, Registry_Church).Funeral_Relationship_Surname.Text), Trim(CType(Owner, Registry_Church).Funeral_Relationship_Given.Text), CType(Owner, Registry_Church).Funeral_Relationship_Mobile.Text)
            End Select
            Tag_Amount.Text = cnt
            ' Tag and untag buttons are enabled only when at least one person was listed.
            btn_tag.Enabled = Sms_List.Rows.Count > 0
            btn_untag.Enabled = Sms_List.Rows.Count > 0
            CursorFree()
        Catch ex As Exception
            CursorFree()
            err("C Flexible Sms - Load People", ex, "", 0)
        End Try
    End Sub

End Class
