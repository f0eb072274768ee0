' Loads a family record's portraits, personal details and group memberships into the Editor form,
' and sets the toolbar and status-bar indicators that show whether portraits, notes and library
' loans exist. Portraits are found from image files named after the surname id or each listed
' person's id. The personal loaders read rows through Open_Family_DB.Family_Row by table code and
' write them into list controls, grids and the Detail_Data and Detail_Hidden arrays. The Shown
' handler drives start-up, either setting up a new family file or loading an existing one, and
' then raises the flags that let edits and portrait clicks proceed. Portrait state is shared
' through form fields such as Portrait_memory, last_portrait_load_active and Blank_photo_active,
' which these methods read and reset.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Data.SqlClient
Imports TXTextControl
Imports System.IO
Imports GrapeCity.ActiveReports.Export.Pdf
Imports System.Runtime.InteropServices

Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the portrait list for a family from the files on disk: up to three family portraits
    ''' named A, B or C followed by the surname id, then one entry per adult and child whose person
    ''' id has a file, in list order. For surname id 42 the family files checked are A42.jpg,
    ''' B42.jpg and C42.jpg under Portrait_Path. It then either shows the no-portrait state or picks
    ''' which entry to select.
    ''' </summary>
    Public Sub Check_Portrait_Records(ByVal surname_id As Integer)
        ' Stays 0 while nothing is found; any found file sets it to -1, which decides the branch
        ' at the end.
        Dim no_portraits As Integer = 0
        Dim portrait_within As String = ""
        Portrait_listbox.Items.Clear()
        If IO.File.Exists(SOLTEREL.Startup_Shutdown.Portrait_Path & "A" & surname_id & ".jpg") Then
            portrait_within = SOLTEREL.Startup_Shutdown.Portrait_Path & "A" & surname_id & ".jpg"
            CommonClass.ListBuild12(Portrait_listbox, portrait_within, "Family Portrait 1")
            no_portraits = -1
        End If
        If IO.File.Exists(SOLTEREL.Startup_Shutdown.Portrait_Path & "B" & surname_id & ".jpg") Then
            portrait_within = SOLTEREL.Startup_Shutdown.Portrait_Path & "B" & surname_id & ".jpg"
            CommonClass.ListBuild12(Portrait_listbox, portrait_within, "Family Portrait 2")
            no_portraits = -1
        End If
        If IO.File.Exists(SOLTEREL.Startup_Shutdown.Portrait_Path & "C" & surname_id & ".jpg") Then
            portrait_within = SOLTEREL.Startup_Shutdown.Portrait_Path & "C" & surname_id & ".jpg"
            CommonClass.ListBuild12(Portrait_listbox, portrait_within, "Family Portrait 3")
            no_portraits = -1
        End If
        Dim persons_id As Integer
        Dim persons_desc As String
        ' Adult_list and Child_list must already hold Editor_ItemData items for this family, since
        ' their Person_id values name the per-person files.
        For x = 0 To Adult_list.Items.Count - 1
            persons_id = CType(Adult_list.Items.Item(x), Editor_Class.Editor_ItemData).Person_id
            portrait_within = SOLTEREL.Startup_Shutdown.Portrait_Path & persons_id & ".jpg"
            If IO.File.Exists(portrait_within) Then
                ' The entry text is the person's list description plus "'s Portrait", the same
                ' kind of text that Portrait_memory is later matched against.
                persons_desc = SOLTEREL.CommonClass.ListDesc(Adult_list, x) & "'s Portrait"
                CommonClass.ListBuild12(Portrait_listbox, portrait_within, persons_desc)
                no_portraits = -1
            End If
        Next
        For x = 0 To Child_list.Items.Count - 1
            persons_id = CType(Child_list.Items.Item(x), Editor_Class.Editor_ItemData).Person_id
            portrait_within = SOLTEREL.Startup_Shutdown.Portrait_Path & persons_id & ".jpg"
            If IO.File.Exists(portrait_within) Then
                persons_desc = SOLTEREL.CommonClass.ListDesc(Child_list, x) & "'s Portrait"
                CommonClass.ListBuild12(Portrait_listbox, portrait_within, persons_desc)
                no_portraits = -1
            End If
        Next x
        ' With no files, the loaded-portrait name is cleared and the toolbar falls back to its
        ' empty state.
        If no_portraits = 0 Then
            current_portrait_loaded = ""
            Toggle_Portrait_image(0)
        Else
            ' Any exception while reading the saved index is swallowed and the code continues with
            ' the memory or default selection.
            Try
                ' The stored index is tried only while this flag is -1; it is set to 0 first so a
                ' failed or out-of-range lookup is not retried on later calls, and set back to -1
                ' only when a stored index is applied.
                If last_portrait_load_active = -1 Then
                    last_portrait_load_active = 0
                    ' Table code 23 holds the saved Last_Portrait value. Only indices from 1 up to
                    ' the list count minus one are restored; 0, negatives (clamped to 0) and
                    ' values past the end fall through to the normal selection below. With three
                    ' entries, a stored 2 selects the third entry, while a stored 3 is ignored.
                    For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(23, "")
                        Last_portrait_loaded = SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "Last_Portrait")
                        If Last_portrait_loaded < 0 Then Last_portrait_loaded = 0
                        If Last_portrait_loaded < Portrait_listbox.Items.Count And Last_portrait_loaded > 0 Then
                            last_portrait_load_active = -1
                            Portrait_listbox.Refresh()
                            ' Setting SelectedIndex raises the list's selection handler; DoEvents
                            ' before and after lets the refresh and that handler's UI work finish.
                            Application.DoEvents()
                            Portrait_listbox.SelectedIndex = Last_portrait_loaded
                            Application.DoEvents()
                            ' Jumps past the memory and default selection straight to the labelled
                            ' call that switches the indicator to its active state, so a restored
                            ' index is not overwritten.
                            GoTo 78
                        End If
                    Next r1
                End If
            Catch ex As Exception
            End Try
            ' When Portrait_memory holds a description, every entry whose text matches is selected
            ' in turn, so with duplicates the last match stays selected and with no match nothing
            ' is selected.
            If Len(Portrait_memory) > 0 Then
                For x = 0 To Portrait_listbox.Items.Count - 1
                    If SOLTEREL.CommonClass.ListDesc(Portrait_listbox, x) = Portrait_memory Then
                        Portrait_listbox.Refresh()
                        Application.DoEvents()
                        Portrait_listbox.SelectedIndex = x
                        Application.DoEvents()
                    End If
                Next
            Else
                Application.DoEvents()
                ' Going to -1 before 0 makes the move to the first entry a real index change, so
                ' the selection handler fires even if the first entry was already selected.
                Portrait_listbox.SelectedIndex = -1
                Application.DoEvents()
                Portrait_listbox.SelectedIndex = 0
                Application.DoEvents()
            End If
78:         Toggle_Portrait_image(-1)
        End If
        ' Cleared on every call so a remembered description applies to one rebuild only.
        Portrait_memory = ""
    End Sub
    ''' <summary>
    ''' An sw of 0 shows the no-portrait state and, unless a new family file is being loaded, puts a
    ''' silhouette in the portrait box via Blank_Photos; any other value shows the active icon and
    ''' status text.
    ''' </summary>
    Public Sub Toggle_Portrait_image(ByVal sw As Integer)
        If sw = 0 Then
            Tool_Portrait.Image = My.Resources.Portrait_none
            ' Blank_photo_active is -1 while the empty state is shown and 0 once portraits exist.
            Blank_photo_active = -1
            If loading_new_family_file = 0 Then Blank_Photos()
            ToolStripStatus_Portrait.Text = ""
            Tab_Portrait.ImageIndex = 0
            Exit Sub
        End If
        Blank_photo_active = 0
        Tab_Portrait.ImageIndex = 1
        Tool_Portrait.Image = My.Resources.Portrait_active
        ToolStripStatus_Portrait.Text = "Family Portraits Exist"
    End Sub
    ''' <summary>
    ''' Same pattern for the notes indicator: sw 0 clears it, any other value marks notes as
    ''' present.
    ''' </summary>
    Public Sub Toggle_Notes_image(ByVal sw As Integer)
        If sw = 0 Then
            Tool_Notes.Image = My.Resources.notes_none
            ToolStripStatus_Notes.Text = ""
            Exit Sub
        End If
        Tool_Notes.Image = My.Resources.notes_active
        ToolStripStatus_Notes.Text = "Family Notes Exist"
    End Sub
    ''' <summary>
    ''' Library loans are detected only from whether the loaded dataset's Table_21 has rows; zero
    ''' rows gives the empty icon and a blank status.
    ''' </summary>
    Public Sub Check_Library_Records()
        If Startup_Shutdown.Family_Load_Dataset.Tables("Table_21").Rows.Count = 0 Then
            Tool_library.Image = My.Resources.library_none
            ToolStripStatus_Library.Text = ""
        Else
            Tool_library.Image = My.Resources.library_active
            ToolStripStatus_Library.Text = "Library Items on Loan"
        End If
    End Sub
    ''' <summary>
    ''' Fills this person's status, group, ministry, medical, relationship, date, flexi and
    ''' mailing-list controls from the family data, one Family_Row table code per section, each
    ''' filtered by person_id. The controls are only appended to here, never cleared.
    ''' </summary>
    Private Sub Load_Personal_groups(ByVal Person_id As Integer)
        Dim surname As String
        Dim Relationship_id As Integer
        Dim Relationship_key_ID As Integer
        Dim Relationship_Person_Surname As String
        Dim Relationship_Person_id As Integer
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(5, "person_id=" & Person_id)
            CommonClass.ListBuild(B_Status, DataRow_Retrieve_Data.Mrow(r1, "status"), DataRow_Retrieve_Data.Mrow(r1, "status_id"))
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(6, "person_id=" & Person_id)
            CommonClass.ListBuild(B_Group, DataRow_Retrieve_Data.Mrow(r1, "group1"), DataRow_Retrieve_Data.Mrow(r1, "group_id"))
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(7, "person_id=" & Person_id)
            ' A ministry_type of 1 goes to the active list; any other value, including 0, goes to
            ' the potential list.
            If DataRow_Retrieve_Data.Mrow(r1, "ministry_type") = 1 Then
                CommonClass.ListBuild(B_Active, DataRow_Retrieve_Data.Mrow(r1, "ministry"), DataRow_Retrieve_Data.Mrow(r1, "ministry_id"))
            Else
                CommonClass.ListBuild(B_Potential, DataRow_Retrieve_Data.Mrow(r1, "ministry"), DataRow_Retrieve_Data.Mrow(r1, "ministry_id"))
            End If
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(8, "person_id=" & Person_id)
            ' Medical entries carry their notes as well, through ListBuild10.
            CommonClass.ListBuild10(B_Medical, DataRow_Retrieve_Data.Mrow(r1, "medical"), DataRow_Retrieve_Data.Mrow(r1, "medical_id"), DataRow_Retrieve_Data.Mrow(r1, "medical_notes"))
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(9, "person_id=" & Person_id)
            surname = DataRow_Retrieve_Data.Mrow(r1, "Relationship")
            Relationship_id = DataRow_Retrieve_Data.Mrow(r1, "Relationship_id")
            Relationship_key_ID = SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "Relationship_Key_ID")
            ' The shared Global_listbox is cleared and refilled for each relationship row with the
            ' people linked by its Relationship_Key_ID (table code 10), then handed to ListBuild11
            ' with that relationship, so its contents belong only to the current relationship.
            SOLTEREL.Startup_Shutdown.Global_listbox.Items.Clear()
            For Each r3 In SOLTEREL.Open_Family_DB.Family_Row(10, "Relationship_Key_ID=" & Relationship_key_ID)
                ' People are shown as surname then name, separated by a space.
                Relationship_Person_Surname = DataRow_Retrieve_Data.Mrow(r3, "Surname") & " " & DataRow_Retrieve_Data.Mrow(r3, "Name")
                Relationship_Person_id = DataRow_Retrieve_Data.Mrow(r3, "Relationship_people_id")
                SOLTEREL.CommonClass.ListBuild(SOLTEREL.Startup_Shutdown.Global_listbox, Relationship_Person_Surname, Relationship_Person_id)
            Next
            CommonClass.ListBuild11(B_Relationship, surname, Relationship_id, SOLTEREL.Startup_Shutdown.Global_listbox)
        Next
        Dim rw1 As Integer
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(11, "person_id=" & Person_id)
            rw1 = B_In_Date.Rows.Add
            ' The surname variable is reused here to hold the formatted date text.
            surname = Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(r1, "in_date"))
            ' Date text containing 1800 has its last four characters replaced by XXXX, so
            ' 12/05/1800 becomes 12/05/XXXX.
            If InStr(1, surname, "1800") > 0 Then surname = CommonFunction.Left1(surname, Len(surname) - 4) & "XXXX"
            ' Grid cells are filled by position: description, tagged flag, date text, then the
            ' in_Date_id key, so B_In_Date's column order must match.
            B_In_Date.Rows.Item(rw1).Cells(0).Value = DataRow_Retrieve_Data.Mrow(r1, "Date_Description")
            B_In_Date.Rows.Item(rw1).Cells(1).Value = DataRow_Retrieve_Data.Mrow(r1, "in_date_tagged")
            B_In_Date.Rows.Item(rw1).Cells(2).Value = surname
            B_In_Date.Rows.Item(rw1).Cells(3).Value = DataRow_Retrieve_Data.Mrow(r1, "in_Date_id")
        Next
        Dim rw2 As Integer
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(12, "person_id=" & Person_id)
            rw2 = B_Flexi.Rows.Add
            ' B_Flexi uses the same positional layout: value, tagged flag, field name, then the
            ' flexi_id key.
            B_Flexi.Rows.Item(rw2).Cells(0).Value = DataRow_Retrieve_Data.Mrow(r1, "flexi")
            B_Flexi.Rows.Item(rw2).Cells(1).Value = DataRow_Retrieve_Data.Mrow(r1, "flexi_Tagged")
            B_Flexi.Rows.Item(rw2).Cells(2).Value = DataRow_Retrieve_Data.Mrow(r1, "flexi_field")
            B_Flexi.Rows.Item(rw2).Cells(3).Value = DataRow_Retrieve_Data.Mrow(r1, "flexi_id")
        Next
        ' Table code 13 holds mailing-list memberships; List_Type 2 rows go to the SMS list and
        ' List_Type 1 rows to the email list.
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(13, "person_id=" & Person_id & " AND List_Type = 2")
            SOLTEREL.CommonClass.ListBuild(B_Sms, SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "list_name"), SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "list_id"))
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(13, "person_id=" & Person_id & " AND List_Type = 1")
            SOLTEREL.CommonClass.ListBuild(B_email, SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "list_name"), SOLTEREL.DataRow_Retrieve_Data.Mrow(r1, "list_id"))
        Next
    End Sub
    ''' <summary>
    ''' Copies one person's details into Detail_Data and Detail_Hidden: the condition code and
    ''' preferred name come from the passed row, the rest from table codes 2, 3 and 4 filtered by
    ''' person_id. Slots are overwritten only when a row exists, so with no rows they keep earlier
    ''' values, and with several rows the last one wins.
    ''' </summary>
    Private Sub Load_Personal_Details(ByVal Row_Person As DataRow, ByVal Person_id As Integer)
        Find_Individual_Condition(Row_Person)
        Detail_Data(4) = DataRow_Retrieve_Data.Mrow(Row_Person, "Preferred_Name")
        Detail_Hidden(2) = DataRow_Retrieve_Data.Mrow(Row_Person, "Preferred_Name_hidden")
        Dim dte As String
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(2, "person_id=" & Person_id)
            Detail_Data(1) = DataRow_Retrieve_Data.Mrow(r1, "Gender")
            Detail_Data(3) = DataRow_Retrieve_Data.Mrow(r1, "Title")
            Detail_Data(5) = DataRow_Retrieve_Data.Mrow(r1, "middle_name")
            ' Birthdate text goes through the same 1800-to-XXXX masking used for the in-date grid.
            dte = SOLTEREL.Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(r1, "Birthdate"))
            If InStr(1, dte, "1800") > 0 Then dte = CommonFunction.Left1(dte, Len(dte) - 4) & "XXXX"
            Detail_Data(6) = dte
            Detail_Data(7) = DataRow_Retrieve_Data.Mrow(r1, "other_surname")
            Detail_Data(8) = DataRow_Retrieve_Data.Mrow(r1, "Mobile_phone")
            Detail_Data(9) = DataRow_Retrieve_Data.Mrow(r1, "Personal_email")
            Detail_Data(10) = DataRow_Retrieve_Data.Mrow(r1, "business_phone")
            Detail_Data(11) = DataRow_Retrieve_Data.Mrow(r1, "business_fax")
            Detail_Data(12) = DataRow_Retrieve_Data.Mrow(r1, "business_email")
            Detail_Data(14) = DataRow_Retrieve_Data.Mrow(r1, "School_Year")
            Detail_Hidden(0) = DataRow_Retrieve_Data.Mrow(r1, "Bussiness_hidden")
            Detail_Hidden(1) = DataRow_Retrieve_Data.Mrow(r1, "Title_hidden")
            Detail_Hidden(3) = DataRow_Retrieve_Data.Mrow(r1, "middle_hidden")
            Detail_Hidden(4) = DataRow_Retrieve_Data.Mrow(r1, "birthdate_hidden")
            Detail_Hidden(5) = DataRow_Retrieve_Data.Mrow(r1, "surname_hidden")
            Detail_Hidden(6) = DataRow_Retrieve_Data.Mrow(r1, "mobile_hidden")
            Detail_Hidden(7) = DataRow_Retrieve_Data.Mrow(r1, "email_hidden")
            Detail_Hidden(8) = DataRow_Retrieve_Data.Mrow(r1, "bussiness_phone_hidden")
            Detail_Hidden(9) = DataRow_Retrieve_Data.Mrow(r1, "Bussiness_fax_hidden")
            Detail_Hidden(10) = DataRow_Retrieve_Data.Mrow(r1, "bussiness_email_hidden")
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(3, "person_id=" & Person_id)
            ' Slot 2 receives the occupation id from table code 3, not a name.
            Detail_Data(2) = DataRow_Retrieve_Data.Mrow(r1, "Occupation_id")
        Next
        For Each r1 In SOLTEREL.Open_Family_DB.Family_Row(4, "person_id=" & Person_id)
            ' Slot 13 holds the personal PIN from table code 4.
            Detail_Data(13) = DataRow_Retrieve_Data.Mrow(r1, "personal_pin")
        Next
    End Sub
    ''' <summary>
    ''' Sets Detail_Data(0) to one condition code from the person's flags, checked in fixed
    ''' priority: Active 0, Privacy 1, Prospect 2, Archive 3, Contact 4, Decease 5. The first flag
    ''' equal to 1 wins, so a person with Prospect and Archive both set gets 2. If no flag is 1 the
    ''' slot is left unchanged.
    ''' </summary>
    Private Sub Find_Individual_Condition(ByVal Row_Person As DataRow)
        If DataRow_Retrieve_Data.Mrow(Row_Person, "Active") = 1 Then
            Detail_Data(0) = 0
        Else
            If DataRow_Retrieve_Data.Mrow(Row_Person, "Privacy") = 1 Then
                Detail_Data(0) = 1
            Else
                If DataRow_Retrieve_Data.Mrow(Row_Person, "Prospect") = 1 Then
                    Detail_Data(0) = 2
                Else
                    If DataRow_Retrieve_Data.Mrow(Row_Person, "Archive") = 1 Then
                        Detail_Data(0) = 3
                    Else
                        If DataRow_Retrieve_Data.Mrow(Row_Person, "Contact") = 1 Then
                            Detail_Data(0) = 4
                        Else
                            If DataRow_Retrieve_Data.Mrow(Row_Person, "Decease") = 1 Then Detail_Data(0) = 5
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when the form first appears: loads groups, resets the change trackers, then acts on
    ''' Startup_Shutdown.pass1, where 1 sets up a new family file and 2 loads the family whose
    ''' surname id is in pass2, falling back to new-file setup when Load_family_file returns -1.
    ''' Errors go to Error_Control.err.
    ''' </summary>
    Private Sub Editor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            CommonSub.CursorBusy()
            Application.DoEvents()
            ' The busy cursor is set again after the message queue is pumped, so it holds through
            ' the loading that follows.
            CommonSub.CursorBusy()
            Load_In_Groups()
            personal_information_change = 0
            change_position = -1
            master_change_position = -1
            Loading_Setups = 0
            If Startup_Shutdown.pass1 = 1 Then
                Setup_New_Family_File(0)
            End If

            If Startup_Shutdown.pass1 = 2 Then

                Surname_Id = Startup_Shutdown.pass2
                If Load_family_file() = -1 Then Setup_New_Family_File(-1)
            End If
            ' Edits, portrait opening and delayed portrait clicks are switched to -1 only after
            ' loading, so any handler checking them during the load sees their earlier values.
            alter_Change_allowed = -1
            CommonSub.CursorFree()
            Can_Open_Portrait = -1
            Application.DoEvents()
            Application.DoEvents()
            Delay_Portrait_Click = -1

        Catch ex As Exception
            Error_Control.err("Editor shown Event", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Shows one of nine silhouette images and its label according to
    ''' Startup_Shutdown.Current_Blank_Photo; a value outside 1 to 9 leaves the image and label as
    ''' they were. The up and down portrait buttons are enabled in every case.
    ''' </summary>
    Public Sub Blank_Photos()
        Select Case SOLTEREL.Startup_Shutdown.Current_Blank_Photo
            Case 1
                Family_Portrait.Image = My.Resources.Blank_1
                portrait_name_label.Text = "Silhouette 1"
            Case 2
                Family_Portrait.Image = My.Resources.Blank_2
                portrait_name_label.Text = "Silhouette 2"
            Case 3
                Family_Portrait.Image = My.Resources.Blank_3
                portrait_name_label.Text = "Silhouette 3"
            Case 4
                Family_Portrait.Image = My.Resources.Blank_4
                portrait_name_label.Text = "Silhouette 4"
            Case 5
                Family_Portrait.Image = My.Resources.Blank_5
                portrait_name_label.Text = "Silhouette 5"
            Case 6
                Family_Portrait.Image = My.Resources.Blank_6
                portrait_name_label.Text = "Silhouette 6"
            Case 7
                Family_Portrait.Image = My.Resources.Blank_7
                portrait_name_label.Text = "Silhouette 7"
            Case 8
                Family_Portrait.Image = My.Resources.Blank_8
                portrait_name_label.Text = "Silhouette 8"
            Case 9
                Family_Portrait.Image = My.Resources.Blank_9
                portrait_name_label.Text = "Silhouette 9"
        End Select
        Portrait_up.Enabled = True
        Portrait_down.Enabled = True
    End Sub

End Class
