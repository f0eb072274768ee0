' Saves a venue booking from the form's controls and fills the form's room, event and
' administrator lists. Save_Booking writes the main booking row, either editing the row found for
' Venue_Booking_Existing_Id or inserting one under a new id. It then replaces the booking's room,
' administrator, details and exclusion rows, opening, changing and saving each table in turn
' through the one shared DB_Family_Edit_Single handle. When Cloud_Active is -1 it also packs the
' same values into one delimited string for Cloud_Venue_Booking. The add buttons hand requests to
' Make_Booking_Add_Group through the shared pass variables, reload a list and reselect the new
' item.
Partial Public Class Make_Booking
    Inherits Form

    ''' <summary>
    ''' Child tables are keyed on Venue_Booking_Existing_Id, so the main row must be saved first; on
    ''' insert that id is replaced by the new one before any child table is written.
    ''' </summary>
    Public Sub Save_Booking()
        Try
            CursorBusy()
            ' Uses the -1-means-true convention: -1 inserts a new row, 0 edits row 0 of the opened
            ' query.
            Dim edit As Integer
            Dim new_record As Integer
            ' An id above zero only makes this an edit if the query finds the row for this venue;
            ' if MaxRowSE stays at -1, a new row with a new id is inserted instead.
            If Venue_Booking_Existing_Id > 0 Then
                ' Need To Over-rule if new Venue Booking in progress
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
                If MaxRowSE > -1 Then edit = 0 Else edit = -1
            Else
                ' With no existing id the whole table is opened only so AddRowSE has something to
                ' append to.
                DB_Family_Edit_Single.OpenSE("Tbl_Venue_Booking")
                edit = -1
            End If
            ' Swaps the two pickers so Booking_Date is never later than Booking_Date_to. Every
            ' date derived below relies on this order.
            If Booking_Date_to.Value < Booking_Date.Value Then
                Dim date_temp As Date = Booking_Date_to.Value
                Booking_Date_to.Value = Booking_Date.Value
                Booking_Date.Value = date_temp
            End If
            Dim date_created As Date
            Dim date_created_From As Date
            Dim date_Created_to As Date
            Dim date_created_finish As Date
            ' A dated booking combines the start date with Booking_Time. Otherwise start and
            ' finish use one fixed day from the code, so only their time of day carries meaning.
            ' date_Created_to is always the end date at 00:00:59.
            If Date_Book.Checked Then
                date_created = New Date(Year(Booking_Date.Value), Month(Booking_Date.Value), DateAndTime.Day(Booking_Date.Value), Hour(Booking_Time.Value),
                        Minute(Booking_Time.Value), 0)
                date_Created_to = New Date(Year(Booking_Date_to.Value), Month(Booking_Date_to.Value), DateAndTime.Day(Booking_Date_to.Value), 0, 0, 59)
                date_created_finish = New Date(Year(Booking_Date_to.Value), Month(Booking_Date_to.Value), DateAndTime.Day(Booking_Date_to.Value), Hour(Booking_Time.Value), Minute(Booking_Time.Value), 0)
            Else
                date_created = New Date("2016", "1", "1", Hour(Booking_Time.Value), Minute(Booking_Time.Value), 0)
                date_Created_to = New Date(Year(Booking_Date_to.Value), Month(Booking_Date_to.Value), DateAndTime.Day(Booking_Date_to.Value), 0, 0, 59)
                date_created_finish = New Date("2016", "1", "1", Hour(Booking_Time.Value), Minute(Booking_Time.Value), 0)
            End If
            ' Adds Booking_Period's hours and minutes to both start and finish. Example: time
            ' 09:30 and period 01:45 give date_created 09:30 and date_created_From 11:15;
            ' date_created_finish moves the same way on the end date.
            date_created_From = date_created
            date_created_From = date_created_From.AddHours(Hour(Booking_Period.Value))
            date_created_From = date_created_From.AddMinutes(Minute(Booking_Period.Value))
            date_created_finish = date_created_finish.AddHours(Hour(Booking_Period.Value))
            date_created_finish = date_created_finish.AddMinutes(Minute(Booking_Period.Value))
            ' Strips the time from the second-pattern pickers so only whole days are stored.
            Dim patt2_sd As Date = New Date(Year(Pattern2_Start.Value), Month(Pattern2_Start.Value), DateAndTime.Day(Pattern2_Start.Value))
            Dim patt2_fd As Date = New Date(Year(Pattern2_Finish.Value), Month(Pattern2_Finish.Value), DateAndTime.Day(Pattern2_Finish.Value))
            ' Sets new_record, the Booking_Type: 1 for a dated booking, 2 for the first pattern, 3
            ' for the second. Later checks overwrite earlier ones, and with none checked it stays
            ' 0. Only the first pattern keeps the Bk1–Bk5 flags; the other modes clear them before
            ' saving.
            If Date_Book.Checked Then
                new_record = 1
                Bk1.Checked = False
                Bk2.Checked = False
                Bk3.Checked = False
                Bk4.Checked = False
                Bk5.Checked = False
            End If
            If Pattern_Book1.Checked Then new_record = 2
            If Pattern_Book2.Checked Then
                Bk1.Checked = False
                Bk2.Checked = False
                Bk3.Checked = False
                Bk4.Checked = False
                Bk5.Checked = False
                new_record = 3
            End If
            If edit = -1 Then
                Dim unique_ID As Integer
                ' A row is added only when get_unique_id returns -1. The new id is written back to
                ' Venue_Booking_Existing_Id so the child tables below and any later save use it.
                If get_unique_id(unique_ID, 80) = -1 Then
                    Venue_Booking_Existing_Id = unique_ID
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Booking_ID", unique_ID)
                    DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Venue_id)
                    DB_Family_Edit_Single.RowDataSE("Booking_Type", new_record)
                    ' Pattern_Day comes from the selected mode: the start date's DayOfWeek for a
                    ' dated booking, otherwise the matching combo's SelectedIndex.
                    If Date_Book.Checked Then DB_Family_Edit_Single.RowDataSE("Pattern_Day", CInt(Booking_Date.Value.DayOfWeek))
                    If Pattern_Book1.Checked Then DB_Family_Edit_Single.RowDataSE("Pattern_Day", Pattern_Available_Day.SelectedIndex)
                    If Pattern_Book2.Checked Then DB_Family_Edit_Single.RowDataSE("Pattern_Day", Pattern2_Day.SelectedIndex)
                    DB_Family_Edit_Single.RowDataSE("Booking_Start", date_created)
                    DB_Family_Edit_Single.RowDataSE("Booking1_Date_To", date_Created_to)
                    DB_Family_Edit_Single.RowDataSE("Booking1_Date_Finish", date_created_finish)
                    ' Booking_Finish receives date_created_From, the start plus the period.
                    DB_Family_Edit_Single.RowDataSE("Booking_Finish", date_created_From)
                    DB_Family_Edit_Single.RowDataSE("Pattern_1", Bk1.Checked)
                    DB_Family_Edit_Single.RowDataSE("Pattern_2", Bk2.Checked)
                    DB_Family_Edit_Single.RowDataSE("Pattern_3", Bk3.Checked)
                    DB_Family_Edit_Single.RowDataSE("Pattern_4", Bk4.Checked)
                    DB_Family_Edit_Single.RowDataSE("Pattern_5", Bk5.Checked)
                    DB_Family_Edit_Single.RowDataSE("Pattern2_Week", Pattern2_Week.SelectedIndex)
                    DB_Family_Edit_Single.RowDataSE("Pattern2_Day", Pattern2_Day.SelectedIndex)
                    DB_Family_Edit_Single.RowDataSE("Pattern2_Date_Start", patt2_sd)
                    DB_Family_Edit_Single.RowDataSE("Pattern2_Date_Finish", patt2_fd)
                    DB_Family_Edit_Single.RowDataSE("Alert_Reminder", Val(Reminder.Text))
                    DB_Family_Edit_Single.UpdateRowSE()
                End If
            Else
                ' Edits target row 0, the single booking matched by the query at the top.
                DB_Family_Edit_Single.EditSE("Booking_Type", 0, new_record)
                If Date_Book.Checked Then DB_Family_Edit_Single.EditSE("Pattern_Day", 0, CInt(Booking_Date.Value.DayOfWeek))
                If Pattern_Book1.Checked Then DB_Family_Edit_Single.EditSE("Pattern_Day", 0, Pattern_Available_Day.SelectedIndex)
                If Pattern_Book2.Checked Then DB_Family_Edit_Single.EditSE("Pattern_Day", 0, Pattern2_Day.SelectedIndex)
                DB_Family_Edit_Single.EditSE("Booking_Start", 0, date_created)
                DB_Family_Edit_Single.EditSE("Booking_Finish", 0, date_created_From)
                DB_Family_Edit_Single.EditSE("Booking1_Date_To", 0, date_Created_to)
                DB_Family_Edit_Single.EditSE("Booking1_Date_Finish", 0, date_created_finish)
                DB_Family_Edit_Single.EditSE("Pattern_1", 0, Bk1.Checked)
                DB_Family_Edit_Single.EditSE("Pattern_2", 0, Bk2.Checked)
                DB_Family_Edit_Single.EditSE("Pattern_3", 0, Bk3.Checked)
                DB_Family_Edit_Single.EditSE("Pattern_4", 0, Bk4.Checked)
                DB_Family_Edit_Single.EditSE("Pattern_5", 0, Bk5.Checked)
                DB_Family_Edit_Single.EditSE("Pattern2_Week", 0, Pattern2_Week.SelectedIndex)

                DB_Family_Edit_Single.EditSE("Pattern2_Day", 0, Pattern2_Day.SelectedIndex)
                DB_Family_Edit_Single.EditSE("Pattern2_Date_Start", 0, patt2_sd)
                DB_Family_Edit_Single.EditSE("Pattern2_Date_Finish", 0, patt2_fd)
                DB_Family_Edit_Single.EditSE("Alert_Reminder", 0, Val(Reminder.Text))
            End If
            DB_Family_Edit_Single.SaveSE()
            ' Called while MaxRowSE still reflects the booking query or table opened at the top.
            Dim cloud_string As String = Cloud_Booking_TimeStamp()
            ' Save Room
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            Dim state As Integer
            Dim cloud_room_string As String = ""
            For Each i In Room_list.CheckedItems
                ' IndexOf maps the checked item back to its position so ListItemD can read that
                ' item's stored room id.
                Dim index As Integer = Room_list.Items.IndexOf(i)
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Venue_id)
                state = ListItemD(Room_list, index)
                DB_Family_Edit_Single.RowDataSE("Room_ID", state)
                DB_Family_Edit_Single.UpdateRowSE()
                If Cloud_Active = -1 Then
                    ' Joins room ids with "#", for example rooms 4 and 7 give "4#7". The string
                    ' stays empty when no room is checked.
                    If Len(cloud_room_string) = 0 Then cloud_room_string = state Else cloud_room_string = cloud_room_string & "#" & state
                End If
            Next i
            DB_Family_Edit_Single.SaveSE()
            'Add Administrator
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Administrator] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            ' admin stays 0 when no administrator is selected or the cloud is off, and that 0 is
            ' what the cloud string carries.
            Dim admin As Integer
            ' At most one administrator row is kept per booking, and none when nothing is
            ' selected.
            If Administrator_List.SelectedIndex > -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                DB_Family_Edit_Single.RowDataSE("Administrator_ID", ComboItemD(Administrator_List, -1))
                DB_Family_Edit_Single.UpdateRowSE()
                If Cloud_Active = -1 Then
                    admin = ComboItemD(Administrator_List, -1)
                End If
            End If
            DB_Family_Edit_Single.SaveSE()
            ' Save Details
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Details] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
            DB_Family_Edit_Single.RowDataSE("Event", Trim(Event_List.Text))
            DB_Family_Edit_Single.RowDataSE("Created", Created_Date.Value)
            DB_Family_Edit_Single.RowDataSE("Contact_Surname", Trim(Contact_Surname.Text))
            DB_Family_Edit_Single.RowDataSE("Contact_Given", Trim(Contact_Given.Text))
            DB_Family_Edit_Single.RowDataSE("Contact_Phone", Trim(Contact_Phone.Text))
            DB_Family_Edit_Single.RowDataSE("Contact_Mobile", Trim(Contact_Mobile.Text))
            DB_Family_Edit_Single.RowDataSE("Contact_Email", Trim(Contact_Email.Text))
            DB_Family_Edit_Single.RowDataSE("Notes", Trim(Contact_Notes.Text))
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            ' Old exclusions are always deleted. New ones are written only for pattern bookings,
            ' so switching to a dated booking leaves none.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            Dim exclude_string As String = ""
            If Pattern_Book1.Checked Or Pattern_Book2.Checked Then
                ' Column 0 is the start and column 1 the finish of each exclusion row.
                For i = 0 To Exclusion_Dates.Rows.Count - 1
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Venue_id)
                    DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                    DB_Family_Edit_Single.RowDataSE("Start_Date", Exclusion_Dates.Rows(i).Cells(0).Value)
                    DB_Family_Edit_Single.RowDataSE("Finish_Date", Exclusion_Dates.Rows(i).Cells(1).Value)
                    DB_Family_Edit_Single.UpdateRowSE()
                    If Cloud_Active = -1 Then
                        ' Each exclusion becomes "start#finish", and exclusions are joined with
                        ' "*", for example "s1#f1*s2#f2".
                        If Len(exclude_string) = 0 Then exclude_string = Exclusion_Dates.Rows(i).Cells(0).Value & "#" & Exclusion_Dates.Rows(i).Cells(1).Value Else exclude_string = exclude_string & "*" & Exclusion_Dates.Rows(i).Cells(0).Value & "#" & Exclusion_Dates.Rows(i).Cells(1).Value
                    End If
                Next
            End If
            DB_Family_Edit_Single.SaveSE()
            If Cloud_Active = -1 Then
                ' String for Cloud Create New Booking
                Dim cloud_new_string As String
                ' The leading field tells the cloud side whether this is a new booking (1) or an
                ' update (2).
                If edit = -1 Then cloud_new_string = 1 Else cloud_new_string = 2
                ' Fields are positional and separated by "☺", so this order must not change
                ' without matching the reader.
                cloud_new_string = cloud_new_string & "☺" & Venue_Booking_Existing_Id

                cloud_new_string = cloud_new_string & "☺" & Venue_id
                cloud_new_string = cloud_new_string & "☺" & new_record
                cloud_new_string = cloud_new_string & "☺" & Cloud_Venue_Booking.Convert_Date_For_Cloud_BK(date_created)
                cloud_new_string = cloud_new_string & "☺" & Cloud_Venue_Booking.Convert_Date_For_Cloud_BK(date_created_From)
                cloud_new_string = cloud_new_string & "☺" & Cloud_Venue_Booking.Convert_Date_For_Cloud_BK(date_Created_to)
                cloud_new_string = cloud_new_string & "☺" & Cloud_Venue_Booking.Convert_Date_For_Cloud_BK(date_created_finish)
                cloud_new_string = cloud_new_string & "☺" & Bk1.Checked
                cloud_new_string = cloud_new_string & "☺" & Bk2.Checked
                cloud_new_string = cloud_new_string & "☺" & Bk3.Checked
                cloud_new_string = cloud_new_string & "☺" & Bk4.Checked
                cloud_new_string = cloud_new_string & "☺" & Bk5.Checked
                ' The pattern-day field is appended once for each checked mode, so the position of
                ' every later field depends on those checkboxes.
                If Date_Book.Checked Then
                    state = Booking_Date.Value.DayOfWeek
                    cloud_new_string = cloud_new_string & "☺" & state
                End If

                If Pattern_Book1.Checked Then
                    cloud_new_string = cloud_new_string & "☺" & Pattern_Available_Day.SelectedIndex
                End If

                If Pattern_Book2.Checked Then
                    cloud_new_string = cloud_new_string & "☺" & Pattern2_Day.SelectedIndex
                End If
                ' Second-pattern week and day are always sent, even when another mode is selected.
                cloud_new_string = cloud_new_string & "☺" & Pattern2_Week.SelectedIndex
                cloud_new_string = cloud_new_string & "☺" & Pattern2_Day.SelectedIndex
                cloud_new_string = cloud_new_string & "☺" & Convert_Date_For_Cloud(patt2_sd)
                cloud_new_string = cloud_new_string & "☺" & Convert_Date_For_Cloud(patt2_fd)
                cloud_new_string = cloud_new_string & "☺" & Reminder.Text

                cloud_new_string = cloud_new_string & "☺" & cloud_room_string
                cloud_new_string = cloud_new_string & "☺" & admin
                cloud_new_string = cloud_new_string & "☺" & Trim(Event_List.Text)
                cloud_new_string = cloud_new_string & "☺" & Convert_Date_For_Cloud(Created_Date.Value)
                cloud_new_string = cloud_new_string & "☺" & Trim(Contact_Surname.Text)
                cloud_new_string = cloud_new_string & "☺" & Trim(Contact_Given.Text)
                cloud_new_string = cloud_new_string & "☺" & Trim(Contact_Phone.Text)
                cloud_new_string = cloud_new_string & "☺" & Trim(Contact_Mobile.Text)
                cloud_new_string = cloud_new_string & "☺" & Trim(Contact_Email.Text)
                Dim cloud_note As String = Trim(Contact_Notes.Text)
                ' Line breaks in the notes become "$@#" so the notes travel as one field.
                cloud_note = cloud_note.Replace(vbCrLf, "$@#")
                cloud_new_string = cloud_new_string & "☺" & cloud_note
                cloud_new_string = cloud_new_string & "☺" & exclude_string
                ' The last field is the value returned by Cloud_Booking_TimeStamp, which is empty
                ' when the cloud is off.
                cloud_new_string = cloud_new_string & "☺" & cloud_string
                Cloud_Venue_Booking.Create_Cloud_Venue_Booking(cloud_new_string)
            End If
            CursorFree()

        Catch ex As Exception
            Dim method As String = ""
            ' Errors are passed to the shared err routine with a label naming this save.
            err("Venue Make Booking Save", ex, method, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a cloud date stamp for Now when Cloud_Active is non-zero. When the cloud is off, it
    ''' writes Now into Time_Stamp on every matching booking row and returns "". If MaxRowSE is -1
    ''' or an exception occurs, nothing is stamped and "" is returned.
    ''' </summary>
    Function Cloud_Booking_TimeStamp() As String
        Try
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
                    ' j runs through every row index the booking query returned, 0 to MaxRowSE.
                    For j = 0 To MaxRowSE
                        DB_Family_Edit_Single.EditSE("Time_Stamp", j, Now)
                    Next j
                    DB_Family_Edit_Single.SaveSE()
                Else
                    Return Get_Cloud_Other_Date_Stamp(Now)
                End If
            End If
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds the three pickers for the current Venue_id, storing each item's name and id.
    ''' Save_Booking later stores what ListItemD and ComboItemD return for these items as room and
    ''' administrator ids.
    ''' </summary>
    Sub Load_Groups()
        Try
            Room_list.Items.Clear()
            ' Clearing first keeps repeated loads from duplicating items.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_id & ";")
            For i As Integer = 0 To MaxRowSV
                ListBuild(Room_list, DB_Family_View_Single.ViewSV("Room_Name", i), DB_Family_View_Single.ViewSV("Room_Id", i))
            Next i
            ' Events
            Event_List.Items.Clear()
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & Venue_id & ";")
            For i = 0 To MaxRowSV
                ComboBuild(Event_List, DB_Family_View_Single.ViewSV("Event_Name", i), DB_Family_View_Single.ViewSV("Event_Id", i))
            Next i
            ' Administrator
            Administrator_List.Items.Clear()
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Venue_id & ";")
            For i = 0 To MaxRowSV
                ComboBuild(Administrator_List, DB_Family_View_Single.ViewSV("Administrator_Name", i), DB_Family_View_Single.ViewSV("Administrator_Id", i))
            Next i
        Catch ex As Exception
            Dim method As String = ""
            err("Venue Booking Windows load Groups", ex, method, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Shared pass variables carry the request: pass4 = 1 chooses the room kind used by this
    ''' button, pass6 the venue. After the dialog, pass1 = 1 ends the handler with nothing changed,
    ''' and pass2 holds the id to select.
    ''' </summary>
    Private Sub Btn_Add_Room_Click(sender As Object, e As EventArgs) Handles Btn_Add_Room.Click
        Try
            pass1 = 0
            pass2 = 0
            pass4 = 1
            pass6 = Venue_id
            Make_Booking_Add_Group.ShowDialog()
            If pass1 = 1 Then Exit Sub
            ' After a completed add, change and both filter flags are set to -1.
            change = -1
            New_Booking_Filter_Added = -1
            New_Booking_Filter_Monthly_Added = -1
            ' Load_Venue_Room rebuilds the list and loses its checks, so the checked room ids are
            ' saved in Global_listbox first.
            Global_listbox.Items.Clear()
            For i = 0 To Room_list.Items.Count - 1
                If Room_list.GetItemChecked(i) = True Then
                    Global_listbox.Items.Add(ListItemD(Room_list, i))
                End If
                If ListItemD(Room_list, i) = pass2 Then
                    Room_list.SelectedIndex = i
                    Exit For
                End If
            Next
            Load_Venue_Room(Room_list)
            ' Checks and selects the newly added room, then re-checks every room whose id was
            ' saved in Global_listbox. Ids are compared as integers.
            For i = 0 To Room_list.Items.Count - 1
                If ListItemD(Room_list, i) = pass2 Then
                    Room_list.SelectedIndex = i
                    Room_list.SetItemChecked(i, True)
                End If
                For Z = 0 To Global_listbox.Items.Count - 1
                    If CInt(Global_listbox.Items(Z).ToString) = ListItemD(Room_list, i) Then
                        Room_list.SetItemChecked(i, True)
                    End If
                Next
            Next
        Catch ex As Exception
            Dim method As String = ""
            err("Venue Book Add Room", ex, method, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same dialog protocol as the room button, with pass4 = 2. After the reload, the event whose
    ''' id equals pass2 is selected.
    ''' </summary>
    Private Sub Btn_Add_Event_Click(sender As Object, e As EventArgs) Handles Btn_Add_Event.Click
        Try
            pass1 = 0
            pass2 = 0
            pass4 = 2
            pass6 = Venue_id
            Make_Booking_Add_Group.ShowDialog()
            If pass1 = 1 Then Exit Sub
            New_Booking_Filter_Added = -1
            New_Booking_Filter_Monthly_Added = -1
            change = -1
            Load_Venue_Event(Event_List)
            For i = 0 To Event_List.Items.Count - 1
                If ComboItemD(Event_List, i) = pass2 Then
                    Event_List.SelectedIndex = i
                End If
            Next
        Catch ex As Exception
            Dim method As String = ""
            err("Venue Booking Add Event", ex, method, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same dialog protocol with pass4 = 3. The administrator list is reloaded and the entry
    ''' matching pass2 is selected.
    ''' </summary>
    Private Sub Btn_Add_Administrator_Click(sender As Object, e As EventArgs) Handles Btn_Add_Administrator.Click
        Try
            pass1 = 0
            pass2 = 0
            pass4 = 3
            pass6 = Venue_id
            Make_Booking_Add_Group.ShowDialog()
            If pass1 = 1 Then Exit Sub
            New_Booking_Filter_Added = -1
            New_Booking_Filter_Monthly_Added = -1
            change = -1
            Load_Venue_Administrator(Administrator_List, 0)
            For i = 0 To Administrator_List.Items.Count - 1
                If ComboItemD(Administrator_List, i) = pass2 Then
                    Administrator_List.SelectedIndex = i
                End If
            Next
        Catch ex As Exception
            Dim method As String = ""
            err("Administrator Booking Add Event", ex, method, 0)
        End Try
    End Sub
End Class
