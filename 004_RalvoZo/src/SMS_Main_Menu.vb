Imports System.ComponentModel
Imports System.IO

Public Class SMS_Main_Menu
    Dim loaded As Integer
    Dim saved_name As String
    Dim Tagged_amount As Integer
    Dim timer_count As Integer 'this counter works so that it finger how often the timer is activated for looking at the balance area
    Dim family_display As Integer
    Private Sub SMS_Main_Menu_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The window size is stored and the main menu shown again before this form is disposed.
        Get_Window_Size(Me)
        Main_Menu.Show()
        Me.Dispose()
    End Sub

    Private Sub SMS_Main_Menu_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub SMS_Main_Menu_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            Setup_Window_Size(Me)
            LoadHelp(Me)
            Change_To_Arial_10_Font(Contact_list)
            Spelling_Setup(Sms_Text, Speller_Switch, -1)

            ' The per-text cost is shown before the first recalculation. Work_Out_Txt_Costs later
            ' reformats it with 2 or 3 decimals.
            Label_cost_per_txt.Text = FormatCurrency(Val(Sms_Cost), , , TriState.True, TriState.True)
            Return_Id.Text = Sms_Return_Mobile
            Tagged_amount = 0
            load_contacts()
            load_available_list()

            ' Hides the Phone Tag and Phone columns to match the phone numbers blanked in
            ' load_contacts.
            If Val(Sms_Option) > 1 Then
                'then only allow the family to know their own personal phone/mobile number and not the teacher unless its within options
                Contact_list.Columns(0).Visible = False
                Contact_list.Columns(4).Visible = False
            End If

        Catch ex As Exception
            err("Main Menu load", ex)
        End Try

    End Sub
    Private Sub load_available_list()
        Dim dr As DirectoryInfo
        Dim di As FileInfo
        Dim di_show As String

        dr = New DirectoryInfo(lists_path)
        For Each di In dr.GetFiles("*.sms")
            Try
                ' The last 4 characters, ".sms", are dropped for display, and the full file name
                ' is kept as the item's data for loading.
                di_show = Common_All.Left1(di.Name, Len(di.Name) - 4)
                Common_All.Right1(di.Name, 4)
                ComboBuild9(Available_list, di_show, di.Name)
            Catch ex As Exception

            End Try
        Next di
        'check if there are any lists that need to be opened

        If Len(group_to_open) > 0 Then
            'loop the available lists looking for the given list
            For i = 0 To Available_list.Items.Count - 1
                ' Matching is on the trimmed display name. If no list matches, nothing is selected
                ' and the grid stays empty.
                If Trim(group_to_open) = Trim(Available_list.Items(i).ToString) Then
                    ' Setting the index raises SelectedIndexChanged, which loads the selected list
                    ' into Group_List.
                    Available_list.SelectedIndex = i
                    Exit For
                End If
            Next
        Else
            If Available_list.Items.Count > 0 Then
                Available_list.SelectedIndex = 0
            End If
        End If
    End Sub
    Public Sub load_contacts()

        If File.Exists(path & "C_Contacts.dat") Then
            ' file exists
            Dim objReader As New StreamReader(path & "C_Contacts.dat")
            Dim dummy_string As String
            Dim _line() As String
            Dim MyIndex As Integer
            Try
            Contact_list.Rows.Clear()
            Do While objReader.Peek() <> -1
                dummy_string = objReader.ReadLine()
                ' Each line needs at least seven comma-separated fields: 0 and 1 are the tag
                ' flags, 3 the given name, 4 the surname, 5 the phone and 6 the mobile. Commas
                ' inside a field would shift the columns.
                _line = Split(dummy_string, ",")
                ' When Sms_Option is above 1 the phone number is blanked on load. The phone tag
                ' then can never be set, and its columns are hidden on load.
                If Val(Sms_Option) > 1 Then
                    'then only allow the family to know their own personal phone/mobile number and not the teacher unless its within options
                    _line(5) = ""
                End If
                ' Rows with neither a phone nor a mobile number are never added to the grid.
                If Len(_line(5)) > 0 Or Len(_line(6)) > 0 Then
                    'then only load the contact if it has either a phone or mobile number

                    MyIndex = Contact_list.Rows.Add()
                    Contact_list.Rows(MyIndex).Cells(0).Value = CBool(Val(_line(0)))
                    Contact_list.Rows(MyIndex).Cells(1).Value = CBool(Val(_line(1)))
                    Contact_list.Rows(MyIndex).Cells(2).Value = _line(4)
                    Contact_list.Rows(MyIndex).Cells(3).Value = _line(3)
                    Contact_list.Rows(MyIndex).Cells(4).Value = _line(5)
                    Contact_list.Rows(MyIndex).Cells(5).Value = _line(6)
                End If
            Loop
            Finally
            objReader.Close()
            objReader.Dispose()
            End Try
            ' The tag count is rebuilt from the grid so flags loaded from the file are included in
            ' the totals.
            work_out_tag()
        End If

    End Sub

    Private Sub SMS_Main_Menu_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' The text control's page is kept 190 pixels wider than the form.
        Sms_Text.PageSize.Width = Me.Width + 190
        Sms_Text.Refresh()

    End Sub


    Private Sub SMS_Main_Menu_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        Try
            SMS_Main_Menu_Resize(sender, Dummy)

            ' The account check runs only on the first Shown event. Assigning True stores -1 in
            ' this Integer.
            If loaded = 0 Then
                Try
                    loaded = True
                    ' The form is shown, painted and given a chance to process messages before the
                    ' balance dialog opens over it.
                    Me.Show()
                    Me.Refresh()
                    Application.DoEvents()

                    setup_account()

                Catch ex As Exception
                    err("Main Menu Shown", ex)

                End Try

            End If
        Catch ex As Exception
            err("Main Menu Shown", ex)

        End Try

    End Sub
    Public Sub setup_account()
        'setup the current credit and ability to send in this website. Also find out when next renewal date is and if shuld renew address label appear

        Try
            If Len(Sms_Name) > 0 And Len(Sms_Password) > 0 Then
                PassA = Sms_Name
                PassB = Sms_Password
                PassC = Sms_International_Area
                PassD = Sms_Low_Amount
                PassE = Sms_Cost
                Sms_Get_Balance.ShowDialog()
            Else
                ' Marking the check as failed sends the code through the no-connection branch
                ' below, which zeroes the credit.
                pass1 = True
                MsgBox("This SMS program is yet to be configured with your personal SMS account settings." & Carriage_R_D & "To configure Communicator return to the 'Main Menu' then choose the 'Setup' button in the toolbar", MsgBoxStyle.Information, pc)
            End If

            If pass1 = True Then
                'unable to connect due to not being able to connect
                No_Connection.Visible = True

                connection_established.Visible = False
                Label_Available_Credit.Text = "$0.00"
                Label_Txt_available.Text = "0"
                Sms_Credit_Available = 0
            Else
                No_Connection.Visible = False
                connection_established.Visible = True
                pass1 = False
                ' These values are read from the shared fields after Sms_Get_Balance closes.
                Sms_Credit_Available = pass_1
                Label_Available_Credit.Text = PassA
                Label_Txt_available.Text = pass2
            End If
        Catch ex As Exception
            err("Setup account", ex)
        End Try

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs)
        Startup_Background.TxSpellChecker1.OptionsDialog()

    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Sms_Text)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_retrieve_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1_retrieve.Click
        Try
            Dim file_path As String
            Dim Fs As StreamReader

            focus_hidden.Focus()
            Sms_Retrieve.ShowDialog()
            If pass1 = True Then
                'then the user has decided to cancel the load of a sms message
                Exit Sub
            End If

            file_path = Sms_Path & PassA & ".Src"
            Fs = New StreamReader(file_path)
            ' The whole file is read back. save_SMS writes the trimmed message as one block.
            Sms_Text.Text = Fs.ReadToEnd
            Fs.Close()
            Fs.Dispose()

            ' The retrieved name is remembered so a later Save overwrites this draft without
            ' asking.
            ToolStripButton1_save.Enabled = True
            saved_name = PassA
            Work_Out_Txt_Costs()

        Catch ex As Exception
            err("Load SMS", ex)
        End Try

    End Sub

    Private Sub Sms_Text_Changed(sender As Object, e As System.EventArgs) Handles Sms_Text.Changed

        ' Save is only available while there is text.
        If Len(Sms_Text.Text) > 0 Then
            'then make sure 'Save' is enabled
            If ToolStripButton1_save.Enabled = False Then
                ToolStripButton1_save.Enabled = True
            End If
        Else
            If ToolStripButton1_save.Enabled = True Then
                ToolStripButton1_save.Enabled = False
            End If
        End If

        Work_Out_Txt_Costs()
    End Sub
    Private Sub Sms_Text_Click(sender As Object, e As System.EventArgs) Handles Sms_Text.Click
        'disables the remove of images
        Exit Sub
    End Sub
    Private Sub Sms_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Sms_Text.ImageCreated
        Try
            Dim eImage_Enumerator As TXTextControl.FrameBaseCollection.FrameBaseEnumerator
            Dim eImage As TXTextControl.Image
            'Turn off the function that allow images to be entered into SMS sytems by just reading through each image and then remove them if they show up after an attempt to load a picture
            eImage_Enumerator = Sms_Text.Images.GetEnumerator
            ' Every image is removed as soon as one is created, so the message stays plain text.
            For i = 0 To Sms_Text.Images.Count - 1
                eImage_Enumerator.MoveNext()
                eImage = eImage_Enumerator.Current
                Sms_Text.Images.Remove(eImage)
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Sms_Text_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Sms_Text.KeyPress
        ' Enter is dropped, so a typed message stays a single line.
        If e.KeyChar = Chr(13) Then
            'disable enter key presses so that only one SMS is counted unless after clicking the Return() key which triggers a check of characters entered so far
            e.KeyChar = Chr(0)
        End If


        ' Tab, '+', '[', '\' and ']' are dropped as typed. The [Given] and [Surname] markers are
        ' inserted by the toolbar buttons instead.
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


        'the check for number of character entered does not currently work for URL but does work if plain text is entered but no limit to number of SMS/Txt that can be sent at this stage.
        If Len(Trim(Sms_Text.Text)) > 765 Then
            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", MsgBoxStyle.Information, pc)
        End If
    End Sub

    Sub Work_Out_Txt_Costs()
        Dim Temp_Text As String
        Dim Available_Characters As Integer
        Dim Is_4 As Integer
        Dim Cost_per_Sms As Single
        Dim People_Sms_Send As Single
        Try
            Temp_Text = Trim(Sms_Text.Text)

            ' The heading text records whether estimate mode is on. Any name or roster marker
            ' makes the counts estimates, because the real length depends on each recipient.
            If Label_Label_Characters.Text = "Characters :" Then
                'then check to see if a [Given] or [Surname] tag has been entered when need to estimate the characters

                If InStr(Temp_Text, "[Given]") > 0 Or InStr(Temp_Text, "[Surname]") > 0 Or InStr(Temp_Text, "<Family Name>") > 0 Or InStr(Temp_Text, "<Roster>") > 0 Then
                    'then some names have been entered and therefor characters will be an estimate
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                    Label_label_cost.Text = "Estimate Cost:"
                Else

                End If
            Else
                If InStr(Temp_Text, "[Given]") = 0 And InStr(Temp_Text, "[Surname]") = 0 And InStr(Temp_Text, "<Family Name>") = 0 And InStr(Temp_Text, "<Roster>") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                    Label_label_cost.Text = "Cost :"

                End If
            End If

            Available_Characters = Len(Temp_Text)

            If Available_Characters = 0 Then
                label_Txt.Text = 0
                Label_Characters.Text = 0
            ElseIf Available_Characters < 161 Then
                label_Txt.Text = 1
                Label_Characters.Text = Available_Characters

            ElseIf Available_Characters > 153 And Available_Characters < 307 Then
                ' The bands give 1 text up to 160 characters, then 153 per extra text: 161-306 is
                ' 2, 307-459 is 3, 460-612 is 4 and 613-765 is 5. For example, 200 characters
                ' gives 2 texts. Above 765 the same 153 characters per extra text continues.
                label_Txt.Text = 2
                Label_Characters.Text = Available_Characters

            ElseIf Available_Characters > 306 And Available_Characters < 460 Then
                label_Txt.Text = 3
                Label_Characters.Text = Available_Characters
            ElseIf Available_Characters > 459 And Available_Characters < 613 Then
                label_Txt.Text = 4
                Label_Characters.Text = Available_Characters
            ElseIf Available_Characters > 612 And Available_Characters < 766 Then
                label_Txt.Text = 5
                Label_Characters.Text = Available_Characters
            Else
                label_Txt.Text = (Available_Characters - 1) \ 153 + 1
                Label_Characters.Text = Available_Characters
            End If

            'work out the amount of tagged contacts and the number of SMS that will be sent and the cost of sending 
            'lat as this issue is with the terribly long way I have to get the tag amount
