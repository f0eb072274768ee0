' Loads a family file from the database into the Editor form and fills its family, member,
' address, contact, event, date, visitation, memo and notes controls. Load_family_file drives the
' whole sequence: it clears cloud-edit state, resets the form and opens the file by Surname_Id. It
' then reads the record sets that Family_Row returns by index, locks the file, adds each member to
' the adult or child list, and calls the Load_Common_* and Check_* routines to fill the shared
' family data. Updating_Records_Dont_Change_Anything stays set while controls are being filled and
' is cleared only after a successful load.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Media
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ApplicationServices
Imports SOLTEREL.Custom_Report.Fml_Report_Code
Imports SOLTEREL.Editor_Class
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports Microsoft.SqlServer
Imports MailBee.Mime
Imports TXTextControl
Imports GrapeCity.ActiveReports.Document.Section
Partial Public Class Editor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns cx_false when the file has loaded and cx_true when the load stopped: the family row
    ''' is gone, the lock was refused, or an exception was caught and passed to Error_Control.
    ''' </summary>
    Private Function Load_family_file() As Integer
        Dim Family_Found As Integer
        Dim Position As Integer
        Try

            ' Cloud edit state from any previously open file is cleared first, so
            ' Cloud_Edit_File_Name is only refilled from this family's header row when
            ' Cloud_Active is set.
            Cloud_Zip.Clean_Cloud_Edit()
            Cloud_Edit_File_Name = ""
            Cloud_File_Save_Mode = 0

            Family_File_Mode = 2
            ' loading_new_family_file is set only for the duration of Reset_Family_File and is
            ' cleared straight after it.
            loading_new_family_file = cx_true

            Reset_Family_File()
            loading_new_family_file = cx_false
            Updating_Records_Dont_Change_Anything = cx_true

            ' The four placeholder columns are added only while the grid has no columns yet, so
            ' loading another family later does not add a second set.
            If B_In_Date.ColumnCount = cx_false Then
                B_In_Date.Columns.Add("Col1", "Col1")
                B_In_Date.Columns.Add("Col2", "Col2")
                B_In_Date.Columns.Add("Col3", "Col3")
                B_In_Date.Columns.Add("Col4", "Col4")
            End If

            If B_Flexi.ColumnCount = cx_false Then
                B_Flexi.Columns.Add("Col1", "Col1")
                B_Flexi.Columns.Add("Col2", "Col2")
                B_Flexi.Columns.Add("Col3", "Col3")
                B_Flexi.Columns.Add("Col4", "Col4")
            End If

            ' Open_Family_File must run before any Family_Row call, because every later section
            ' reads the result sets it makes available through that indexer.
            Open_Family_File(Surname_Id)

            ' Result set 0 is the family header. The loop sets Family_Found only if at least one
            ' row comes back, and a later row would overwrite the fields of an earlier one.
            For Each drow As DataRow In Family_Row(0, "")

                Family_Found = cx_true

                Surname.Text = DataRow_Retrieve_Data.Mrow(drow, "Surname")
                File_created.Text = Date_Short_Time(DataRow_Retrieve_Data.Mrow(drow, "Created"))
                File_Last_edit.Text = Date_Short_Time(DataRow_Retrieve_Data.Mrow(drow, "last_edit"))
                Family_Condition.SelectedIndex = CInt(DataRow_Retrieve_Data.Mrow(drow, "Condition"))
                If Cloud_Active = cx_true Then
                    Cloud_Edit_File_Name = DataRow_Retrieve_Data.Mrow(drow, "Cloud_Edit_File_Name")
                End If

            Next

            Cloud_Family_ID = Surname_Id

            ' A missing header row means the family no longer exists, so the load stops before any
            ' lock is taken and Global_Change is cleared.
            If Family_Found = cx_false Then
                MsgBox("Unable to load this family file as the file has been removed by another person", MsgBoxStyle.Information, Pc)
                Global_Change = cx_false
                Return cx_true
            End If

            ' The lock held on the previously loaded family, recorded in lock_memory, is released
            ' before this family is locked. lock_memory is updated only after Lock_Family_File
            ' succeeds.
            Unlock_Family_File(lock_memory)

            If Lock_Family_File(Surname_Id) = cx_false Then
                Global_Change = cx_false
                Return cx_true
            End If

            lock_memory = Surname_Id
            CursorBusy()

            Text = $"{Surname.Text} Family File"
            If Developer_Edition = cx_true Then
                Text &= $" (Family ID ={Surname_Id})"
            End If

            If security_mode = cx_true Then
                If security_level(31) = cx_true Then Text &= " (Read Only)"
            End If

            Setup_Caption(Me)

            If Len(File_created.Text) > cx_false Then
                ToolStrip_created_date.Text = $"File Created: {File_created.Text}"
            Else
                ToolStrip_created_date.Text = ""
            End If
            If Len(File_Last_edit.Text) > cx_false Then
                ToolStrip_Edit_Date.Text = $"File Last Edit: {File_Last_edit.Text}"
            Else
                ToolStrip_Edit_Date.Text = ""
            End If

            ' Starting at -1 means the first member row increments the counter to slot 0, the
            ' second to slot 1, and so on. change_position is copied from it for each member.
            master_change_position = -1

            For Each Drow As DataRow In Family_Row(1, "")
                master_change_position += 1
                Redim_change_objects()

                change_position = master_change_position
                Reset_B_Objects()
                Person_Id = CInt(Mrow(Drow, "Person_id"))

                ' Position1 1 sets the primary marital status and 2 the secondary; other positions
                ' leave both unchanged.
                Select Case CInt(Mrow(Drow, "Position1"))
                    Case 1
                        Family_Status_Primary = CInt(Mrow(Drow, "Marital_Fixed"))
                    Case 2
                        Family_Status_Secondary = CInt(Mrow(Drow, "Marital_Fixed"))
                End Select

                ' Positions below 3 (the primary and secondary) go to Adult_list, and every other
                ' position goes to Child_list through the same Add_New_Person call.
                Select Case CInt(Mrow(Drow, "Position1"))
                    Case Is < 3
                        Position = cx_true
                    Case Else
                        Position = cx_false
                End Select

                Temp_Name.Text = View_True_Given_Name(Drow, "Name")
                Load_Personal_Details(Drow, Person_Id)
                Load_Personal_groups(Person_Id)
                If Position = cx_true Then
                    Editor_Control.Add_New_Person(Position, Person_Id, change_position, Adult_list, Family_Members, Temp_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                Else
                    Editor_Control.Add_New_Person(Position, Person_Id, change_position, Child_list, Family_Members, Temp_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                End If
            Next

            Load_Common_Family_Address()
            Load_Common_Family_group_data()
            Load_File_Memo()
            Check_Library_Records()

            last_portrait_load_active = cx_true
            Check_Portrait_Records(Surname_Id)

            Check_Notes_Records(Surname_Id)


            ' The first adult is loaded into the individual panel. updating_list is raised only
            ' around Family_Editor_Load_Individual_Data and cleared straight after it.
            memr = cx_true
            list_type = 1
            updating_list = cx_true
            People_Editor_Buttons(cx_true)
            List_Box_Memory_Postion = Adult_list.SelectedIndex
            Family_Editor_Load_Individual_Data(Adult_list)
            updating_list = cx_false
            Grid_Master_Menu_SelectionChanged(New Object(), Dummy)
            Grid_Master_Menu.Focus()

            ' The combined member list is rebuilt only after all member rows have been added, so
            ' that Adult_list and Child_list are both complete.
            Editor_Control.Rebuild_Family_Members_List(Adult_list, Child_list, Family_Members, User_Family_Members)

            CursorFree()
            Reset_Grids()

            Family_Members.SelectedIndex = cx_false
            Editor_Control.Turn_master_family_list_enable_on_off(User_Family_Members)
            Reset_change_objects()

            Turn_Toolbar_On()

            ' Cleared only on the success path, after all controls have been filled and the change
            ' objects reset.
            Updating_Records_Dont_Change_Anything = cx_false

            Test_Cloud_Ability_To_Save()
            Return cx_false

        Catch ex As Exception
            Error_Control.err("Editor Load Family", ex, "", 0)
            Return cx_true
        End Try

    End Function
    ''' <summary>
    ''' Clears the highlight on the current row of the Flexi and In-date grids. On Error Resume Next
    ''' skips any statement that throws, for example when a grid has rows but CurrentRow is Nothing.
    ''' </summary>
    Public Sub Reset_Grids()
        On Error Resume Next
        If Flexi_List.Rows.Count > 0 Then
            If Flexi_List.CurrentRow.Index > -1 Then Flexi_List.Rows(Flexi_List.CurrentRow.Index).Selected = False
        End If
        If In_date_list.Rows.Count > 0 Then
            If In_date_list.CurrentRow.Index > -1 Then In_date_list.Rows(In_date_list.CurrentRow.Index).Selected = False
        End If
    End Sub
    ''' <summary>
    ''' Clears family and personal details and both member lists. Both change positions go back to
    ''' -1 so the next member load starts at slot 0.
    ''' </summary>
    Private Sub Reset_Family_File()
        Reset_Family_Details()
        Reset_Personal_Details()

        Rebuild_Indiviudal_Change()
        Reset_All_Menu_Master_personal_colour()
        Adult_list.Items.Clear()
        Child_list.Items.Clear()
        change_position = -1
        master_change_position = -1
    End Sub
    ''' <summary>
    ''' Fills the contact, family group, event, date and visitation lists and the visit target from
    ''' result sets 16 to 20 and 24. Each list's label is enabled only when the list ends up with at
    ''' least one row.
    ''' </summary>
    Public Sub Load_Common_Family_group_data()

        Dim dstring As String
        Dim occurence As Integer

        For Each drow As DataRow In Family_Row(16, "")
            Dim Row_Num As Integer = Other_Contacts.Rows.Add
            Other_Contacts.Rows(Row_Num).Cells(0).Value = Mrow(drow, "contact")
            Other_Contacts.Rows(Row_Num).Cells(1).Value = Mrow(drow, "phone")
        Next

        If Other_Contacts.Rows.Count > cx_false Then
            Other_contacts_label.Enabled = True
        Else
            Other_contacts_label.Enabled = False
        End If

        For Each drow As DataRow In Family_Row(17, "")
            ' Each family group goes into Family_group_list together with its family_group_id.
            ListBuild(Family_group_list, Mrow(drow, "group1"), Mrow(drow, "family_group_id"))
        Next


        For Each drow As DataRow In Family_Row(18, "")
            Dim Row_Num As Integer = family_event.Rows.Add
            dstring = Date_Short_Time(Mrow(drow, "event_date"))
            ' A formatted date containing 1800 has its last four characters replaced. For example,
            ' "03/07/1800" has length 10, so Left1 keeps "03/07/" and the shown text is
            ' "03/07/XXXX". The year is hidden only when the formatted text ends with it.
            If InStr(1, dstring, "1800") > cx_false Then
                dstring = $"{CommonFunction.Left1(dstring, Len(dstring) - 4)}XXXX"
            End If
            family_event.Rows(Row_Num).Cells(0).Value = dstring
            family_event.Rows(Row_Num).Cells(1).Value = Mrow(drow, "event")
        Next
        If family_event.Rows.Count > cx_false Then
            event_label.Enabled = True
        Else
            event_label.Enabled = False
        End If

        For Each drow As DataRow In Family_Row(19, "")
            Dim Row_Num As Integer = Family_date_list.Rows.Add
            Family_date_list.Rows(Row_Num).Cells(0).Value = Mrow(drow, "date_description")
            Family_date_list.Rows(Row_Num).Cells(1).Value = Mrow(drow, "family_date_tagged")
            ' Cell 3 holds the record id, while cell 2 receives the formatted date below, so the
            ' date goes into the column between the tag and the id.
            Family_date_list.Rows(Row_Num).Cells(3).Value = Mrow(drow, "family_date_id")
            dstring = Date_Short_Time(Mrow(drow, "family_date"))
            If InStr(1, dstring, "1800") > cx_false Then
                dstring = $"{CommonFunction.Left1(dstring, Len(dstring) - 4)}XXXX"
            End If
            Family_date_list.Rows(Row_Num).Cells(2).Value = dstring
        Next
        If Family_date_list.Rows.Count > cx_false Then
            family_date_label.Enabled = True
        Else
            family_date_label.Enabled = False
        End If

        ' loading_visitation is set only while the visitation rows are being added and is cleared
        ' straight after the loop.
        loading_visitation = cx_true

        occurence = cx_false
        For Each drow As DataRow In Family_Row(20, "")
            Dim Row_Num As Integer = visitation_list.Rows.Add
            visitation_list.Rows(Row_Num).Cells(0).Value = Date_Short_Time(Mrow(drow, "Date1"))
            visitation_list.Rows(Row_Num).Cells(1).Value = Mrow(drow, "Requested_by")
            visitation_list.Rows(Row_Num).Cells(2).Value = Mrow(drow, "visitor")
            visitation_list.Rows(Row_Num).Cells(5).Value = Mrow(drow, "Pre_comments")
            visitation_list.Rows(Row_Num).Cells(6).Value = Mrow(drow, "Comments")
            ' Columns 3 and 4 act as Yes flags that show whether the pre-visit or post-visit
            ' comment in columns 5 and 6 has any text. An empty comment leaves its flag cell
            ' blank.
            If Len(visitation_list.Rows(Row_Num).Cells(5).Value) > cx_false Then visitation_list.Rows(Row_Num).Cells(3).Value = "Yes"
            If Len(visitation_list.Rows(Row_Num).Cells(6).Value) > cx_false Then visitation_list.Rows(Row_Num).Cells(4).Value = "Yes"
            ' Only the first visitation row returned fills the pre-visit and post-visit note
            ' boxes, so the order of result set 20 decides which visit's notes are shown.
            If occurence = cx_false Then
                occurence = cx_true
                Post_Visit_Note.Text = visitation_list.Rows(Row_Num).Cells(6).Value
                Pre_Visit_Note.Text = visitation_list.Rows(Row_Num).Cells(5).Value
            End If
        Next
        loading_visitation = cx_false

        ' Every visitation control, including the sort buttons, is enabled or disabled together
        ' depending on whether any visit rows were loaded.
        If visitation_list.Rows.Count > cx_false Then
            visitation_label.Enabled = True
            Pre_Visit_Note.Enabled = True
            Post_Visit_Note.Enabled = True
            Label72.Enabled = True
            Label53.Enabled = True
            visitation_list.Enabled = True
            Visit_Decending.Enabled = True
            Visit_Ascending.Enabled = True
        Else
            visitation_label.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
            visitation_list.Enabled = False
            Visit_Decending.Enabled = False
            Visit_Ascending.Enabled = False
        End If

        ' If result set 24 has several rows, the last row's target is the one that stays in
        ' Visit_Target.
        For Each drow As DataRow In Family_Row(24, "")
            Visit_Target.Text = Mrow(drow, "target")
        Next

    End Sub
    ''' <summary>
    ''' Memo_Opening is cleared first, so it ends up checked only when a memo row has memo_opening
    ''' equal to 1. Such a row also switches Details_Tab to index 1.
    ''' </summary>
    Public Sub Load_File_Memo()

        Memo_Opening.Checked = cx_false

        For Each drow As DataRow In Family_Row(22, "")
            File_Memo.Text = Mrow(drow, "memo_record")
            If Mrow(drow, "memo_opening") = 1 Then
                Details_Tab.SelectedIndex = 1
                Memo_Opening.Checked = cx_true
            End If
        Next

        ' The memo tab shows image 3 when memo text exists and image 2 when it is empty.
        If Len(File_Memo.Text) > cx_false Then
            Tab_FileMemo.ImageIndex = 3
        Else
            Tab_FileMemo.ImageIndex = 2
        End If


    End Sub
    ''' <summary>
    ''' Fills the family phone, email and address fields and the hidden flags from result set 14. It
    ''' also sets the move button image from transfer_exists, sets the registry-link button from set
    ''' 25, and selects the residential and postal suburbs from set 15.
    ''' </summary>
    Public Sub Load_Common_Family_Address()

        Dim Loc_Id As Integer
        Dim Found As Integer

        For Each drow As DataRow In Family_Row(14, "")
            Phone_hidden.Checked = Mrow(drow, "phone_hidden")
            Residential_Hidden.Checked = Mrow(drow, "res_hidden")
            Postal_Hidden.Checked = Mrow(drow, "post_hidden")
            Family_fax_hidden.Checked = Mrow(drow, "family_fax_hidden")
            Family_email_hidden.Checked = Mrow(drow, "family_email_hidden")
            Family_mobile_hidden.Checked = Mrow(drow, "family_mobile_hidden")
            Transfer_Exists = Mrow(drow, "transfer_exists")
            If Transfer_Exists = cx_false Then
                Btn_Family_move.Image = My.Resources.Move_None
            Else
                Btn_Family_move.Image = My.Resources.Move_Active
            End If
            Family_Phone.Text = Mrow(drow, "phone")
            Family_fax.Text = Mrow(drow, "family_fax")
            Family_email.Text = Mrow(drow, "family_email")
            Family_email_description.Text = Mrow(drow, "family_email_description")
            Family_Mobile.Text = Mrow(drow, "family_mobile")

            Residential_street.Text = Mrow(drow, "res_street")
            Residential_street2.Text = Mrow(drow, "res_street2")
            Residential_map.Text = Mrow(drow, "res_map")
            Residential_ref.Text = Mrow(drow, "res_ref")
            Residential_state.Text = Mrow(drow, "res_state")
            Residential_country.Text = Mrow(drow, "res_country")

            Postal_street.Text = Mrow(drow, "post_street")
            Postal_street2.Text = Mrow(drow, "post_street2")
            Postal_state.Text = Mrow(drow, "post_state")
            Postal_country.Text = Mrow(drow, "post_country")

            Audio_Note = Mrow(drow, "audio_note")
            ' The play button is enabled only when the audio file exists under Audio_Path and
            ' Dont_play_audio_note_on_reload is not set. Play_audio_note decides whether the sound
            ' also starts at load time.
            If File.Exists(Audio_Path + Audio_Note) And Dont_play_audio_note_on_reload = cx_false Then
                btn_Play_audio_Note.Enabled = True
                If Play_audio_note = cx_true Then
                    Dim Sound As New SoundPlayer With {.SoundLocation = Audio_Path + Audio_Note}
                    ' Load reads the file synchronously, and SoundPlayer.Play then plays it on
                    ' another thread, so the form keeps loading without waiting for the sound to
                    ' finish.
                    Sound.Load()
                    Sound.Play()
                End If
            Else
                btn_Play_audio_Note.Enabled = False
            End If
        Next


        ' The button is enabled as soon as result set 25 returns a row. The loop exits on that
        ' first row, and Found stays unset when the set is empty.
        For Each drow As DataRow In Family_Row(25, "")
            Btn_Registry_Link.Enabled = True
            Found = cx_true
            Exit For
        Next
        If Found = cx_false Then Btn_Registry_Link.Enabled = False

        For Each drow As DataRow In Family_Row(15, "")
            ' A Type 1 row fills the residential suburb and postcode and a Type 2 row fills the
            ' postal ones; rows of any other type are ignored.
            If Mrow(drow, "Type") = 1 Then
                Loc_Id = Mrow(drow, "suburb_id")
                For Item As Integer = cx_false To Residential_suburb.Items.Count - 1
                    ' suburb_id is compared with column 1 of each combo item, and the first match
                    ' is selected. With no match the previous selection stays, but the postcode is
                    ' still overwritten.
                    If Loc_Id = ComboItemD10(Residential_suburb, 1, Item) Then
                        Residential_suburb.SelectedIndex = Item
                        Exit For
                    End If
                Next
                Residential_postcode.Text = Mrow(drow, "postcode_var")
            End If

            If Mrow(drow, "Type") = 2 Then
                Loc_Id = Mrow(drow, "suburb_id")
                For Item As Integer = cx_false To Postal_suburb.Items.Count - 1
                    If Loc_Id = ComboItemD10(Postal_suburb, 1, Item) Then
                        Postal_suburb.SelectedIndex = Item
                        Exit For
                    End If
                Next
                Postal_postcode.Text = Mrow(drow, "postcode_var")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Shows the notes indicator when any notes file exists, for example Nbpath + "G42.fll" or
    ''' "V42.fll" for family 42, or Nbpath + "&lt;person id&gt;.fll" for any adult or child. The
    ''' checks run in that order and return on the first file found.
    ''' </summary>
    Public Sub Check_Notes_Records(ByVal surname_id As Integer)

        Dim member_id As Integer

        If File.Exists(Nbpath + "G" + surname_id.ToString + ".fll") Then
            Toggle_Notes_image(cx_true)
            Exit Sub
        End If

        If File.Exists(Nbpath + "V" + surname_id.ToString + ".fll") Then
            Toggle_Notes_image(cx_true)
            Exit Sub
        End If

        For Item As Integer = cx_false To Adult_list.Items.Count - 1
            member_id = DirectCast(Adult_list.Items(Item), Editor_ItemData).Person_id

            If File.Exists(Nbpath + member_id.ToString + ".fll") Then
                Toggle_Notes_image(cx_true)
                Exit Sub
            End If
        Next

        For Item As Integer = cx_false To Child_list.Items.Count - 1
            member_id = DirectCast(Child_list.Items(Item), Editor_ItemData).Person_id

            If File.Exists(Nbpath + member_id.ToString + ".fll") Then
                Toggle_Notes_image(cx_true)
                Exit Sub
            End If
        Next

        ' Reached only when no family or member notes file was found, so the indicator is switched
        ' off.
        Toggle_Notes_image(cx_false)


    End Sub

End Class
