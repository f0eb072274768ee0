' Composes an SMS message on a Windows form, prices it, and hands the tagged recipients to a
' separate queue for dispatch. Create_Sms checks the setup values and the recipient selection. It
' then copies the message, return ID, schedule results and recipient grid into shared globals and
' shows Sms_Create. With type 1 it also launches the queue with auto-start; with type 2 it only
' leaves the messages marked Ready. Work_Out_Txt_Costs turns message length and tag counts into
' text counts and currency totals, and Create_Sms later reads its total label back as a number.
' Dialogs such as Sms_Lists, Sms_Retrieve and Sms_Get_Balance exchange data only through globals
' like pass1, PassA and Datagridview_Global, so those must be set before each ShowDialog and read
' straight after it.
Imports TXTextControl
Imports System.Threading.Thread
Imports System.IO
Partial Public Class B_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by Create and Send (typ 1) and Create Only (typ 2). Every failed check shows a
    ''' message and leaves before anything is created, and only typ 1 asks for cost confirmation and
    ''' compares the total with the available credit.
    ''' </summary>
    Private Sub Create_Sms(ByVal typ As Integer)
        Try

            Dim EMTestSMS As Integer
            Dim ctSMS As Integer
            Dim K1 As Integer


            ' The setup checks run in a fixed order and stop at the first empty value, so each
            ' attempt reports only one missing setting; Return_Id is read from the form, the other
            ' values from stored setup.
            If Len(Trim(Sms_Name)) = 0 Then


                EMTestSMS = MsgBox("You need to enter a SMS User Name in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_Password)) = 0 Then


                EMTestSMS = MsgBox("You need to enter a SMS Password in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Return_Id.Text)) = 0 Then


                EMTestSMS = MsgBox("You need to enter a return mobile number or text for the 'Return ID' before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_Cost)) = 0 Then


                EMTestSMS = MsgBox("You need to enter the cost amount per SMS sent in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_International_Area)) = 0 Then


                EMTestSMS = MsgBox("You need to enter your international area code in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The local landline area code is demanded only when Sms_Option is "1"; with any other
            ' option it may stay empty.
            If Sms_Option = "1" Then
                If Len(Trim(Sms_Local_Area)) = 0 Then


                    EMTestSMS = MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

            End If

            ' Check for work to send 

            ctSMS = 0
            ' Column 0 of Sms_List is the tick column. ctSMS becomes -1 at the first ticked row
            ' and the scan stops there, since one recipient is enough to go on.
            For K1 = 0 To Sms_List.RowCount - 1

                If Sms_List.Item(0, K1).Value = True Then
                    ctSMS = -1
                    Exit For
                End If
            Next

            If ctSMS = 0 Then
                MsgBox("Currently nobody has been selected to receive any SMS messages.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Sms_Text.Text)) = 0 Then
                MsgBox("Currently no SMS messages have been entered to send", MsgBoxStyle.Information, Pc)
                Sms_Text.Focus()
                Exit Sub
            End If

            ' A disabled Given button marks family mode, as set by btn_List_Click, so a [Given]
            ' placeholder in the text blocks creation in that mode.
            If ToolStripButton_Given.Enabled = False Then
                If InStr(Sms_Text.Text, "[Given]") > 0 Then
                    MsgBox("Please Note: Currently the people loaded have been loaded in 'Family' mode which means you are unable to use the [Given] replacement object in the text of the message. Please remove this object from from your message.", MsgBoxStyle.Information, Pc)

                    Exit Sub
                End If

            End If




            ' Scheduling only changes the notice shown here; the chosen date and time are handled
            ' later through Test_Schedule_time.
            If Schedule.Checked = True Then
                If typ = 1 Then
                    MsgBox("You have chosen the 'Scheduled' option, once these messages have be sent you will be charged for the messages at the scheduled time when they leave Smsglobal servers." + Carriage_R_D + "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost at the scheduled time.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("You have chosen the 'Scheduled' option and placing the messages on 'Hold' in the SMS Queue program." + Carriage_R_D + "These messages will need to be sent from the SMS Queue program so that they can be sent to the tagged people at the scheduled time." + Carriage_R_D + "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost of the messages at the scheduled time.", MsgBoxStyle.Information, Pc)
                End If

            End If

            If typ = 1 Then
                Dim result1 As MsgBoxResult = MsgBox("Total Cost for sending tagged messages is " + label_Total_Cost.Text + Carriage_R_D + "Do you wish to send them now?", vbQuestion + vbYesNo, Pc)

                If result1 = vbNo Then
                    Exit Sub
                End If
            End If

            ' Check if there is sufficient funds to send
            If typ = 1 Then
                ' label_Total_Cost holds the currency text written by Work_Out_Txt_Costs. Right1
                ' is given its length minus one, so the conversion expects exactly one leading
                ' symbol before the number, e.g. "$2.40" is compared as 2.4 against the credit. K1
                ' = 7 is the value of No; any other answer continues despite the shortfall.
                If CSng(Right1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1)) > Sms_Credit_Available Then
                    K1 = MsgBox("Unable to send these SMS messages as you do not have sufficient funds in your SMS account with Smsglobal to send these messages." + Carriage_R_D + "Are you sure that you wish to continue with sending these messages?", vbQuestion + vbYesNo, Pc)

                    If K1 = 7 Then Exit Sub

                End If
            End If

            ' When Individual_SMS_ID is positive and the text tab has not yet been loaded,
            ' Item_list is switched to index 1 before the messages are built.
            If Individual_SMS_ID > 0 Then
                If text_tab_loaded = 0 Then
                    Item_list.SelectedIndex = 1

                End If
            End If

            Dim EMDate As String
            Dim EMtime As String
            Dim LocalArea As String
            Dim InternationalArea As String
            EMDate = ""
            EMtime = ""
            LocalArea = ""
            InternationalArea = ""
            ' The four result strings start empty, and whatever they hold after Test_Schedule_time
            ' is passed on as PassC to PassF.
            Test_Schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, EMDate, EMtime, LocalArea, InternationalArea)

            ' Sms_Create takes its input from these globals and the shared grid reference, so
            ' every one of them must be assigned before ShowDialog; otherwise values from an
            ' earlier run would be used.
            PassB = Trim(Return_Id.Text)
            PassC = EMtime
            PassD = EMDate
            PassE = LocalArea
            PassF = InternationalArea
            Sms_Message_Memory = Trim(Sms_Text.Text)
            Datagridview_Global = Sms_List
            CursorBusy()
            Sms_Create.ShowDialog()
            ' Individual_SMS_Sent is set to -1 whichever way Sms_Create closed, because no result
            ' from the dialog is checked.
            Individual_SMS_Sent = -1

            ' Type 1 opens the queue with Auto_Start_Send = 1 so dispatch starts at once. Type 2
            ' refreshes the queue file state and only reports that the messages wait with Ready
            ' status, adding a note that they stay on this computer when Network is nonzero.
            If typ = 1 Then
                Auto_Start_Send = 1
                launch_Queue()
            End If
            If typ = 2 Then
                Check_for_Queue_files()
                If Network = 0 Then
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("The SMS Messages have been created and sent to the SMS 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button." + Carriage_R_D + "PLEASE NOTE - The SMS Messages created reside on this local computer, not on the network server, to access these SMS Messages waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)

                End If
            End If

        Catch ex As Exception
            Dim er As String
            er = ""
            err("SMS Create", ex, er, False)
        End Try
    End Sub
    ''' <summary>
    ''' Hands the stored SMS settings to the queue, then starts Timer1, whose ticks watch for the
    ''' queue's marker files. An enabled Timer1 is also how Create_and_Send_Click_1 tells that the
    ''' queue is open.
    ''' </summary>
    Private Sub launch_Queue()
        Activate_Sms_Queue(Auto_Start_Send, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
        Timer1.Enabled = True
    End Sub
    Private Sub ToolStripButton_Save_Click(sender As Object, e As EventArgs) 

    End Sub
    ''' <summary>
    ''' pass1 = -1 from Sms_Retrieve means nothing was chosen. Otherwise PassA names the saved
    ''' message, whose file is Sms_Path + name + ".Src"; e.g. PassA "Welcome" reads Welcome.Src.
    ''' Only the file's first line is loaded into Sms_Text.
    ''' </summary>
    Private Sub ToolStripButton_retrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim StreamReader As StreamReader
            Dim Sms_File As String


            Sms_Retrieve.ShowDialog()
            If pass1 = -1 Then Exit Sub

            Sms_File = Sms_Path + PassA + ".Src"

            StreamReader = New StreamReader(Sms_File)
            Sms_Text.Text = StreamReader.ReadLine
            StreamReader.Close()
            StreamReader.Dispose()
            ToolStripButton1_save.Enabled = True
            saved_name = PassA

        Catch ex As Exception
            Dim er As String
            er = ""
            err("Load SMS", ex, er, False)
        End Try
    End Sub
    ''' <summary>
    ''' Placeholders are inserted through these buttons, replacing the current selection, since
    ''' Sms_Text_KeyPress overwrites typed square brackets.
    ''' </summary>
    Private Sub ToolStripButton_Given_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Given.Click
        Sms_Text.Selection.Text = "[Given]"
        Sms_Text.Focus()
    End Sub
    Private Sub ToolStripButton_Surname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Surname.Click
        Sms_Text.Selection.Text = "[Surname]"
        Sms_Text.Focus()
    End Sub
    Private Sub ToolStripButton_Queue_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Queue.Click

        ' Auto_Start_Send = 0 opens the queue without starting dispatch; launch_Queue still starts
        ' Timer1.
        Auto_Start_Send = 0
        launch_Queue()

    End Sub
    Private Sub ToolStripButton1_tracking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_tracking.Click
        Sms_Tracking_Control.ShowDialog()
        Check_for_tag()


    End Sub
    ''' <summary>
    ''' Counts the ticked rows in column 0 of the grid shared with Sms_Tracking_Control and shows
    ''' the active icon when any are ticked. It then reprices so the tracking totals include them.
    ''' tracking_tag_total is reset first so repeated calls do not accumulate, and Tag_Found starts
    ''' at 0 as an Integer local.
    ''' </summary>
    Sub Check_for_tag()
        Dim TR As Integer
        Dim Tag_Found As Integer


        tracking_tag_total = 0

        For TR = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(TR).Cells(0).Value = True Then
                Tag_Found = -1
                tracking_tag_total = tracking_tag_total + 1
            End If
        Next

        If Tag_Found = -1 Then


            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active

        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If

        Work_Out_Txt_Costs()
    End Sub
    Private Sub btn_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_List.Click
        Try
            ' Sms_Lists works on the form's grid and check boxes through these globals.
            ' list_Family_Mode 1 stands for family_group -1 (family mode) and 2 for the other
            ' mode, and the mapping is reversed on return.
            Datagridview_Global = Sms_List
            Global_Sms_Hidden_Checkbox = Hidden_Sms
            Global_Sms_Surname_Checkbox = Other_Surname
            If family_group = -1 Then
                list_Family_Mode = 1
            Else
                list_Family_Mode = 2
            End If


            Global_Checklist = Order

            Sms_Lists.ShowDialog()

            ' pass1 = 1 means a list was loaded. Only then are the grid and check boxes copied
            ' back and the Given button enabled or disabled to match the mode.
            If pass1 = 1 Then
                Me.Text = "SMS List Loaded: " + PassA

                Sms_List = Datagridview_Global
                Hidden_Sms = Global_Sms_Hidden_Checkbox
                Other_Surname = Global_Sms_Surname_Checkbox


                If list_Family_Mode = 1 Then
                    family_group = -1
                    ToolStripButton_Given.Enabled = False
                Else
                    family_group = 0
                    ToolStripButton_Given.Enabled = True
                End If
                ' by_pass_reset is -1 only while this reload runs, which lets
                ' ToolStripButton_Load_Click tell it apart from a normal load; it is cleared right
                ' after.
                by_pass_reset = -1
                ToolStripButton_Load_Click(sender, Dummy)
                by_pass_reset = 0


            End If
            ' The dialog is disposed whether or not a list was loaded.
            Sms_Lists.Dispose()

        Catch ex As Exception
            Dim er As String
            er = ""
            err("SMS List Launch", ex, er, False)
        End Try
    End Sub
    Private Sub B_Flexible_Sms_Control_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Makes the text control's page 175 units wider than the form, e.g. a width of 900 gives a
        ' page width of 1075, and then repaints.
        Sms_Text.PageSize.Width = Me.Width + 175
        Sms_Text.Refresh()
    End Sub

    Private Sub Main_Menu_Group_Email_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        B_Flexible_Sms_Control_Resize(sender, Dummy)

        ' loaded_record becomes -1 on the first show, so the automatic load for Sms_Mode 1, 2, 5,
        ' 7, 8, 9 or 10 happens once; other modes start without loading.
        If loaded_record = 0 Then
            loaded_record = -1
            If Sms_Mode = 1 Or Sms_Mode = 2 Or Sms_Mode = 5 Or Sms_Mode = 7 Or Sms_Mode = 8 Or Sms_Mode = 9 Or Sms_Mode = 10 Then
                ToolStripButton_Load_Click(sender, Dummy)
            End If
        End If


        ' The balance lookup runs only when both a user name and a password are stored.
        ' Sms_Get_Balance receives the settings through PassA to PassE and reports failure as
        ' pass1 = -1, the same value set here when setup is missing.
        If Len(Sms_Name) > 0 And Len(Sms_Password) > 0 Then

            PassA = Sms_Name
            PassB = Sms_Password
            PassC = Sms_International_Area
            PassD = Sms_Low_Amount
            PassE = Sms_Cost

            Sms_Get_Balance.ShowDialog()

        Else
            pass1 = -1
            MsgBox("This SMS program is yet to be configured with your personal SMS account settings." + Carriage_R_D + "To configure Pastoral Care return to the 'Main Menu' choose the 'Setup' option then choose 'Global Settings' now choose the 'SMS Configuration area'", MsgBoxStyle.Information, Pc)

        End If

        ' On failure the credit is zeroed, so any positive total in Create_Sms raises the
        ' insufficient-funds question.
        If pass1 = -1 Then
            No_Connection.Visible = True
            connection_established.Visible = False
            Label_Available_Credit.Text = "$0.00"
            Label_Txt_available.Text = "0"
            Sms_Credit_Available = 0
            Exit Sub
        End If
        No_Connection.Visible = False
        connection_established.Visible = True


        ' On success the balance comes back in three globals: pass_1 as the numeric credit used by
        ' the funds check in Create_Sms, PassA as the display text and pass2 as the text count.
        ' pass1 is reset to 0 so later dialogs do not see the old value.
        pass1 = 0
        Sms_Credit_Available = pass_1
        Label_Available_Credit.Text = PassA
        Label_Txt_available.Text = pass2

    End Sub

    Private Sub Create_and_Send_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_and_Send.Click
        ' An active Timer1 means the queue was launched earlier. The user is warned that new
        ' messages will join that queue, but creation goes ahead regardless.
        If Timer1.Enabled = True Then

            MsgBox("Currently the 'SMS Queue' program is active." + Carriage_R_D + "If you want to send an SMS directly to the internet now then please shut down the SMS Queue program first, if you don't shut it down the SMS's you are about to create will be added to the SMS Queue waiting to be sent, to see them after creating them please press the 'Re Load' option in the SMS Queue program." + Carriage_R_D + "If the SMS Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)

        End If


        Create_Sms(1)
    End Sub

    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Sms(2)

    End Sub
    Private Sub Sms_Text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_Text.Click

    End Sub
    ''' <summary>
    ''' Each image placed into the message is removed from Sms_Text's image collection once it is
    ''' created, so the message keeps only text. Any failure during removal is ignored.
    ''' </summary>
    Private Sub Sms_Text_ImageCreated(ByVal sender As Object, ByVal e As TXTextControl.ImageEventArgs) Handles Sms_Text.ImageCreated
        ' remove the new image
        ' from the image collection

        Try
            Dim frame_enumerator As TXTextControl.FrameBaseCollection.FrameBaseEnumerator = Sms_Text.Images.GetEnumerator()
            Dim i As Integer
            Dim frame As TXTextControl.Image
            For i = 0 To Sms_Text.Images.Count - 1
                frame_enumerator.MoveNext()
                frame = frame_enumerator.Current
                Sms_Text.Images.Remove(frame)
            Next i

        Catch ex As Exception


        End Try
    End Sub

    Private Sub Sms_Text_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Sms_Text.KeyDown

    End Sub

    Private Sub Sms_Text_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sms_Text.KeyPress

        ' Codes 9, 43, 91, 92 and 93 are Tab, '+', '[', '\' and ']'; for each of these the key's
        ' character is overwritten before it reaches the text.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(9) Then e.KeyChar = ""
        If e.KeyChar = Microsoft.VisualBasic.ChrW(43) Then e.KeyChar = ""
        If e.KeyChar = Microsoft.VisualBasic.ChrW(91) Then e.KeyChar = ""
        If e.KeyChar = Microsoft.VisualBasic.ChrW(92) Then e.KeyChar = ""
        If e.KeyChar = Microsoft.VisualBasic.ChrW(93) Then e.KeyChar = ""

        ' 765 is 5 x 153, the top of the five-message tier in Work_Out_Txt_Costs. Past it the key
        ' is refused, but for Backspace.
        If Len(Trim(Sms_Text.Text)) > 765 Then

            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", MsgBoxStyle.Information, Pc)
            ' The warning appears on every key press while the trimmed text is over 765
            ' characters, including Backspace, which alone is let through.
            If e.KeyChar <> Microsoft.VisualBasic.ChrW(8) Then e.KeyChar = ""
        End If

    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click


    End Sub

    ''' <summary>
    ''' pass1 carries the current daylight-saving setting into Sms_Daylightsaving and the chosen one
    ''' back. tbl_Sms_setup is written only when the value changed, and Sms_Daylight_Saving is
    ''' updated after the save.
    ''' </summary>
    Private Sub btn_Daylight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Daylight.Click
        Try
            pass1 = Sms_Daylight_Saving
            Sms_Daylightsaving.ShowDialog()
            If Not Sms_Daylight_Saving = pass1 Then
                OpenGSE("tbl_Sms_setup")
                EditGSE("SMS_Daylight_Saving", 0, pass1)
                SaveGSE()
                Sms_Daylight_Saving = pass1
            End If

        Catch ex As Exception
            Dim er As String
            er = ""
            err("daylight saving", ex, er, False)
        End Try
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Schedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schedule.CheckedChanged
        ' The date, time and daylight-saving controls are usable only while Schedule is ticked.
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

    Private Sub Schedule_Pick_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schedule_Pick_Date.ValueChanged

    End Sub

    Private Sub Schedule_Pick_Time_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schedule_Pick_Time.ValueChanged

    End Sub

    Private Sub Return_Id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Return_Id.KeyPress

    End Sub

    Private Sub Return_Id_TextChanged(sender As Object, e As EventArgs) Handles Return_Id.TextChanged

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Check_for_Queue_files()
    End Sub


    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Queue_Active.Dat in Sms_Data_Path is present while the queue runs. Once it is gone the
        ' queue state is refreshed and polling stops. Queue_Sent.Dat is deleted so it is acted on
        ' only once, and for unscheduled sends Timer2 starts from a zero count.
        If Not File.Exists(Sms_Data_Path + "Queue_Active.Dat") Then
            Check_for_Queue_files()
            Timer1.Enabled = False

            If File.Exists(Sms_Data_Path + "Queue_Sent.Dat") Then
                File.Delete(Sms_Data_Path + "Queue_Sent.Dat")


                If Not Schedule.Checked = True Then
                    timer_count = 0
                    Timer2.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes every count and cost label. Create_Sms later parses label_Total_Cost, so its
    ''' format matters beyond display.
    ''' </summary>
    Public Sub Work_Out_Txt_Costs()
        Try

            Dim Sms_Message As String
            Dim txt_length As Integer
            Dim Decimal_Amount As Integer
            Dim cost_per_txt As Single
            Dim people_Cost As Single
            Dim Tag_cost As Single
            Dim act_Total_Cost As Single

            Sms_Message = Trim(Sms_Text.Text)

            ' The captions switch to estimates while the message holds [Given], [Surname], <Family
            ' Name> or <Roster>, because substitution changes each recipient's length. They switch
            ' back to exact captions once none remain; each switch happens only from the opposite
            ' state.
            If Label_Label_Characters.Text = "Characters :" Then
                If InStr(Sms_Message, "[Given]") > 0 Or InStr(Sms_Message, "[Surname]") > 0 Or InStr(Sms_Message, "<Family Name>") > 0 Or InStr(Sms_Message, "<Roster>") > 0 Then
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                    Label_label_cost.Text = "Estimate Cost:"

                End If
            Else
                If InStr(Sms_Message, "[Given]") = 0 And InStr(Sms_Message, "[Surname]") = 0 And InStr(Sms_Message, "<Family Name>") = 0 And InStr(Sms_Message, "<Roster>") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                    Label_label_cost.Text = "Cost :"
                End If
            End If

            ' Tiers: 0 chars gives 0; 1-160 gives 1; 161-306 gives 2; 307-459 gives 3; 460-612
            ' gives 4; 613-765 gives 5. For example, 200 chars gives 2. Above 765 the same 153
            ' characters per extra text continues.
            txt_length = Len(Sms_Message)
            If txt_length = 0 Then
                label_Txt.Text = 0
                Label_Characters.Text = 0
            ElseIf txt_length < 161 Then
                label_Txt.Text = 1
                Label_Characters.Text = txt_length
            ElseIf txt_length > 153 And txt_length < 307 Then
                label_Txt.Text = 2
                Label_Characters.Text = txt_length
            ElseIf txt_length > 306 And txt_length < 460 Then
                label_Txt.Text = 3
                Label_Characters.Text = txt_length
            ElseIf txt_length > 459 And txt_length < 613 Then
                label_Txt.Text = 4
                Label_Characters.Text = txt_length
            ElseIf txt_length > 612 And txt_length < 766 Then
                label_Txt.Text = 5
                Label_Characters.Text = txt_length
            Else
                label_Txt.Text = Math.Ceiling(txt_length / 153)
                Label_Characters.Text = txt_length
            End If

60:
            ' Example: Tag_Amount 10, tracking_tag_total 2 and a 200-character message (2 texts)
            ' give 20 people texts, 4 tracking texts and 24 in total. Val reads non-numeric label
            ' text as 0.
            label_Tagged_txt.Text = Tag_Amount.Text
            label_Tracking_txt.Text = tracking_tag_total

            label_Total_tag_txt.Text = Val(Tag_Amount.Text) + tracking_tag_total
            Label_people_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tagged_txt.Text)

            Label_tracking_txt_To_send.Text = Val(label_Txt.Text) * Val(label_Tracking_txt.Text)

            Label_total_txt_To_send.Text = Val(Label_people_txt_To_send.Text) + Val(Label_tracking_txt_To_send.Text)


            ' The number of decimals follows the length of the Sms_Cost string: "0.099" (5
            ' characters) gives 3 places, "0.09" gives 2.
            If Len(Sms_Cost) > 4 Then
                Decimal_Amount = 3
            Else
                Decimal_Amount = 2
            End If


            Label_cost_per_txt.Text = FormatCurrency(Sms_Cost, Decimal_Amount, , True, True)

            If Len(Label_cost_per_txt.Text) > 0 Then
                cost_per_txt = Val(Sms_Cost)
            Else
                cost_per_txt = 0
            End If


            ' Each cost is the per-text price times a text count, e.g. 0.099 × 20 = 1.98 for the
            ' people texts.
            people_Cost = cost_per_txt * Val(Label_people_txt_To_send.Text)
            Label_people_cost.Text = FormatCurrency(people_Cost, Decimal_Amount, , True, True)


            Tag_cost = cost_per_txt * Val(Label_tracking_txt_To_send.Text)
            Label_tag_cost.Text = FormatCurrency(Tag_cost, Decimal_Amount, , True, True)

            ' The total is rebuilt from the two formatted labels rather than from the raw sums, so
            ' it adds the rounded displayed amounts. As in Create_Sms, one leading symbol is
            ' dropped before conversion.
            act_Total_Cost = CSng(Right1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)) + CSng(Right1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1))
            label_Total_Cost.Text = FormatCurrency(act_Total_Cost, Decimal_Amount, , True, True)

            Try
                ' With three places, one trailing zero is cut from each label, e.g. "$1.980"
                ' becomes "$1.98". Failures here are ignored, so the values formatted above still
                ' stand.
                If Decimal_Amount = 3 Then
                    If Right1(Label_cost_per_txt.Text, 1) = "0" Then Label_cost_per_txt.Text = Left1(Label_cost_per_txt.Text, Len(Label_cost_per_txt.Text) - 1)
                    If Right1(Label_people_cost.Text, 1) = "0" Then Label_people_cost.Text = Left1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)
                    If Right1(Label_tag_cost.Text, 1) = "0" Then Label_tag_cost.Text = Left1(Label_tag_cost.Text, Len(Label_tag_cost.Text) - 1)
                    If Right1(label_Total_Cost.Text, 1) = "0" Then label_Total_Cost.Text = Left1(label_Total_Cost.Text, Len(label_Total_Cost.Text) - 1)
                End If
            Catch ex As Exception
            End Try


        Catch ex As Exception
            Dim er As String
            er = ""
            err("Working out costs", ex, er, False)
        End Try
    End Sub
    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click
    End Sub
End Class