60:
            label_Tagged_txt.Text = Tagged_amount
            ' Texts to send is texts per message times tagged recipients. For example, 2 texts for
            ' 20 tagged recipients gives 40. A contact with both a phone and a mobile tag counts
            ' twice.
            Label_people_txt_To_send.Text = Val(label_Txt.Text) * Tagged_amount

            ' Sms_Cost is measured as text. "0.055" is 5 characters and gets 3 decimals, while
            ' "0.05" gets 2. The same decimal count is used for the total cost below.
            If Len(Sms_Cost) > 4 Then
                'then need to display cost as $0.00 & 000
                Is_4 = 3
            Else
                'then need to display cost as $0.00
                Is_4 = 2
            End If

            Label_cost_per_txt.Text = FormatCurrency(Val(Sms_Cost), Is_4, , TriState.True, TriState.True)
            If Len(Label_cost_per_txt.Text) > 0 Then
                Cost_per_Sms = Val(Sms_Cost)
            Else
                Cost_per_Sms = 0
            End If


            People_Sms_Send = Cost_per_Sms * Val(Label_people_txt_To_send.Text)

            Label_people_cost.Text = FormatCurrency(People_Sms_Send, Is_4, , TriState.True, TriState.True)
            Try
                ' With 3 decimals, one trailing zero is trimmed. For example, cost 0.055 with 40
                ' texts formats as $2.200 and is shown as $2.20, while $0.055 is left unchanged.
                If Is_4 = 3 Then
                    'need to strip out any remaining 0's if only works if 3 digits
                    If Common_All.Right1(Label_cost_per_txt.Text, 1) = "0" Then
                        Label_cost_per_txt.Text = Common_All.Left1(Label_cost_per_txt.Text, Len(Label_cost_per_txt.Text) - 1)
                    End If
                    If Common_All.Right1(Label_people_cost.Text, 1) = "0" Then
                        Label_people_cost.Text = Common_All.Left1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)
                    End If
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception
            err("working out costs", ex)

        End Try

    End Sub


    Private Sub btn_Daylight_Click(sender As System.Object, e As System.EventArgs) Handles btn_Daylight.Click
        Try
            ' pass1 is seeded with the current setting and changed by the dialog. The file and
            ' global are only rewritten when the value differs.
            pass1 = Sms_Daylight_Saving

            Sms_Daylightsaving.ShowDialog()
            If Not Sms_Daylight_Saving = pass1 Then
                If File.Exists(path & "Daylight_Saving.dat") Then
                    File.Delete(path & "Daylight_Saving.dat")
                End If
                Dim objwriter As New System.IO.StreamWriter(path & "Daylight_Saving.dat")
                objwriter.WriteLine(pass1)
                objwriter.Close()
                objwriter.Dispose()
                Sms_Daylight_Saving = pass1
            End If
        Catch ex As Exception
            err("Daylight saving", ex)
        End Try
    End Sub

    Private Sub ToolStripButton_Account_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Account.Click
        focus_hidden.Focus()
        Try
            CursorBusy()
            System.Diagnostics.Process.Start("https://www.smsglobal.com/?aff=AFFILIATE_ID")
            CursorFree()
        Catch ex As Exception
            err("Smsglobal Account Creation", ex, "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (http://www.smsglobal.com)")

        End Try
    End Sub

    Private Sub Schedule_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Schedule.CheckedChanged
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

    Private Sub ToolStripButton_Help_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        focus_hidden.Focus()
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Contact_list_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Contact_list.CellContentClick
        Try
            If Contact_list.Rows.Count = 0 Then
                Exit Sub
            End If

            If Contact_list.CurrentCell.ColumnIndex = 0 Then
                'then a Phone Tag has been clicked on
                If Contact_list.CurrentRow.Index > -1 Then

                    ' A phone tag can only be set when the row has a phone number. Otherwise the
                    ' checkbox is forced back to False.
                    If Len(Contact_list(4, Contact_list.CurrentRow.Index).Value) > 0 Then
                        'then change the State of the tag from true to false and visa versa
                        If Contact_list(0, Contact_list.CurrentRow.Index).Value = False Then
                            'Then update to tag the contact
                            Contact_list(0, Contact_list.CurrentRow.Index).Value = True
                            ' This adjusts the running count directly. work_out_tag recounts from
                            ' the grids whenever lists, includes or edits change.
                            Tagged_amount = Tagged_amount + 1
                        Else
                            'then update to remove the tag from the contact
                            Contact_list(0, Contact_list.CurrentRow.Index).Value = False
                            Tagged_amount = Tagged_amount - 1
                        End If
                    Else
                        'then prevent the tag by not allowing a record
                        Contact_list(0, Contact_list.CurrentRow.Index).Value = False
                    End If
                End If
            End If
            If Contact_list.CurrentCell.ColumnIndex = 1 Then
                'then a Mobile Tag has been clicked on
                If Contact_list.CurrentRow.Index > -1 Then
                    ' A mobile tag needs a mobile number in column 5.
                    If Len(Contact_list(5, Contact_list.CurrentRow.Index).Value) > 0 Then
                        If Contact_list(1, Contact_list.CurrentRow.Index).Value = False Then
                            'Then update to tag the contact
                            Contact_list(1, Contact_list.CurrentRow.Index).Value = True
                            Tagged_amount = Tagged_amount + 1
                        Else
                            'then update to remove the tag from the contact
                            Contact_list(1, Contact_list.CurrentRow.Index).Value = False
                            Tagged_amount = Tagged_amount - 1
                        End If
                    Else
                        'then prevent the tag by not allowing a record
                        Contact_list(1, Contact_list.CurrentRow.Index).Value = False
                    End If
                End If
            End If

            Work_Out_Txt_Costs()
        Catch ex As Exception
            err("SMS Menu Contact Cell Clicked", ex)
        End Try
    End Sub
    Private Sub Contact_list_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Contact_list.CellEndEdit
        Try
            Dim rowIDX As Integer
            rowIDX = e.RowIndex
            ' This catches tags set through editing rather than a content click, reverts them and
            ' recounts.
            If Contact_list.Rows(rowIDX).Cells(0).Value = True And Len(Contact_list.Rows(rowIDX).Cells(4).Value) = 0 Then
                MsgBox("Unable to tag 'Phone Tag'" & Contact_list.Rows(rowIDX).Cells(2).Value & " " & Contact_list.Rows(rowIDX).Cells(3).Value & " as no phone number has been entered yet", MsgBoxStyle.Information, pc)
                Contact_list.Rows(rowIDX).Cells(0).Value = False
                'if either of the tags been proposed to be blocked then work out the tag amount anyway
                work_out_tag()
            End If
            If Contact_list.Rows(rowIDX).Cells(1).Value = True And Len(Contact_list.Rows(rowIDX).Cells(5).Value) = 0 Then
                MsgBox("Unable to tag 'Mobile Tag'" & Contact_list.Rows(rowIDX).Cells(2).Value & " " & Contact_list.Rows(rowIDX).Cells(3).Value & " as no mobile number has been entered yet", MsgBoxStyle.Information, pc)
                Contact_list.Rows(rowIDX).Cells(1).Value = False
                work_out_tag()
            End If
        Catch ex As Exception
            err("SMS Menu Contact Cell End Edit", ex)
        End Try
    End Sub
    Private Sub work_out_tag()
        'This sub counts the amount of tagged people/lists there are
        Dim tag_count As Integer
        Try
            tag_count = 0
            ' Grids that are excluded contribute nothing to the count. Phone and mobile tags on
            ' one contact are counted separately.
            If Include_Contacts.Checked = True Then
                'loop the contact list
                For i = 0 To Contact_list.Rows.Count - 1

                    If Contact_list.Rows(i).Cells(0).Value = True Then
                        tag_count = tag_count + 1
                    End If
                    If Contact_list.Rows(i).Cells(1).Value = True Then
                        tag_count = tag_count + 1
                    End If
                Next
            End If
            If Include_Lists.Checked = True Then
                For i = 0 To Group_List.Rows.Count - 1

                    If Group_List.Rows(i).Cells(0).Value = True Then
                        tag_count = tag_count + 1
                    End If
                Next
            End If
            Tagged_amount = tag_count
            Work_Out_Txt_Costs()
        Catch ex As Exception
            err("SMS Menu Work Out Tag", ex)
        End Try
    End Sub

    Private Sub ToolStripButton_Send_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Send.Click
        Focus_Object.Focus()
        Test_Email_Sms_Active = 0
        Create_Sms_Now()

    End Sub
    Private Sub Create_Sms_Now()
        Dim pass As Integer
        Dim new_message_has_been_entered As Integer
        Dim x As Integer
        Dim sms_date As String
        Dim sms_time As String
        Dim sms_day_light As String
        Dim sms_schedule As String

        Try

            focus_hidden.Focus()
            If Len(Trim(Sms_Name)) = 0 Then
                pass = MsgBox("You need to enter a SMS User Name in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Password)) = 0 Then
                pass = MsgBox("You need to enter a SMS Password in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            If Len(Trim(Return_Id.Text)) = 0 Then
                pass = MsgBox("You need to enter a return mobile number or text for the 'Return ID' before creating any SMS messages", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            If Len(Trim(Sms_Cost)) = 0 Then
                pass = MsgBox("You need to enter the cost amount per SMS sent in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            If Len(Trim(Sms_International_Area)) = 0 Then
                pass = MsgBox("You need to enter your international area code in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            ' The local area code is only required when Sms_Option is exactly "1".
            If Sms_Option = "1" Then
                'only if SMS been opening landline numbers memory
                If Len(Trim(Sms_Local_Area)) = 0 Then
                    pass = MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area before creating any SMS messages", MsgBoxStyle.Information, pc)
                    Exit Sub
                End If
            End If
            ' This label is only made visible after a successful balance check in setup_account,
            ' so sending is blocked until the gateway has answered.
            If connection_established.Visible = False Then
                pass = MsgBox("Unable to send any messages as the program is unable to connect Smsglobal. Please check that you have internet access and the correct Username & Password to connect with Smsglobal before continuing", MsgBoxStyle.Information, pc)
                Exit Sub
            End If

            ' A test send sets this flag to -1 and skips the recipient, empty-text and cost
            ' checks. The Send button resets it to 0 first so a real send always runs them.
            If Test_Email_Sms_Active = -1 Then
                'then do not run a test for the number of tagged SMS to send
            Else
                ' Check that users have been tagged to receive email/sms
                new_message_has_been_entered = 0
                If Include_Contacts.Checked = True Then
                    With Contact_list
                        For x = 0 To .RowCount - 1
                            If .Item(0, x).Value = True And Len(.Item(4, x).Value) > 0 Then
                                new_message_has_been_entered = -1
                                Exit For
                            ElseIf .Item(1, x).Value = True And Len(.Item(5, x).Value) > 0 Then
                                new_message_has_been_entered = -1
                                Exit For
                            End If
                        Next
                    End With
                End If
                'if Lists has been ticked then loop through those as well to check if contacts entered
                If Include_Lists.Checked = True Then
                    If new_message_has_been_entered = 0 Then
                        'then do no bother looking if new messages has already been found so there is no need to check the Sms_Cost
                        With Group_List
                            For x = 0 To .RowCount - 1
                                If .Item(0, x).Value = True Then
                                    new_message_has_been_entered = -1
                                    Exit For
                                End If
                            Next
                        End With
                    End If
                End If
                If new_message_has_been_entered = 0 Then
                    MsgBox("Currently nobody has been selected to receive any SMS messages.", MsgBoxStyle.Information, pc)
                    Exit Sub
                End If
                If Len(Trim(Sms_Text.Text)) = 0 Then
                    MsgBox("Currently no SMS messages have been entered to send", MsgBoxStyle.Information, pc)
                    Sms_Text.Focus()
                    Exit Sub
                End If
                If Schedule.Checked = True Then
                    MsgBox("You have chosen the 'Scheduled' option, once these messages have be sent you will be charged for the messages at the scheduled time when they leave Smsglobal servers." & Carriage_R_D _
                           & "Please make sure you keep sufficient funds in your Smsglobal account to cover the cost at the scheduled time.", MsgBoxStyle.Information, pc)
                End If
                pass = MsgBox("Total Cost for sending tagged messages is " & Label_people_cost.Text & Carriage_R_D & "Do you wish to send them now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, pc)
                ' 7 is the MsgBox result for No.
                If pass = 7 Then
                    'then they do not wish to commit to sending
                    Exit Sub

                Else
                    'check that there is enough funds in the account, if can not send warn, but let them go if thy do wish 
                    If CSng(Right1(Label_people_cost.Text, Len(Label_people_cost.Text) - 1)) > Sms_Credit_Available Then
                        pass = MsgBox("Unable to send these SMS messages as you do not have sufficient funds in your SMS account with Smsglobal to send these messages." & Carriage_R_D & "Are you sure that you wish to continue with sending these messages?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, pc)
                        If pass = DialogResult.No Then
                            Exit Sub
                        End If

                    End If
                End If
            End If
120:
            sms_date = ""
            sms_time = ""
            sms_day_light = ""
            sms_schedule = ""
            ' The schedule strings start empty and are filled by test_schedule_time from the
            ' checkbox and pickers.
            test_schedule_time(Sms_Daylight_Saving, Schedule, Schedule_Pick_Date, Schedule_Pick_Time, sms_date, sms_time, sms_day_light, sms_schedule)
            ' Sms_Send reads the return ID, schedule date and message text from these shared
            ' values, so they must be set before the dialog opens.
            PassB = Trim(Return_Id.Text)
            PassD = sms_date
            Sms_Message_Memory = Trim(Sms_Text.Text)
            Dim send_form As New Sms_Send()
            send_form.ShowDialog(Me)
            ' After a connection failure the flag is cleared so the next send starts clean, and no
            ' success message or balance polling follows.
            If Sms_Failed_No_Connection = True Then
                Sms_Failed_No_Connection = 0
                Exit Sub
            End If
            If sms_error_created = 0 Then
                MsgBox("SMS messages have been sent", MsgBoxStyle.Information, pc)
            Else
                MsgBox("All those SMS messages without an error have been sent", MsgBoxStyle.Information, pc)
            End If
            ' The balance is only polled after an immediate send. Scheduled messages are charged
            ' later, when they leave the gateway.
            If Schedule.Checked = False Then
                timer_count = 0
                Timer1.Enabled = True
            End If
            '- activate a timer that will allow the system to be updated to the current account balance after a certain amount of time to allow the system
            ' to post back the current balance if the SMS was just directly sent and the same as the number of Txt that were sent 
        Catch ex As Exception
            err("SMS send", ex)
        End Try
    End Sub

    Private Sub ToolStripButton_History_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_History.Click
        focus_hidden.Focus()
        Sms_History.ShowDialog()
    End Sub

    Private Sub ToolStripButton_test_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_test.Click
        Try
            focus_hidden.Focus()
            If Len(Sms_Text.Text) = 0 Then
                MsgBox("Please enter in a sms message to send first", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            PassA = Sms_Return_Mobile
            Sms_Test.ShowDialog()
            If pass1 = -1 Then
                'then send a direct SMS test
                Test_Email_Sms_Active = -1
                Create_Sms_Now()

            End If

        Catch ex As Exception
            err("SMS Menu Test SMS", ex)

        End Try
    End Sub

    Private Sub Contact_list_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles Contact_list.CurrentCellChanged

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim number_of_sms As Integer
        Dim addition_error As String
        Dim new_sms_amount As Single
        Try
            timer_count = timer_count + 1
            number_of_sms = 0
            addition_error = ""
            ' number_of_sms, addition_error and new_sms_amount are read back after this call.
            ' addition_error holds the balance text that is displayed.
            Sms_Common.SMS_Find_Balance(number_of_sms, addition_error, new_sms_amount, Sms_Name, Sms_Password, Sms_International_Area, Sms_Cost)
            ' A lower balance than the stored credit means the charge for the last send has
            ' posted. Polling stops at the first drop.
            If new_sms_amount < Sms_Credit_Available Then
                'then change the currently displayed amounts on this screen plus on the main menu
                Sms_Credit_Available = new_sms_amount
                Label_Available_Credit.Text = addition_error
                Label_Txt_available.Text = number_of_sms
                Timer1.Enabled = False
                MsgBox("The SMS account has just been update with a new account balance of " & addition_error & " since sending the last messages", MsgBoxStyle.Information, pc)
            End If
            ' With the 2000 ms interval, 30 ticks stops polling after about a minute, even if the
            ' balance never changed.
            If timer_count = 30 Then
                Timer1.Enabled = False
            End If
        Catch ex As Exception
            err("SMS Timer getting new balance", ex)
        End Try
    End Sub

    Private Sub Group_List_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Group_List.CellContentClick
        Try
            If Group_List.Rows.Count = 0 Then
                Exit Sub
            End If

            If Group_List.CurrentCell.ColumnIndex = 0 Then
                'then a Phone Tag has been clicked on
                If Group_List.CurrentRow.Index > -1 Then

                    ' A list row can only be tagged when its number column 4 is non-empty.
                    If Len(Group_List(4, Group_List.CurrentRow.Index).Value) > 0 Then
                        'then change the State of the tag from true to false and visa versa
                        If Group_List(0, Group_List.CurrentRow.Index).Value = False Then
                            'Then update to tag the contact
                            Group_List(0, Group_List.CurrentRow.Index).Value = True
                            Tagged_amount = Tagged_amount + 1
                        Else
                            'then update to remove the tag from the contact
                            Group_List(0, Group_List.CurrentRow.Index).Value = False
                            Tagged_amount = Tagged_amount - 1
                        End If
                    Else
                        'then prevent the tag by not allowing a record
                        Group_List(0, Group_List.CurrentRow.Index).Value = False
                    End If
                End If
            End If

            Work_Out_Txt_Costs()
        Catch ex As Exception
            err("SMS Menu List Cell Clicked", ex)
        End Try
    End Sub

    Private Sub Group_List_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Group_List.CellEndEdit
        'does nothing currently as only one column can be edited
    End Sub


    Private Sub Include_Lists_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Include_Lists.CheckedChanged
        If Include_Lists.Checked = True Then
            Group_List.Enabled = True
        Else
            Group_List.Enabled = False
        End If
        ' Disabling an included grid removes its tags from the totals through the recount.
        turn_user_grid_on_off(Group_List)
        work_out_tag()
    End Sub
    Private Sub Include_Contacts_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Include_Contacts.CheckedChanged
        If Include_Contacts.Checked = True Then
            Contact_list.Enabled = True
        Else
            Contact_list.Enabled = False
        End If
        turn_user_grid_on_off(Contact_list)
        work_out_tag()
    End Sub

    Private Sub Label_Label_Characters_Click(sender As System.Object, e As System.EventArgs) Handles Label_Label_Characters.Click

    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        ' Errors are ignored so the marker is still inserted when the list has no current row.
        On Error Resume Next
        If Group_List.CurrentRow.Index > -1 Then

            ' Column 5 is the hidden family flag. Family rows have no given name to fill the
            ' marker.
            If Group_List.Item(5, Group_List.CurrentRow.Index).Value = True Then
                'then it is a family name so warn user that the salutation will not be able to load if the family name does not have a salutation/display name entered
                If family_display = 0 Then
                    family_display = -1
                    MsgBox("Currently you have a family list loaded which means no given name is available for the 'Given' name object, when creating the emails this object will be left blank for those families", MsgBoxStyle.Information, pc)
                End If
            End If
        End If

        Sms_Text.Selection.Text = "[Given]"
        Sms_Text.Focus()

    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Sms_Text.Selection.Text = "[Surname]"
        Sms_Text.Focus()
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        If MsgBox("Please confirm that you wish to clear this SMS message", MsgBoxStyle.Question + MsgBoxStyle.YesNo, pc) = MsgBoxResult.Yes Then
            Sms_Text.Text = ""
            Sms_Text.Focus()

        End If
    End Sub

    Private Sub Speller_Switch_Click(sender As System.Object, e As System.EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Sms_Text, Speller_Switch, 1)

    End Sub

    Private Sub ToolStripDropDownButton2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem2_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()

    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Sms_Text)

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Available_list_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Available_list.SelectedIndexChanged
        'then load in the lists that the contacts exist in
        On Error Resume Next
        If Available_list.SelectedIndex > -1 Then
            ' Resetting this means the family warning from the Given button appears once for each
            ' list loaded.
            family_display = 0 'this is so that the user is only reminded once that a sub names is been entered
            Group_List.Rows.Clear()
            Dim fileName As String = lists_path & ComboItemD9(Available_list, Available_list.SelectedIndex)
            Dim total_record As Integer
            ' Each list is a random-access file of fixed-length Com_Send records. File number 1
            ' must be closed before this handler runs again.
            FileOpen(1, fileName, OpenMode.Random, OpenAccess.Read, , Len(Com_Send))
            ' Record count is file length over record length. For example, 1200 bytes with
            ' 120-byte records gives 10 records, read from record 1.
            total_record = LOF(1) / Len(Com_Send)
            Dim Mytag As Integer
            Dim MyFamily As Integer
            Dim _type As String
            Dim _Name As String
            Dim _surname As String

            Dim _data As String

            For j = 1 To total_record

                FileGet(1, Com_Send, j)


                Mytag = Com_Send.tag
                MyFamily = Com_Send.family_group
                _type = Trim(Com_Send.E_type)
                _Name = Trim(Com_Send.E_Name)
                _surname = Trim(Com_Send.E_Surname)
                _data = Trim(Com_Send.E_Data)

                ' A name that starts with a NUL character is treated as empty.
                If Asc(_Name) = 0 Then
                    _Name = ""
                End If
                ' Family rows get a " Family" suffix, and the flag goes into the hidden "mode"
                ' column 5. The Given button reads that column.
                If MyFamily = True Then
                    _surname = _surname & " Family"
                End If

                ' Column order must match the grid: Tag, Surname, Given, Type, Phone, mode.
                Group_List.Rows.Add(Mytag, _surname, _Name, _type, _data, MyFamily)

            Next j
            FileClose(1)
            work_out_tag()

        End If
    End Sub

    Private Sub Return_Id_TextChanged(sender As Object, e As System.EventArgs) Handles Return_Id.TextChanged

    End Sub

    Private Sub Tool_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_Record.Click
        'check if sms message has already got a name, if so saves using that name no need to ask, just need to check if from allready existing call
        ' on existing file rather than new sms text
        pass1 = 0
        Dim automatic_save As Integer
        automatic_save = 0
        ' Once a draft has a name, Save writes to it silently. Only Save As asks again.
        If Len(saved_name) > 0 Then
            automatic_save = True
        Else

        End If
        If automatic_save = 0 Then
Loop_record:

            Sms_Save.ShowDialog()

            ' The save dialog sets pass1 to True on cancel.
            If pass1 = True Then
                Exit Sub
            End If

            If File.Exists(Sms_Path & PassA & ".Src") Then
                ' Yes asks for another name. No overwrites the existing draft.
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, pc) = MsgBoxResult.Yes Then
                    GoTo Loop_record
                End If
            End If
        Else

            PassA = saved_name
        End If
        save_SMS()
    End Sub

    Private Sub Tool_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_As.Click
Loop_record:
        Sms_Save.ShowDialog()

        If pass1 = True Then
            Exit Sub
        End If

        If File.Exists(Sms_Path & PassA & ".Src") Then
            If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, pc) = MsgBoxResult.Yes Then
                GoTo Loop_record
            End If
        End If

        save_SMS()
    End Sub
    Private Sub save_SMS()
        Dim file_path As String
        Dim Fs As StreamWriter

        Try
            ' The old file is removed first so the new text fully replaces it.
            If File.Exists(Sms_Path & PassA & ".Src") Then

                Kill(Sms_Path & PassA & ".Src")
            End If

            file_path = Sms_Path & PassA & ".Src"
            Fs = New StreamWriter(file_path)
            Fs.Write(Trim(Sms_Text.Text))
            Fs.Close()
            Fs.Dispose()

            ' Later plain Saves go to this name.
            saved_name = PassA

        Catch ex As Exception
            err("Save SMS", ex)

        End Try
    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        ' Cut uses CanCopy, so both are enabled only when there is a selection.
        Context_Cut.Enabled = Sms_Text.CanCopy
        Context_Copy.Enabled = Sms_Text.CanCopy
        Context_Paste.Enabled = Sms_Text.CanPaste

        Context_Undo.Enabled = Sms_Text.CanUndo
        Context_Redo.Enabled = Sms_Text.CanRedo

        If Len(Sms_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If

        Context_Undo.Text = "Undo " + Sms_Text.UndoActionName
        Context_Redo.Text = "Redo " + Sms_Text.RedoActionName


    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As System.EventArgs) Handles Context_Cut.Click
        Sms_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As System.EventArgs) Handles Context_Copy.Click

        Sms_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As System.EventArgs) Handles Context_Paste.Click
        Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As System.EventArgs) Handles Context_Undo.Click
        Sms_Text.Undo()
    End Sub


    Private Sub Context_Redo_Click(sender As Object, e As System.EventArgs) Handles Context_Redo.Click
        Sms_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As Object, e As System.EventArgs) Handles Context_Search.Click
        Sms_Text.Find()
    End Sub

End Class
