''' <summary>
''' Loads the people or families chosen in one of several source screens into a DataTable of phone
''' numbers for an SMS send, showing progress while it works, and hands the table on through
''' Global_Table. The Shown handler does all the work. It picks the source from Sms_Mode and picks
''' per-person or per-family rows from pass1. For each entry it calls find_Individual_Phone,
''' find_family_Phone or find_forced_phone, which append one row each. In modes 5 and 7 with
''' birthdate loading on, Check_SMS_Birthdate first decides whether a person is kept and fills the
''' schedule columns. The fields forced_list, forced_person, No_sms_Name and no_data_active carry
''' per-entry state from the loop into those helpers.
''' </summary>
Public Class Sms_Load_Progress

    ''' <summary>
    ''' 0 builds one row per person with 15 columns; any other value builds one row per family with
    ''' 8 columns. It is copied from pass1 when the form is shown.
    ''' </summary>
    Dim family_group As Integer
    ''' <summary>
    ''' Result rows are appended by the three phone finders. Their Rows.Add argument lists must
    ''' match the columns created in Shown for the current mode, in order.
    ''' </summary>
    Dim Table As New DataTable
    ''' <summary>
    ''' Code for which single number to use for an entry taken from Global_listbox: 1, 3 and 4 are
    ''' read from the person's row; 2, 5 and 6 are read from a family member found by position. 0
    ''' means no fixed number, so the checklist search is used.
    ''' </summary>
    Dim forced_list As Integer
    ''' <summary>
    ''' Zero-based position of the family member used with forced_list 2, 5 or 6; the lookup adds 1
    ''' before matching Position1.
    ''' </summary>
    Dim forced_person As Integer
    ''' <summary>
    ''' Tested after the loop with Email_Mode 7 to decide whether the not-loaded viewer is shown.
    ''' The finders set it to -1 when they list an entry there.
    ''' </summary>
    Dim no_data_active As Integer = -1
    ''' <summary>
    ''' Name added to the not-loaded viewer. It is assigned only for Sms_Mode 7, so in other modes
    ''' it holds the last value set, or Nothing.
    ''' </summary>
    Dim No_sms_Name As String
    Private Sub Main_Menu_Group_Email_Load_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Private Sub Main_Menu_Group_Email_Load_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Sets the scaling mode before the designer creates the controls, then applies the rescale
    ''' once they exist.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Runs the whole load as soon as the form is first displayed, so the progress bar is visible
    ''' while rows are built. Every exit path calls Close, and FormClosing then disposes the form.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_Load_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            Dim lcount As Integer
            Dim Pos_family As Integer
            Dim Temp_pos_surname3 As Integer
            Dim total As Integer
            Dim time As Integer
            Dim pass As Integer
            ' pass2 counts the rows added with Send set to True. The finders increment it, so it
            ' must start at zero here.
            pass2 = 0
            ' pass1 is read once here. It is set to 2 later, before the not-loaded viewer opens.
            family_group = pass1
            ' The two column layouts must match the argument lists in the finders: 15 values per
            ' person row, 8 per family row.
            If family_group = 0 Then
                Table.Columns.Add("Send", GetType(Boolean))
                Table.Columns.Add("Type", GetType(String))
                Table.Columns.Add("Surname", GetType(String))
                Table.Columns.Add("Given", GetType(String))
                Table.Columns.Add("Phone Number", GetType(String))
                Table.Columns.Add("Family ID", GetType(String))
                Table.Columns.Add("Person ID", GetType(String))
                Table.Columns.Add("Forced List", GetType(String))
                Table.Columns.Add("Forced Person", GetType(String))
                Table.Columns.Add("Birth Date", GetType(String))
                Table.Columns.Add("Age", GetType(String))
                Table.Columns.Add("ScheduleDateTime", GetType(String))
                Table.Columns.Add("ScheduleDate", GetType(String))
                Table.Columns.Add("ScheduleTime", GetType(String))
                Table.Columns.Add("Scheduledate_time_display", GetType(String))
            Else
                Table.Columns.Add("Send", GetType(Boolean))
                Table.Columns.Add("Type", GetType(String))
                Table.Columns.Add("Family", GetType(String))
                Table.Columns.Add("Phone Number", GetType(String))
                Table.Columns.Add("Family ID", GetType(String))
                Table.Columns.Add("Person ID", GetType(String))
                Table.Columns.Add("Forced List", GetType(String))
                Table.Columns.Add("Forced Person", GetType(String))

            End If
            ' Start time from Timer. The wait loop after the rows are built holds the form open
            ' until Timer passes this value.
            time = timer()

            time = time + 0.2
            ' Each mode counts a different source control or table. A mode not listed here leaves
            ' total at 0, which goes to the "no people" message below.
            Select Case Sms_Mode
                Case Is = 1
                    total = MainMenu.Group_people.Items.Count
                Case Is = 2
                    total = Group_Display.Group_people.Items.Count
                Case Is = 4
                    total = Global_listbox.Items.Count
                Case Is = 5
                    total = Master_Table.Rows.Count
                Case Is = 7
                    total = Email_Sms_Master_Table.Rows.Count
                Case Is = 8
                    total = Dashboard_People.Group_people.Items.Count
                Case Is = 9
                    total = Dashboard_People_Roll.Group_people.Items.Count
                Case Is = 10
                    total = Datagridview_Global.Rows.Count
            End Select
            ' An empty source closes the form before any query is opened or any row is built.
            If total < 1 Then
                MsgBox("There are no people to load", vbInformation, Pc)
                Close() ' FormClosing disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
                Exit Sub
            End If
            CursorBusy()
            Dim sms_birthdate_year_find As String = ""
            Dim SMS_Age_find As Integer = 0
            Dim Schedule_Send As String = ""
            Dim ScheduleDate As String = ""
            Dim ScheduleTime As String = ""
            Dim Schedule_Display As String = ""
            ' The finders look up their rows through this query, so it must be opened before the
            ' loop starts.
            OpenSV("Qry_Sms_Main_Menu_Group")
            ' Check_SMS_Birthdate looks up rows through LRow2, and every call to it is gated by
            ' this same flag. The personal-details query is therefore opened only when those calls
            ' can happen.
            If SMS_Birthdate_Load = -1 Then
                OpenSV2("SELECT * FROM [Tbl_Personal_details] ;")

            End If

            ' lcount runs from 0 to total - 1, so the bar reaches Maximum - 1 in the loop. It is
            ' filled to Maximum only when the not-loaded viewer is about to open.
            ProgressBar1.Maximum = total
            For lcount = 0 To total - 1
                ProgressBar1.Value = lcount
                ' Lets the bar repaint and keeps the window responsive during a long load, since
                ' the loop runs on the UI thread.
                Application.DoEvents()
                If family_group = 0 Then
                    Select Case Sms_Mode
                        Case Is = 1
                            ' For list sources, column 2 of each item is used as the person ID
                            ' passed to find_Individual_Phone.
                            Pos_family = ListItemD2(MainMenu.Group_people, 2, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 2
                            Pos_family = ListItemD2(Group_Display.Group_people, 2, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 4
                            ' Global_listbox items carry four columns: surname ID, person ID,
                            ' forced number code and forced member position. All four are read so
                            ' a forced entry can bypass the checklist search.
                            Temp_pos_surname3 = ListItemD4(Global_listbox, 1, lcount)
                            Pos_family = ListItemD4(Global_listbox, 2, lcount)
                            forced_list = ListItemD4(Global_listbox, 3, lcount)
                            forced_person = ListItemD4(Global_listbox, 4, lcount)
                        Case Is = 5
                            ' Master_Table rows give the person ID directly. With birthdate
                            ' loading on, a person whose birthdate check returns -1 is skipped and
                            ' gets no row.
                            Pos_family = Master_Table.Rows(lcount).Item("Person_id")
                            forced_list = 0
                            forced_person = 0
                            ' Only modes 5 and 7 run the birthdate filter. In every other mode the
                            ' birthdate and schedule values passed to find_Individual_Phone stay
                            ' empty strings and 0.
                            If SMS_Birthdate_Load = -1 Then
                                If Check_SMS_Birthdate(Pos_family, sms_birthdate_year_find, SMS_Age_find, Schedule_Send, ScheduleDate, ScheduleTime, Schedule_Display) = -1 Then
                                    GoTo Next_Indiv
                                End If
                            End If
                        Case Is = 7
                            ' Keeps a display name for this person in case no number is found and
                            ' the not-loaded list is in use.
                            No_sms_Name = Email_Sms_Master_Table.Rows(lcount).Item("surname") & " " & Email_Sms_Master_Table.Rows(lcount).Item("Given")
                            Pos_family = Email_Sms_Master_Table.Rows(lcount).Item("Person_id")
                            forced_list = 0
                            forced_person = 0
                            If SMS_Birthdate_Load = -1 Then
                                If Check_SMS_Birthdate(Pos_family, sms_birthdate_year_find, SMS_Age_find, Schedule_Send, ScheduleDate, ScheduleTime, Schedule_Display) = -1 Then
                                    GoTo Next_Indiv
                                End If
                            End If
                        Case Is = 8
                            Pos_family = ListItemD2(Dashboard_People.Group_people, 2, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 9
                            Pos_family = ListItemD2(Dashboard_People_Roll.Group_people, 2, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 10
                            ' Cell index 3 of the global grid row holds the person ID in
                            ' per-person mode.
                            Pos_family = Datagridview_Global.Rows(lcount).Cells(3).Value
                            forced_list = 0
                            forced_person = 0


                    End Select

                    ' forced_list stays 0 in every mode except 4. That means the forced path is
                    ' only taken for Global_listbox entries with a nonzero code.
                    If forced_list = 0 Then
                        find_Individual_Phone(Pos_family, sms_birthdate_year_find, SMS_Age_find, Schedule_Send, ScheduleDate, ScheduleTime, Schedule_Display)
                    Else
                        ' Arguments are surname ID then person ID, matching find_forced_phone's
                        ' parameter order.
                        find_forced_phone(Temp_pos_surname3, Pos_family)
                    End If
                Else ' group by family the driven family does all the looping
                    ' Family label written into the Family column. In list modes it is the item
                    ' description; in table modes " Family" is appended to the surname.
                    Dim Short_Family As String = ""

                    Select Case Sms_Mode
                        Case Is = 1
                            Temp_pos_surname3 = ListItemD(MainMenu.Group_people, lcount)
                            Short_Family = ListDesc(MainMenu.Group_people, lcount)
                        Case Is = 2
                            Temp_pos_surname3 = ListItemD(Group_Display.Group_people, lcount)
                            Short_Family = ListDesc(Group_Display.Group_people, lcount)
                        Case Is = 4
                            ' Mode 4 reads the same four columns as in per-person mode, so forced
                            ' entries also work when grouping by family.
                            Short_Family = ListDesc(Global_listbox, lcount) & " Family"

                            Temp_pos_surname3 = ListItemD4(Global_listbox, 1, lcount)
                            Pos_family = ListItemD4(Global_listbox, 2, lcount)
                            forced_list = ListItemD4(Global_listbox, 3, lcount)
                            forced_person = ListItemD4(Global_listbox, 4, lcount)
                        Case Is = 5
                            Temp_pos_surname3 = Master_Table.Rows(lcount).Item("Surname_id")
                            Short_Family = Master_Table.Rows(lcount).Item("Surname") & " Family"
                            forced_list = 0
                            forced_person = 0
                        Case Is = 7
                            No_sms_Name = Email_Sms_Master_Table.Rows(lcount).Item("Surname") & " Family"
                            Temp_pos_surname3 = Email_Sms_Master_Table.Rows(lcount).Item("Surname_id")
                            Short_Family = Email_Sms_Master_Table.Rows(lcount).Item("Surname") & " Family"
                            forced_list = 0
                            forced_person = 0

                        Case Is = 8
                            Temp_pos_surname3 = ListItemD(Dashboard_People.Group_people, lcount)
                            Short_Family = ListDesc(Dashboard_People.Group_people, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 9
                            Temp_pos_surname3 = ListItemD(Dashboard_People_Roll.Group_people, lcount)
                            Short_Family = ListDesc(Dashboard_People_Roll.Group_people, lcount)
                            forced_list = 0
                            forced_person = 0
                        Case Is = 10
                            ' In family mode the global grid supplies the surname ID in cell 2 and
                            ' the family label in cell 4.
                            Temp_pos_surname3 = Datagridview_Global.Rows(lcount).Cells(2).Value
                            Short_Family = Datagridview_Global.Rows(lcount).Cells(4).Value
                            forced_list = 0
                            forced_person = 0
                    End Select

                    ' pass holds the previous entry's surname ID, so adjacent entries of one
                    ' family produce a single row. For example, IDs 12, 12, 15 load families 12
                    ' and 15 once each, but 12, 15, 12 loads family 12 twice. pass starts at 0, so
                    ' a first entry with surname ID 0 is skipped.
                    If Temp_pos_surname3 <> pass Then

                        If forced_list = 0 Then
                            find_family_Phone(Temp_pos_surname3, Short_Family)
                        Else
                            find_forced_phone(Temp_pos_surname3, Pos_family)
                        End If
                    End If
                    ' Updated for every entry, including skipped repeats, so the comparison is
                    ' always with the entry just before.
                    pass = Temp_pos_surname3

                End If




' Target of the GoTo used when the birthdate filter rejects a person, so that person gets no row
' and the loop moves on.
Next_Indiv:
120:
            Next
            ' Publishes the finished table for the screen that opened this form.
            Global_Table = Table

            ' Keeps the form up until Timer passes the stored start value, with DoEvents and 10 ms
            ' sleeps so the UI stays live. Timer counts seconds since midnight. The second
            ' condition ends the loop if Timer falls more than two seconds below the target, as
            ' after a reset at midnight.
            Do While time >= timer() And timer() >= time - 2
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            Loop


            CursorFree()

            ' In Email_Mode 7 the not-loaded viewer lists entries for which no number was found.
            ' pass1 is set to 2 before it opens so the viewer can read that value.
            If Email_Mode = 7 Then
                If no_data_active = -1 Then
                    ProgressBar1.Style = ProgressBarStyle.Blocks
                    ProgressBar1.Value = ProgressBar1.Maximum
                    pass1 = 2
                    Viewer_People_Not_Loaded.ShowDialog()
                End If
            End If
            Close() ' FormClosing disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
        Catch ex As Exception

            ' Any exception during the load is reported through Error_Control and the form is
            ' closed. Rows added before the failure are not published, because Global_Table is
            ' assigned only after the loop.
            Dim cap As String = ""
            Error_Control.err("SMS load progress shown event", ex, cap, 0)
            Close() ' FormClosing disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
        End Try

    End Sub
    ''' <summary>
    ''' Decides whether a person is loaded in a birthday send: it returns -1 to skip and 0 to keep.
    ''' When kept, it fills the ByRef birthdate, age and schedule values later written into the
    ''' person's row. SMS_Birthdate_find and SMS_Age_find are reset at the start. The schedule
    ''' outputs are only written on success, but a skip means they are never used.
    ''' </summary>
    Function Check_SMS_Birthdate(ByVal Pos_indvidual As Integer, ByRef SMS_Birthdate_find As String, ByRef SMS_Age_find As Integer, ByRef Schedule_Send As String, ByRef ScheduleDate As String, ByRef ScheduleTime As String, ByRef Schedule_Display As String) As Integer
        Check_SMS_Birthdate = 0
        Dim actual As Integer = 0

        SMS_Birthdate_find = ""
        SMS_Age_find = 0


        ' Looks up the person by ID through LRow2, which reads the personal-details query opened
        ' in Shown.
        Dim Data_Row As Object = LRow2("person_ID=" & Pos_indvidual)

        actual = -1


        ' A person with no birthdate text is always skipped, so nobody without a birthdate reaches
        ' the schedule step.
        SMS_Birthdate_find = Srow(Data_Row, "birthdate")
        If Len(SMS_Birthdate_find) > 0 Then
            ' Stores one more than Workout_Age's result. For example, if Workout_Age gives 29, the
            ' age column shows 30, and that is also the value checked against the range below.
            SMS_Age_find = Workout_Age(SMS_Birthdate_find, Now) + 1
        Else
            Return -1
        End If


        If actual = 0 Then Return -1
        ' The age filter applies only when both bounds are set (above -1), and both ends are
        ' inclusive. With From 30 and To 40, ages 30 and 40 are kept and 41 is skipped.
        If Sort_Age_From > -1 And Sort_Age_To > -1 Then
            If Not (SMS_Age_find <= Sort_Age_To And SMS_Age_find >= Sort_Age_From) Then Return -1
        End If

        ' When this option is on, a person whose stored Sms_birthdate_year equals
        ' Sms_Birthday_Year_Ignore is skipped.
        If SMS_Birthdate_Do_Not_load = -1 Then
            Dim Sms_birthdate_year As Integer = Srow(Data_Row, "Sms_birthdate_year")

            If Sms_Birthday_Year_Ignore = Sms_birthdate_year Then
                Return -1
            End If
        End If

        ' The year text that replaces the birth year in the schedule date.
        Dim year_now As String = Format(Now, "yyyy")


        Dim Schedule_date_time As Date
        ' Drops the last four characters of the birthdate and appends this year's four digits and
        ' the picked time, so the birthdate must end in a four-digit year. Assigning the text to a
        ' Date parses it in the current culture. Text that does not parse, such as a leap day in a
        ' non-leap year, skips this person only.
        If Not Date.TryParse(Left1(SMS_Birthdate_find, Len(SMS_Birthdate_find) - 4) & year_now & " " & Sms_Birthdate.Schedule_Pick_Time.Value.ToShortTimeString, Schedule_date_time) Then Return -1

        Dim Utc_Date As Date
        ' The scheduled local time is moved to UTC before the fixed offset below is added.
        Utc_Date = Schedule_date_time.ToUniversalTime

        Dim tz As System.TimeZone = System.TimeZone.CurrentTimeZone
        ' Daylight saving is tested for the current moment, not for the scheduled date, so it adds
        ' 1 hour whenever the machine is in daylight time at load.
        Dim IsDayLightSavingsTime As Boolean = tz.IsDaylightSavingTime(Now())

        Dim isDst As Integer
        If IsDayLightSavingsTime = True Then
            isDst = 1
        Else
            isDst = 0
        End If

        Dim dtPlus10 As Date

        ' Adds 10 hours plus 1 during daylight time plus sms_birthdate_daylight_saving. For
        ' example, a UTC time of 22:00 with no daylight time and an extra offset of 0 becomes
        ' 08:00 on the next day. Utc_Date passes through a string and back in the current culture
        ' before the hours are added.
        dtPlus10 = Date.Parse(Utc_Date).AddHours(10 + isDst + sms_birthdate_daylight_saving)

        ' Fixed year-month-day 24-hour text, independent of culture, used as the send time value.
        Schedule_Send = dtPlus10.ToString("yyyy-MM-dd HH:mm:ss")
        ' Percent-encodes the space and colons, so a time part of " 08:00:00" becomes
        ' "%2008%3A00%3A00".
        Schedule_Send = Replace(Schedule_Send, " ", "%20")
        Schedule_Send = Replace(Schedule_Send, ":", "%3A")

        ' Same shifted moment, formatted by Convert_Short_Date_Time for the schedule display
        ' column.
        Schedule_Display = Convert_Short_Date_Time(dtPlus10)
        ' Stores the unshifted local schedule as text in the current culture. The send and display
        ' values above carry the shifted time.
        ScheduleDate = Schedule_date_time
        ScheduleTime = Sms_Birthdate.Schedule_Pick_Time.Value
        ' When the last four characters are 1800, the last four characters of the birthdate are
        ' shown as XXXX.
        If Right1(SMS_Birthdate_find, 4) = "1800" Then SMS_Birthdate_find = Left1(SMS_Birthdate_find, Len(SMS_Birthdate_find) - 4) & "XXXX"
        ' Zero marks the person as kept. It is the only success path.
        Check_SMS_Birthdate = 0


    End Function

    ''' <summary>
    ''' Adds one row for a Global_listbox entry whose number is fixed by forced_list instead of
    ''' searched through the checklist. In the Shown loop the first argument is the item's surname
    ''' ID and the second its person ID.
    ''' </summary>
    Sub find_forced_phone(ByVal Pos_family As Integer, ByVal Pos_indvidual As Integer)

        Try
            Dim temp_type As String = ""
            Dim temp_value As String = ""


            Dim Temp_Surname As String
            Dim Temp_Surname_id As Integer
            Dim temp_1 As String = ""
            temp_type = ""
            Dim Data_Row As Object


            ' Codes 1, 3 and 4 read a family number stored on the person's own row.
            If forced_list = 1 Or forced_list = 3 Or forced_list = 4 Then
                Data_Row = LRow("person_ID=" & Pos_indvidual)
                If forced_list = 1 Then
                    temp_value = Srow(Data_Row, "Family_mobile")
                    temp_type = "Family Mobile"
                End If
                If forced_list = 3 Then
                    temp_value = Srow(Data_Row, "Phone")
                    temp_type = "Family Phone"
                End If
                If forced_list = 4 Then
                    temp_value = Srow(Data_Row, "Family_fax")
                    temp_type = "Family Fax"
                End If

            End If


            ' Codes 2, 5 and 6 read a personal or business number from the family member at
            ' position forced_person + 1 under the given surname ID. For example, forced_person 0
            ' selects Position1 = 1.
            If forced_list = 2 Or forced_list = 5 Or forced_list = 6 Then
                ' A code outside 1-6 matches neither block, so temp_type stays empty and the entry
                ' is treated as having no number.
                Data_Row = LRow("surname_ID =" & Pos_family & " And " & "Position1" & "=" & forced_person + 1)
                If forced_list = 2 Then
                    temp_value = Srow(Data_Row, "mobile_phone")
                    temp_type = "Personal Mobile"
                End If

                If forced_list = 5 Then
                    temp_value = Srow(Data_Row, "Business_phone")
                    temp_type = "Business Phone"
                End If
                If forced_list = 6 Then
                    temp_value = Srow(Data_Row, "Business_fax")
                    temp_type = "Business Fax"
                End If

            End If

            ' The name fields always come from the person's own row, even when the number came
            ' from another family member.
            Data_Row = LRow("person_ID=" & Pos_indvidual)

            ' Other_Surname replaces Surname only in per-person mode, when the option is ticked
            ' and Other_Surname is not empty. It also needs either Surname_hidden to be 0 or
            ' Hidden_Other_surname to be -1. In every other case Surname is used.
            If Global_Sms_Surname_Checkbox.Checked And family_group = 0 Then
                Temp_Surname = Srow(Data_Row, "Other_Surname")
                If Len(Temp_Surname) > 0 Then
                    If Srow(Data_Row, "Surname_hidden") = 0 Or Hidden_Other_surname = -1 Then
                    Else
                        Temp_Surname = Srow(Data_Row, "Surname")
                    End If
                Else
                    Temp_Surname = Srow(Data_Row, "Surname")

                End If
            Else
                Temp_Surname = Srow(Data_Row, "Surname")
            End If


            ' Written through Str, which puts a leading space before a positive number, so surname
            ' ID 12 is stored as " 12".
            Temp_Surname_id = Srow(Data_Row, "Surname_id")

            ' Per-person rows here fill the first 9 of the 15 columns; the birthdate and schedule
            ' columns are left empty.
            If family_group = 0 Then
                ' Len returns 0 for an empty temp_type, so this branch runs when no number type
                ' was set.
                If Len(temp_type) = Nothing Then
                    If Reveal_None_Data = -1 Then
                        temp_value = "No available phone numbers"
                        ' A row without a number is added only when Reveal_None_Data is -1. It has
                        ' Send unticked and placeholder text, and pass2 is not incremented.
                        Table.Rows.Add(False, _
                        temp_type, _
                        Temp_Surname, _
                        Srow(Data_Row, "Name"), _
                        temp_value, _
                        Str(Temp_Surname_id), _
                        Pos_indvidual, _
                        forced_list, _
                        forced_person)
                    End If

                Else
                    ' A row with a number is added with Send ticked and counted in pass2.
                    Table.Rows.Add(True, _
                        temp_type, _
                        Temp_Surname, _
                        Srow(Data_Row, "Name"), _
                        temp_value, _
                        Str(Temp_Surname_id), _
                        Pos_indvidual, _
                        forced_list, _
                        forced_person)
                    ' pass2 counts only rows marked to send, never the placeholder rows.
                    pass2 = pass2 + 1
                End If

            Else
                ' Family-mode rows have 8 values, matching the family layout, and append " Family"
                ' to the chosen surname.
                If Len(temp_type) = Nothing Then
                    If Reveal_None_Data = -1 Then
                        temp_value = "No available phone numbers"

                        Table.Rows.Add(False, _
                        temp_type, _
                        Temp_Surname & " Family", _
                        temp_value, _
                        Str(Temp_Surname_id), _
                        Pos_indvidual, _
                        forced_list, _
                        forced_person)
                    End If

                Else
                    Table.Rows.Add(True, _
                        temp_type, _
                        Temp_Surname & " Family", _
                        temp_value, _
                        Str(Temp_Surname_id), _
                        Pos_indvidual, _
                        forced_list, _
                        forced_person)
                    pass2 = pass2 + 1
                End If

            End If


        Catch ex As Exception

            Dim cap As String = ""
            Error_Control.err("SMS load progress find forced SMS", ex, cap, 0)

        End Try

    End Sub
    'find a family's phone number
    Private Sub find_family_Phone(ByVal pos As Integer, ByVal surn As String)

        ' Adds one row for a family. It walks the ticked checklist entries in list order, and for
        ' each one scans the members under the surname ID for the first non-empty number of that
        ' kind. The first kind that yields a usable number wins. An exception is reported and
        ' leaves the family without a row, and the Shown loop carries on.
        Try
            Dim temp_1 As String = ""
            Dim temp_type As String = ""
            Dim Data_Row As Object

            Dim match As Integer
            ' When MaxRowSV is -1 the method returns at once without adding any row, not even a
            ' placeholder.
            If MaxRowSV = -1 Then Exit Sub

            Dim posit As Integer


            ' An empty lookup skips the whole search, so the family falls through to the no-number
            ' handling with posit still 0.
            Data_Row = LRow("Surname_ID =" & pos)
            If Data_Row.length > 0 Then
                ' The Person ID column for the family row comes from this lookup, not from the
                ' member whose number is used.
                posit = Srow(Data_Row, "Person_id")
                ' Checklist order sets priority. For example, if "Family Phone" is ticked above
                ' "Personal Mobile", a family phone is used even when a member has a mobile.
                For Ti = 0 To Global_Checklist.Items.Count - 1
                    Dim found As Object
                    If Global_Checklist.GetItemChecked(Ti) = True Then
                        'person mobile
                        found = ListItemD(Global_Checklist, Ti)
                        ' Each item's value selects a field. 0 is Mobile_Phone, 1 is
                        ' Family_mobile, 2 is Phone, 3 is Family_Fax, 4 is Business_Phone and 5 is
                        ' Business_Fax.
                        If found = 0 Then
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone numbers
                                temp_1 = Mrow(Data_Row, "Mobile_Phone")
                                If Len(temp_1) > 0 Then
                                    ' With the hidden-numbers option ticked, a hidden number is
                                    ' used. Otherwise a member whose hidden flag is not 0 is
                                    ' passed over, and the scan moves to the next member.
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Personal Mobile"
                                        match = -1
                                        Exit For
                                    Else
                                        If Mrow(Data_Row, "Mobile_Hidden") = 0 Then
                                            temp_type = "Personal Mobile"
                                            match = -1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        ElseIf found = 1 Then
                            ' family mobiles
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone numbers
                                temp_1 = Mrow(Data_Row, "Family_mobile")
                                If Len(temp_1) > 0 Then
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Family Mobile"
                                        match = -1
                                        Exit For

                                    Else
                                        If Mrow(Data_Row, "Family_mobile_Hidden") = 0 Then
                                            temp_type = "Family Mobile"
                                            match = -1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        ElseIf found = 2 Then
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone numbers
                                temp_1 = Mrow(Data_Row, "Phone")
                                If Len(temp_1) > 0 Then
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Family Phone"
                                        match = -1
                                        Exit For

                                    Else
                                        If Mrow(Data_Row, "Phone_Hidden") = 0 Then
                                            temp_type = "Family Phone"
                                            match = -1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        ElseIf found = 3 Then
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone numbers
                                temp_1 = Mrow(Data_Row, "Family_Fax")
                                If Len(temp_1) > 0 Then
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Family Fax"
                                        match = -1
                                        Exit For

                                    Else
                                        If Mrow(Data_Row, "Family_Fax_Hidden") = 0 Then
                                            temp_type = "Family Fax"
                                            match = -1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        ElseIf found = 4 Then
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone numbers
                                temp_1 = Mrow(Data_Row, "Business_Phone")
                                If Len(temp_1) > 0 Then
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Business Phone"
                                        match = -1
                                        Exit For

                                    Else

                                        ' The hidden-flag column names for business numbers are
                                        ' spelled "Bussiness". They must match the query's columns
                                        ' as written.
                                        If Mrow(Data_Row, "Bussiness_phone_Hidden") = 0 Then
                                            temp_type = "Business Phone"
                                            match = -1
                                            Exit For
                                        End If
                                    End If

                                End If
                            Next
                        ElseIf found = 5 Then
                            For Each Data_Row In LRow("Surname_ID =" & pos)
                                'check individuals phone number
                                temp_1 = Mrow(Data_Row, "Business_Fax")
                                If Len(temp_1) > 0 Then
                                    If Global_Sms_Hidden_Checkbox.Checked = True Then
                                        temp_type = "Business Fax"
                                        match = -1
                                        Exit For
                                    Else
                                        If Mrow(Data_Row, "Bussiness_fax_Hidden") = 0 Then
                                            temp_type = "Business Fax"
                                            match = -1
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' match is set only when a number is taken, so the checklist walk stops at
                        ' the first kind that yields one.
                        If match = -1 Then
                            Exit For
                        End If
                    End If
                Next
            End If

            ' temp_type stays empty when nothing matched. temp_1 may still hold the last value
            ' read, such as a hidden number, but it is replaced by the placeholder if a row is
            ' added.
            If Len(temp_type) = Nothing Then
                If Reveal_None_Data = -1 Then
                    temp_1 = "No available phone numbers"
                    ' The placeholder row has Send unticked and is added only when
                    ' Reveal_None_Data is -1. It is not counted in pass2.
                    Table.Rows.Add(False, _
                    temp_type, _
                    surn, _
                    temp_1, _
                    Str(pos), _
                    posit, _
                    0, _
                    0)
                End If
                ' In Email_Mode 7, a family with no number is listed in the not-loaded viewer
                ' under No_sms_Name. The Shown handler later opens that viewer.
                If Email_Mode = 7 Then
                    With Viewer_People_Not_Loaded
                        .No_data.Items.Add(No_sms_Name)

                    End With
                    no_data_active = -1
                End If

            Else
                ' Family rows always carry 0 for both forced columns, since forced numbers are
                ' handled by find_forced_phone.
                Table.Rows.Add(True, _
                    temp_type, _
                    surn, _
                    temp_1, _
                    Str(pos), _
                    posit, _
                    0, _
                    0)
                pass2 = pass2 + 1
            End If
        Catch ex As Exception

            Dim cap As String = ""
            Error_Control.err("SMS load progress find family phone numbers", ex, cap, 0)

        End Try

    End Sub
    'find individuals phone number
    Private Sub find_Individual_Phone(ByVal pos As Integer, ByVal SMS_Birthdate_find As String, ByVal SMS_Age_find As Integer, ByVal Schedule_Send As String, ByVal ScheduleDate As String, ByVal ScheduleTime As String, ByVal Schedule_Display As String)

        ' Adds one row for a single person. It takes the first ticked checklist kind, in list
        ' order, for which the person's own row holds a usable number. The birthdate and schedule
        ' values are passed in by Shown and written into the last six columns unchanged. An
        ' exception is reported and leaves the person without a row.
        Try
            ' Only the person's own row is searched. Unlike the family search, no other member's
            ' number is considered.
            Dim Data_Row As Object = LRow("person_ID =" & pos)

            Dim temp_type As String = ""
            Dim temp_1 As String = ""

            ' Uses the same field codes 0-5 and the same hidden-number rule as find_family_Phone.
            ' Exit For leaves the checklist loop at the first usable number.
            For Ti = 0 To Global_Checklist.Items.Count - 1

                If Global_Checklist.GetItemChecked(Ti) = True Then
                    Dim found As Object
                    'person mobile
                    found = ListItemD(Global_Checklist, Ti)
                    ' When a ticked kind is empty or hidden, temp_1 may keep that value. temp_type
                    ' stays empty, though, and that is what decides whether a number was found.
                    If found = 0 Then


                        temp_1 = Srow(Data_Row, "Mobile_Phone")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Personal Mobile"
                                Exit For

                            Else
                                If Srow(Data_Row, "Mobile_Hidden") = 0 Then
                                    temp_type = "Personal Mobile"

                                    Exit For
                                End If
                            End If

                        End If

                        ' family mobile
                    ElseIf found = 1 Then
                        'check individuals phone numbers

                        temp_1 = Srow(Data_Row, "Family_mobile")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Family Mobile"
                                Exit For

                            Else
                                If Srow(Data_Row, "Family_mobile_Hidden") = 0 Then
                                    temp_type = "Family Mobile"

                                    Exit For
                                End If
                            End If
                        End If

                    ElseIf found = 2 Then
                        temp_1 = Srow(Data_Row, "Phone")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Family Phone"
                                Exit For

                            Else
                                If Srow(Data_Row, "Phone_Hidden") = 0 Then
                                    temp_type = "Family Phone"

                                    Exit For
                                End If
                            End If
                        End If

                    ElseIf found = 3 Then

                        temp_1 = Srow(Data_Row, "Family_Fax")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Family Fax"
                                Exit For

                            Else
                                If Srow(Data_Row, "Family_Fax_Hidden") = 0 Then
                                    temp_type = "Family Fax"

                                    Exit For
                                End If
                            End If
                        End If

                    ElseIf found = 4 Then
                        temp_1 = Srow(Data_Row, "Business_Phone")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Business Phone"
                                Exit For

                            Else
                                If Srow(Data_Row, "Bussiness_phone_Hidden") = 0 Then
                                    temp_type = "Business Phone"

                                    Exit For
                                End If
                            End If
                        End If

                    ElseIf found = 5 Then

                        temp_1 = Srow(Data_Row, "Business_Fax")
                        If Len(temp_1) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                temp_type = "Business Fax"
                                Exit For

                            Else
                                If Srow(Data_Row, "Bussiness_fax_Hidden") = 0 Then
                                    temp_type = "Business Fax"

                                    Exit For
                                End If
                            End If
                        End If

                    End If
                End If
            Next

            Dim Family_surname As String
            ' Same surname rule as find_forced_phone, except it does not depend on family_group;
            ' this method is only called in per-person mode.
            If Global_Sms_Surname_Checkbox.Checked = True Then
                Family_surname = Srow(Data_Row, "Other_Surname")
                If Len(Family_surname) > 0 Then
                    If Srow(Data_Row, "Surname_hidden") = 0 Or Hidden_Other_surname = -1 Then
                    Else
                        Family_surname = Srow(Data_Row, "Surname")
                    End If
                Else
                    Family_surname = Srow(Data_Row, "Surname")

                End If
            Else
                Family_surname = Srow(Data_Row, "Surname")
            End If
            ' The Family ID column receives Str of this value, with the leading space Str adds to
            ' positive numbers.
            Dim Surname_ID As Integer = Srow(Data_Row, "Surname_id")

            ' When pass3 is 3, the row keeps the current forced_list and forced_person values, and
            ' an entry without a number is not added to the not-loaded viewer. Otherwise both
            ' forced columns are written as 0.
            If pass3 = 3 Then
                If Len(temp_type) = Nothing Then
                    If Reveal_None_Data = -1 Then
                        temp_1 = "No available phone numbers"
                        Table.Rows.Add(False, _
                        temp_type, _
                        Family_surname, _
                        Srow(Data_Row, "Name"), _
                        temp_1, _
                        Str(Surname_ID), _
                        pos, _
                        forced_list, _
                        forced_person, _
                        SMS_Birthdate_find, _
                        SMS_Age_find, _
                        Schedule_Send, _
                        ScheduleDate, _
                        ScheduleTime, _
                        Schedule_Display)

                    End If
                Else
                    Table.Rows.Add(True, _
                        temp_type, _
                        Family_surname, _
                        Srow(Data_Row, "Name"), _
                        temp_1, _
                        Str(Surname_ID), _
                        pos, _
                        forced_list, _
                        forced_person, _
                        SMS_Birthdate_find, _
                        SMS_Age_find, _
                        Schedule_Send, _
                        ScheduleDate, _
                        ScheduleTime, _
                        Schedule_Display)
                    pass2 = pass2 + 1

                End If
            Else
                ' Without a number, a placeholder row is added only when Reveal_None_Data is -1,
                ' with Send unticked. The entry is also listed in the not-loaded viewer when
                ' Email_Mode is 7.
                If Len(temp_type) = Nothing Then
                    If Reveal_None_Data = -1 Then
                        temp_1 = "No available phone numbers"
                        Table.Rows.Add(False, _
                        temp_type, _
                        Family_surname, _
                        Srow(Data_Row, "Name"), _
                        temp_1, _
                        Str(Surname_ID), _
                        pos, _
                        0, _
                        0, _
                        SMS_Birthdate_find, _
                        SMS_Age_find, _
                        Schedule_Send, _
                        ScheduleDate, _
                        ScheduleTime, _
                        Schedule_Display)

                    End If
                    ' No_sms_Name is refreshed per person only in Sms_Mode 7. In other modes the
                    ' name added here is whatever was last stored.
                    If Email_Mode = 7 Then
                        With Viewer_People_Not_Loaded
                            .No_data.Items.Add(No_sms_Name)

                        End With
                        no_data_active = -1
                    End If
                Else
                    ' All 15 columns are filled, matching the per-person layout created in Shown.
                    Table.Rows.Add(True, _
                        temp_type, _
                        Family_surname, _
                        Srow(Data_Row, "Name"), _
                        temp_1, _
                        Str(Surname_ID), _
                        pos, _
                        0, _
                        0, _
                        SMS_Birthdate_find, _
                        SMS_Age_find, _
                        Schedule_Send, _
                        ScheduleDate, _
                        ScheduleTime, _
                        Schedule_Display)
                    ' Counts only rows ticked for sending, so pass2 ends equal to the number of
                    ' people who will be sent to.
                    pass2 = pass2 + 1
                End If

            End If

        Catch ex As Exception

            Dim cap As String = ""
            Error_Control.err("SMS load find individual phone numbers", ex, cap, 0)

        End Try


    End Sub
End Class
