' Maintains the lookup lists used on family records as one tabbed form, with a list and an entry
' box per tab. The lists cover status, groups, ministries, dates, flexi fields and their
' descriptions, titles, occupations, suburbs, medical, relationships, states and countries. Load
' fills every list from the database, and edits only raise a per-tab flag in Change (or
' flexi_description_change for flexi descriptions) without writing anything. FormClosing then
' saves each flagged list through shared helpers, appending sync lines in cloud mode, unless the
' cancel button was pressed. Flexi descriptions live in slot 19 of the multiple-edit database and
' are written back whenever the flexi selection moves.
Imports System.IO

Public Class Family_Setup

    ''' <summary>
    ''' Append-mode writer for the sync file, opened in Load only when Cloud_Active is -1 and closed
    ''' in FormClosing. Otherwise it stays Nothing, so the direct writes in this form are all
    ''' guarded by the same Cloud_Active test.
    ''' </summary>
    Private Cloud_Writer As StreamWriter
    ''' <summary>
    ''' Path of the sync file, kept so FormClosing can delete the file when nothing was written to
    ''' it.
    ''' </summary>
    Private Stream_File As String

    ''' <summary>
    ''' Set to -1 once the group un-tick notice has been shown, so the notice appears at most once
    ''' per opening of the form.
    ''' </summary>
    Private done_once As Integer
    ''' <summary>
    ''' Becomes -1 on the first Activated event; until then, group check changes made while the
    ''' lists are being filled raise no notice.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Index of the tab in view, 0 to 12. It indexes Change and Item_List_Details and picks the
    ''' list and entry box returned by Find_Listbox_Active and Find_TextBox_Active.
    ''' </summary>
    Private current_tab As Integer
    ''' <summary>
    ''' One flag per tab, where -1 means that tab's list must be saved on close. Load sizes it from
    ''' Order_of_Items, giving 13 entries. Entry 4 covers only the flexi field names, not their
    ''' descriptions.
    ''' </summary>
    Private Change() As Integer
    ''' <summary>
    ''' Set to -1 by the cancel button; FormClosing then discards every pending edit.
    ''' </summary>
    Private cancel As Integer
    ''' <summary>
    ''' Flexi id whose descriptions are currently shown in Flexi_Description, or -1 when none are.
    ''' Flexi_SelectedIndexChanged writes the shown descriptions back under this id before it loads
    ''' another field's descriptions.
    ''' </summary>
    Private Last_position As Integer = -1
    ''' <summary>
    ''' Set to -1 once any flexi description has been added, moved, removed or sorted; FormClosing
    ''' and Connection_Update_Check then save slot 19.
    ''' </summary>
    Private flexi_description_change As Integer
    ''' <summary>
    ''' Set to 1 after the flexi name list gets focus and to 2 after the description list does. On
    ''' tab 4, any value other than 1 makes the Find_ functions return the description controls, and
    ''' that includes the initial 0.
    ''' </summary>
    Private flexi_focus As Integer
    ''' <summary>
    ''' Set to 1 when the state list last had focus and to 0 otherwise. On tab 12 it picks State or
    ''' Country, with Country as the default.
    ''' </summary>
    Private state_focus As Integer
    ''' <summary>
    ''' Help text per tab, shown in Description; 21 slots are allocated and load_values fills
    ''' entries 0 to 12.
    ''' </summary>
    Private Item_List_Details() As String = New String(20) {}
    ''' <summary>
    ''' While this is -1, Flexi_SelectedIndexChanged returns at once, so Import_save_flexi can move
    ''' the flexi selection without saving or loading any descriptions.
    ''' </summary>
    Private updating_import As Integer

    ''' <summary>
    ''' The body runs only on the first activation. It marks the form as loaded, then calls the item
    ''' list handler directly so the first tab's description and entry-box focus are shown.
    ''' </summary>
    Private Sub Family_Setup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If loaded = 0 Then
            loaded = -1
            CursorFree()
            Item_list_SelectedIndexChanged(Dummy, e)
        End If
    End Sub

    Private Sub Family_Setup_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ForeColorChanged

    End Sub

    Private Sub Family_Setup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()

    End Sub

    ''' <summary>
    ''' Saves every list whose Change flag is -1, then the flexi descriptions, then closes the sync
    ''' file and releases the area lock. The case numbers match the tab indices used everywhere
    ''' else, so a new tab needs a case here as well as entries in load_values and the Find_
    ''' functions. Any exception stops the remaining saves and is reported through err.
    ''' </summary>
    Private Sub Family_Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim iFlag6 As Integer

        Try
            ' Cancel skips every save, but still closes the sync file and releases the area lock.
            If cancel = -1 Then
                If Cloud_Active = -1 Then
                    Try
                        ' Errors while closing the writer are ignored so that the lock release
                        ' below still runs on the cancel path.
                        Cloud_Writer.Close()
                        Cloud_Writer.Dispose()
                    Catch ex As Exception
                        ' do nothing
                    End Try
                End If
                If Network = -1 Then
                    unlock_area(2)
                End If
                Exit Sub
            End If
            CursorBusy()

            ' When Connection_test is -1 the query set is reopened before saving. The call is made
            ' once for every flag that is set, not once in total.
            If Connection_test = -1 Then
                For iFlag6 = 0 To UBound(Change)
                    If Change(iFlag6) = -1 Then
                        Connection_Update_Check()
                    End If
                Next iFlag6
            End If

            ' Saves run in tab order 0 to 12, so the state and country tables are written last.
            ' Case 1 uses the checked-list helper with the not_active field, and case 9 uses the
            ' suburb helper, which also takes the postcode field.
            For iFlag6 = 0 To UBound(Change)
                If Change(iFlag6) = -1 Then
                    Select Case iFlag6
                        Case 0
                            ' save the Status Section
                            Save_Data_Normal_listbox(Status, iFlag6, "Status_id", "Status", "Position1", 4, Cloud_Writer)
                        Case 1
                            Save_Data_Check_listbox(Groups, iFlag6, "group_id", "group1", "Position1", "not_active", 3, Cloud_Writer)
                        Case 2
                            ' save the Ministry Section
                            Save_Data_Normal_listbox(Ministry, iFlag6, "ministry_id", "ministry", "Position1", 5, Cloud_Writer)
                        Case 3
                            ' save the Individual Dates Section
                            Save_Data_Normal_listbox(In_Date, iFlag6, "in_date_id", "date_description", "Position1", 6, Cloud_Writer)
                        Case 4
                            ' save the Flexi Fields Section
                            Save_Data_Normal_listbox(Flexi, iFlag6, "flexi_id", "Flexi", "Position1", 7, Cloud_Writer)
                        Case 5
                            ' save the Family Group Section
                            Save_Data_Normal_listbox(Fm_Group, iFlag6, "family_group_id", "group1", "Position1", 8, Cloud_Writer)
                        Case 6
                            ' Save the Family Date Section
                            Save_Data_Normal_listbox(Fm_Date, iFlag6, "fam_date_id", "date_description", "Position1", 9, Cloud_Writer)
                        Case 7
                            ' Save the Title Section
                            Save_Data_Normal_listbox(Title_setup, iFlag6, "title_id", "title", "Position1", 10, Cloud_Writer)
                        Case 8
                            'save the Occupation Setup Section
                            Save_Data_Normal_listbox(Occupation, iFlag6, "occupation_id", "occupation", "Position1", 11, Cloud_Writer)
                        Case 9
                            Save_Data_Suburb(Suburb, iFlag6, "suburb_id", "suburb", "Position1", "postcode", 12, Cloud_Writer)

                        Case 10
                            Save_Data_Normal_listbox(Medical, iFlag6, "Medical_id", "Medical", "Position1", 60, Cloud_Writer)

                        Case 11
                            Save_Data_Normal_listbox(Relationship, iFlag6, "Relationship_id", "Relationship", "Position1", 61, Cloud_Writer)
                        Case 12
                            'save the State / country Section
                            Save_state_Country()
                        Case Else
                    End Select
                End If
            Next iFlag6

            ' The handler is called first to write the currently shown descriptions into slot 19,
            ' and SaveME then writes the whole slot. Dummy stands in for the event args, which the
            ' handler does not read.
            If flexi_description_change = -1 Then
                ' save the Flexi Description
                Flexi_SelectedIndexChanged(sender, Dummy)
                Db_Family_Edit_Multiple.SaveME(19)
            End If

            ' close the Cloud File
            If Cloud_Active = -1 Then
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()

                    ' A sync file left empty because nothing was saved is deleted rather than
                    ' kept. The length check must follow Close so that buffered lines are on disk
                    ' before it runs.
                    If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                        File.Delete(Stream_File)
                    End If
                Catch ex As Exception
                    ' do nothing
                End Try
            End If

            ' unlock record control for this item at this terminal
            If Network = -1 Then
                ' unlock_area(2) runs only on a network install, after every save has finished;
                ' the cancel branch above releases the same area.
                unlock_area(2)
            End If

            CursorFree()
            Dispose()

        Catch ex As Exception
            Dim st As String = ""

            err("Family File Setup Saving Data", ex, st, 0)
        End Try
    End Sub

    Private Sub Save_state_Country()

        Dim value As String
        Dim iFlag6 As Integer

        Db_Family_Edit_Single.OpenSE("tbl_state")
        Db_Family_Edit_Single.DeleteAllRowsSE()

        value = ""
        For iFlag6 = 0 To State.Items.Count - 1
            Db_Family_Edit_Single.AddRowSE()
            Db_Family_Edit_Single.RowDataSE("state", State.Items(iFlag6).ToString)
            Db_Family_Edit_Single.UpdateRowSE()

            ' The first item starts the string, so no separator leads it; every later item is
            ' appended after the æ separator.
            If Len(value) = 0 Then
                value = State.Items(iFlag6).ToString
            Else
                value = value & "æ" & State.Items(iFlag6).ToString
            End If
        Next

        Db_Family_Edit_Single.SaveSE()

        If Cloud_Active = -1 AndAlso Len(value) > 0 Then
            Cloud_Data = "4☺12☺" & value
            Cloud_Writer.WriteLine(Cloud_Data)
        End If

        Db_Family_Edit_Single.OpenSE("tbl_country")
        Db_Family_Edit_Single.DeleteAllRowsSE()

        value = ""
        For iFlag6 = 0 To Country.Items.Count - 1
            Db_Family_Edit_Single.AddRowSE()
            Db_Family_Edit_Single.RowDataSE("country", Country.Items(iFlag6).ToString)
            Db_Family_Edit_Single.UpdateRowSE()

            If Len(value) = 0 Then
                value = Country.Items(iFlag6).ToString
            Else
                value = value & "æ" & Country.Items(iFlag6).ToString
            End If
        Next

        If Cloud_Active = -1 AndAlso Len(value) > 0 Then
            Cloud_Data = "5☺12☺" & value
            Cloud_Writer.WriteLine(Cloud_Data)
        End If

        Db_Family_Edit_Single.SaveSE()

    End Sub

    Private Sub Family_Setup_InputLanguageChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.InputLanguageChangingEventArgs) Handles Me.InputLanguageChanging

    End Sub

    ''' <summary>
    ''' Key presses that reach the form are passed, with the form's Tag, to LoadHelpKey.
    ''' </summary>
    Private Sub Family_Setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Call LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The scaling helpers bracket InitializeComponent, so the designer call must stay between
    ''' them.
    ''' </summary>
    Sub New()

        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    ''' <summary>
    ''' Opens the sync writer in cloud mode, builds the tab list and fills every list. Errors are
    ''' reported through err and leave the form open with whatever was loaded before the failure.
    ''' </summary>
    Private Sub Family_Setup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            If Cloud_Active = -1 Then
                ' The sync file path comes from Cloud_Family_File_Area_Setup, and the writer
                ' appends, so lines already in that file are kept.
                Stream_File = Cloud_Family_File_Setup.Cloud_Family_File_Area_Setup()

                Cloud_Writer = New StreamWriter(Stream_File, True)
            End If

            Call Change_To_Arial_10_Font(Groups)

            ' Btn_Import tests pass3 = 1 after the import dialogs, so pass3 starts at 0 for this
            ' form.
            pass3 = 0

            Call LoadHelp(Me)

            Dim cmdv As String

            ' An address_format of 0 keeps the state wording for tab 12. Any other value relabels
            ' the tab and its first list as towns or cities, although the data still goes to
            ' tbl_state.
            If address_format = 0 Then
                cmdv = "State / Country"
            Else
                cmdv = "Town-City / Country"
                Label6.Text = "Town / City"
            End If

            ' Labels for the item list. Entry 12 takes the address wording chosen above.
            Dim List_Of_Items(12) As String
            List_Of_Items(0) = "Status"
            List_Of_Items(1) = "Individual Groups"
            List_Of_Items(2) = "Ministry"
            List_Of_Items(3) = "Individual Dates"
            List_Of_Items(4) = "Flexi Fields"
            List_Of_Items(5) = "Family Groups"
            List_Of_Items(6) = "Family Dates"
            List_Of_Items(7) = "Title"
            List_Of_Items(8) = "Occupation"
            List_Of_Items(9) = "Suburb"
            List_Of_Items(10) = "Medical"
            List_Of_Items(11) = "Relationships"
            List_Of_Items(12) = cmdv

            ' An integer is paired with each label and passed with it to Create_List; the upper
            ' bound of this array also sizes Change.
            Dim Order_of_Items(12) As Integer
            Order_of_Items(0) = 0
            Order_of_Items(1) = 1
            Order_of_Items(2) = 2
            Order_of_Items(3) = 10
            Order_of_Items(4) = 11
            Order_of_Items(5) = 3
            Order_of_Items(6) = 4
            Order_of_Items(7) = 5
            Order_of_Items(8) = 6
            Order_of_Items(9) = 7
            Order_of_Items(10) = 8
            Order_of_Items(11) = 9
            Order_of_Items(12) = 12

            ' Change must exist before the lists are filled, because filling them can raise
            ' handlers such as In_Group_ItemCheck that write Change(current_tab).
            ReDim Change(UBound(Order_of_Items))

            Call Create_List(List_Of_Items, Order_of_Items, Item_list)
            Call Prepare_Tab(TabControl, -1)
            Call load_values()
            ' ReDim without Preserve zeroes every flag again, so changes raised while the lists
            ' were being filled are not taken as user edits.
            ReDim Change(UBound(Order_of_Items))

        Catch ex As Exception
            Dim st As String = ""

            err("Family File Setup Loading Values", ex, st, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Reopens the twelve list queries in the multiple-edit database, in the same order as the file
    ''' array in load_values, and then reopens slot 19.
    ''' </summary>
    Public Sub Connection_Update_Check()

        Db_Family_Edit_Multiple.OpenME(New String() {"Qry_status_list", "Qry_group_setup", "Qry_ministry_list", "Qry_individual_date_list", "Qry_flexi_list", "Qry_family_group_list", "Qry_family_date_list", "Qry_title_list", "Qry_occupation_list", "Qry_suburb_list", "Qry_Medical_List", "Qry_Relationship_List"})
        ' Slot 19 holds the flexi descriptions. Every description read, delete and save in this
        ' form uses that slot. Pending description edits are saved before it is reopened.
        If flexi_description_change = -1 Then Db_Family_Edit_Multiple.SaveME(19)
        Db_Family_Edit_Multiple.OpenME_Specific("Qry_flexi_Description_list", 19, -1)

    End Sub

    ''' <summary>
    ''' Fills every list from the database. The six arrays are parallel and indexed like tabs 0 to
    ''' 11: query, display field, extra field, key field, option and target list. Groups is the only
    ''' entry with option 1 and the not_active extra field, and Suburb is the only one with option 2
    ''' and postcode. The Save cases in FormClosing use the same indices, so any reorder here must
    ''' be matched there.
    ''' </summary>
    Public Sub load_values()

        ' Status, Groups, Ministry, Individual Dates etc....

        Dim file(11) As String
        file(0) = "Qry_status_list"
        file(1) = "Qry_group_setup"
        file(2) = "Qry_ministry_list"
        file(3) = "Qry_individual_date_list"
        file(4) = "Qry_flexi_list"
        file(5) = "Qry_family_group_list"
        file(6) = "Qry_family_date_list"
        file(7) = "Qry_title_list"
        file(8) = "Qry_occupation_list"
        file(9) = "Qry_suburb_list"
        file(10) = "Qry_Medical_List"
        file(11) = "Qry_Relationship_List"

        Dim field(11) As String
        field(0) = "status"
        field(1) = "group1"
        field(2) = "ministry"
        field(3) = "date_description"
        field(4) = "Flexi"
        field(5) = "group1"
        field(6) = "date_description"
        field(7) = "title"
        field(8) = "occupation"
        field(9) = "suburb"
        field(10) = "Medical"
        field(11) = "Relationship"

        Dim field2(11) As String
        field2(0) = ""
        field2(1) = "not_active"
        field2(2) = ""
        field2(3) = ""
        field2(4) = ""
        field2(5) = ""
        field2(6) = ""
        field2(7) = ""
        field2(8) = ""
        field2(9) = "postcode"
        field2(10) = ""
        field2(11) = ""

        Dim Primary_field(11) As String
        Primary_field(0) = "status_id"
        Primary_field(1) = "group_id"
        Primary_field(2) = "ministry_id"
        Primary_field(3) = "in_date_id"
        Primary_field(4) = "flexi_id"
        Primary_field(5) = "family_group_id"
        Primary_field(6) = "fam_date_id"
        Primary_field(7) = "title_id"
        Primary_field(8) = "occupation_id"
        Primary_field(9) = "suburb_id"
        Primary_field(10) = "Medical_id"
        Primary_field(11) = "Relationship_id"

        Dim Option_selection(11) As Integer
        Option_selection(0) = 0
        Option_selection(1) = 1
        Option_selection(2) = 0
        Option_selection(3) = 0
        Option_selection(4) = 0
        Option_selection(5) = 0
        Option_selection(6) = 0
        Option_selection(7) = 0
        Option_selection(8) = 0
        Option_selection(9) = 2
        Option_selection(10) = 0
        Option_selection(11) = 0


        ' I want to set the listbox's

        Dim box(11) As ListBox

        box(0) = Status
        box(1) = Groups
        box(2) = Ministry
        box(3) = In_Date
        box(4) = Flexi
        box(5) = Fm_Group
        box(6) = Fm_Date
        box(7) = Title_setup
        box(8) = Occupation
        box(9) = Suburb
        box(10) = Medical
        box(11) = Relationship


        Call ListBox_BuildME(file, box, field, field2, Primary_field, Option_selection)

        ' setup the Flexi Description
        Db_Family_Edit_Multiple.OpenME_Specific("Qry_flexi_Description_list", 19, -1)

        ' setup the State Country information

        Db_Family_View_Single.OpenSV("Tbl_state")
        ' MaxRowSV is read after each OpenSV call, so it reflects tbl_state in this loop and
        ' tbl_country in the next. Both loops run up to and including that value and add items in
        ' the order read.
        For iFlag1 As Integer = 0 To MaxRowSV
            ListBuild(State, Db_Family_View_Single.ViewSV("state", iFlag1), 0)
        Next


        ' setup the Country information
        Db_Family_View_Single.OpenSV("Tbl_country")
        For iFlag1 As Integer = 0 To MaxRowSV
            ListBuild(Country, Db_Family_View_Single.ViewSV("country", iFlag1), 0)
        Next

        ' The texts are indexed by tab so that Item_list_SelectedIndexChanged can show
        ' Item_List_Details(current_tab); entry 12 serves both address wordings.
        Item_List_Details(0) = "Use a status to define things like Skills and Tasks. Example - Elder, Deacon, Lay Preacher, Pianist, Guitarist, Lawn Mowing Team, Catering"
        Item_List_Details(1) = "Our suggestion is to use Groups where you are defining a group of people that actually meet together for a common purpose. Example - Outreach Team, Youth Group, Sunday School, Leadership Team, bible Study Group, Cricket Club"
        Item_List_Details(2) = "Try NOT to put ministries into groups. Keep all your ministry definitions in one location. Ministries are just that, whatever you determine to be a ministry in Gods Kingdom in your corner of the world. Example - Prayer, Healing, Worship Leading, Cooking, Song Leading, Preaching, Musician, Car Park Attendant etc"
        Item_List_Details(3) = "An Individual Date is an event that a person by themselves participates in. These can be Spiritual or Practical. Example - Born Again, Confirmed, Baptised, Membership, First Communion, Death, Promoted to Glory, Holy Spirit, Spirit Filled"
        Item_List_Details(4) = "A Flexi Field is a field that you define the name of the field, and you can also create lookup lists to allow people to select information to be saved against that flexi-field ideal for storing information that Pastoral Care does not already store. For example Blood Group,"
        Item_List_Details(5) = "A Family Group is a group that by definition, the entire family participates in. These are rare, however they are useful for controlling an entire family with one selection. Example - Language groups, Congregational Groups"
        Item_List_Details(6) = "A Family Date is a date that by definition, the entire family participates in. These are rare, however they are useful for controlling an entire family with one selection. Date Joined Church, Date Left Church etc"
        Item_List_Details(7) = "Title is designed for the prefix title given to peoples names. Example - Mr. Mrs. Dr. etc"
        Item_List_Details(8) = "Define a list of occupations that people can be tagged as having. Example - Builder, Electrician, Dentist etc"
        Item_List_Details(9) = "Define the list of Suburbs that people live in that are in your area"
        Item_List_Details(10) = "Define topics of Medical Interest. These are particularly important for children in your care so that you can be aware of medical and dietary issues with your children in programs. Example - Allergies, Illnesses, Handicaps, Physical Ailments etc"
        Item_List_Details(11) = "Setup definitions for relationships that you want to track in your church database. This is useful for having for example 2 parents in different files because they are divorced, and tracking the relationship between the 2 family files. Example - Divorced, Natural Father, Step Father, Grandparent, Grandchild etc"
        Item_List_Details(12) = "Setup Country Names for posting to if you have people outside of your home country that you want to mail to."

    End Sub

    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        ' this this will display to the user what tab they are currently viewing.

        Call Select_Tab(TabControl, Title, Item_list, current_tab)
        ' current_tab is read after Select_Tab, so the text matches the tab just shown. Focus then
        ' moves to that tab's entry box; on tabs 4 and 12, that is the box picked by flexi_focus
        ' or state_focus.
        Description.Text = Item_List_Details(current_tab)
        Find_TextBox_Active.Focus()

    End Sub

    ''' <summary>
    ''' A save flag is raised only when Move_Up reports a move. On tab 4 with the descriptions
    ''' active, the flag is flexi_description_change, because descriptions are saved through slot 19
    ''' and not through Change(4). btn_down, Btn_Delete and Btn_sorted follow the same rule.
    ''' </summary>
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click

        ' Move the selected value of the screen Up?

        If Move_Up(Find_Listbox_Active) = True Then
            If current_tab = 4 Then
                If flexi_focus = 1 Then
                    Change(current_tab) = -1
                Else
                    flexi_description_change = -1
                End If
            Else
                Change(current_tab) = -1
            End If
        End If

    End Sub
    ''' <summary>
    ''' Maps current_tab to its list so that the move, delete and sort code can stay generic. Tabs 4
    ''' and 12 each hold two lists, and the focus fields choose between them. Any tab outside 0 to
    ''' 12 gives Nothing.
    ''' </summary>
    Public Function Find_Listbox_Active() As ListBox
        ' find the listbox active type, so that later we can use its generic code

        Select Case current_tab
            Case 0
                Return Status

            Case 1
                Return Groups

            Case 2
                Return Ministry

            Case 3
                Return In_Date

            Case 4
                If flexi_focus = 1 Then
                    Return Flexi
                Else
                    Return Flexi_Description
                End If

            Case 5
                Return Fm_Group

            Case 6
                Return Fm_Date

            Case 7
                Return Title_setup

            Case 8
                Return Occupation

            Case 9
                Return Suburb

            Case 10
                Return Medical

            Case 11
                Return Relationship

            Case 12
                If state_focus = 1 Then
                    Return State
                Else
                    Return Country
                End If

            Case Else
                Return Nothing

        End Select

    End Function
    ''' <summary>
    ''' Maps current_tab to its entry box and must stay in step with Find_Listbox_Active, so that
    ''' Remove_Item receives a matching list and box. Tab 9 returns the postcode box Post_in, not
    ''' Suburb_in.
    ''' </summary>
    Public Function Find_TextBox_Active() As TextBox
        ' find the TextBox active type, so that later we can use its generic code

        Select Case current_tab
            Case 0
                Return Status_in
            Case 1
                Return Group_in
            Case 2
                Return Ministry_in
            Case 3
                Return Date_in
            Case 4
                If flexi_focus = 1 Then
                    Return flexi_in
                Else
                    Return flexi_description_in
                End If
            Case 5
                Return fm_group_in
            Case 6
                Return fm_date_in
            Case 7
                Return Title_Setup_In
            Case 8
                Return Occupation_in
            Case 9
                Return Post_in
            Case 10
                Return Medical_in
            Case 11
                Return Relationship_In
            Case 12
                If state_focus = 1 Then
                    Return State_in
                Else
                    Return country_in
                End If

            Case Else
                Return Nothing
        End Select

    End Function

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click

        ' Move the selected value of the screen Down?

        If Move_Down(Find_Listbox_Active) = True Then
            If current_tab = 4 Then
                If flexi_focus = 1 Then
                    Change(current_tab) = -1
                Else
                    flexi_description_change = -1
                End If
            Else
                Change(current_tab) = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closing without setting cancel lets FormClosing save every flagged list.
    ''' </summary>
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies the selected item into the entry box so that Enter in the box can edit it. With no
    ''' selection, the box keeps its text; the other SelectedIndexChanged handlers below work the
    ''' same way.
    ''' </summary>
    Private Sub Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.SelectedIndexChanged
        If Status.SelectedIndex > -1 Then Status_in.Text = Status.SelectedItem.ToString
    End Sub

    Private Sub Status_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Status_in.KeyDown

        ' Change and current_tab are passed to the shared helper, and no flag is set in this form
        ' after the call.
        AddEditListboxTab(Status, Status_in, Change, current_tab, e)
    End Sub

    ''' <summary>
    ''' A confirmation text is built only for the two flexi lists; every other tab passes an empty
    ''' message to Remove_Item. Flags are raised only when Remove_Item returns True.
    ''' </summary>
    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click

        Dim Message_String As String = ""


        If current_tab = 4 Then
            If flexi_focus = 1 Then
                ' this pops up and asks for confermation before deleting a Flexi
                If Flexi.SelectedIndex > -1 Then Message_String = "Please confirm that you wish to remove the Flexi Field " & Flexi.SelectedItem.ToString
            End If

            If flexi_focus = 2 Then
                ' this pops up and asks for confermation before deleting a Flexi Description
                If Flexi_Description.SelectedIndex > -1 Then Message_String = "Please confirm that you wish to remove the Pre Defined Flexi Field Description " & Flexi_Description.SelectedItem.ToString
            End If
        Else
            Message_String = ""
        End If

        If Remove_Item(Find_Listbox_Active, Find_TextBox_Active, Message_String) = True Then
            If current_tab = 4 Then
                If flexi_focus = 1 Then
                    Change(current_tab) = -1
                Else
                    flexi_description_change = -1
                End If
            Else
                Change(current_tab) = -1
            End If
        End If

    End Sub

    Private Sub Group_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Group_in.KeyDown
        AddEditCheckListbox(Groups, Group_in, Change, current_tab, e)
    End Sub

    ''' <summary>
    ''' A NewValue of 0 is CheckState.Unchecked. The notice needs the form to be loaded and
    ''' done_once to still be 0, so it shows only on the first untick after activation. Every check
    ''' change, ticked or unticked, flags the current tab for saving.
    ''' </summary>
    Private Sub In_Group_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Groups.ItemCheck
        If CInt(e.NewValue) = 0 AndAlso loaded = -1 AndAlso done_once = 0 Then
            done_once = -1
            MsgBox("Please note when a group is un ticked this means the history records of when a person entered and exited the group is preserved." & Carriage_R_D & "Un ticking a group will remove the group from all lists so that no new people can be added to the group.", MsgBoxStyle.Information, Pc)
        End If
        Change(current_tab) = -1
    End Sub

    Private Sub In_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Groups.SelectedIndexChanged
        If Groups.SelectedIndex > -1 Then Group_in.Text = Groups.SelectedItem.ToString

    End Sub


    ''' <summary>
    ''' Each entry box runs Cap_Toggle and then enables or disables its own add button through
    ''' Add_Button_active. The other TextChanged handlers below do the same, each with its own
    ''' button.
    ''' </summary>
    Private Sub Group_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_in.TextChanged

        Call Cap_Toggle(Group_in)
        Call Add_Button_active(Group_in, Button1)
    End Sub


    ''' <summary>
    ''' Setting cancel before Close makes FormClosing skip every save.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cancel = -1
        Me.Close()

    End Sub

    Private Sub Suburb_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suburb_in.KeyDown

        ' The suburb helper also takes Post_in, so the postcode is stored with the suburb name.
        AddEditSuburbListbox(Suburb, Suburb_in, Post_in, Change, current_tab, e)

    End Sub

    Private Sub Suburb_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suburb_in.TextChanged
        Call Cap_Toggle(Suburb_in)
        Call Add_Button_active(Suburb_in, Button11)
    End Sub

    Private Sub Suburb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suburb.SelectedIndexChanged

        ' The name and postcode come from Value2 and Value3 rather than the display text, because
        ' after the postcode rebuild in Btn_sorted the display text also carries the postcode.
        If Suburb.SelectedIndex > -1 Then
            Suburb_in.Text = CType(Suburb.Items(Suburb.SelectedIndex), Common_ListItem.ItemData4).Value2
            Post_in.Text = CType(Suburb.Items(Suburb.SelectedIndex), Common_ListItem.ItemData4).Value3
        End If

    End Sub

    Private Sub Post_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Post_in.KeyDown

        ' Escape or Enter in the postcode box hands focus back to the suburb name box with the
        ' caret at its end. SuppressKeyPress stops the key from also being handled as a KeyPress
        ' in Post_in.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then
            Suburb_in.Focus()
            Suburb_in.SelectionStart = Suburb_in.Text.Length
            e.SuppressKeyPress = True
        End If

    End Sub

    ''' <summary>
    ''' Sorts the active list. The suburb tab first asks Suburb_Sort how to sort, and other tabs ask
    ''' a yes or no question. A completed sort flags the list like any other edit.
    ''' </summary>
    Private Sub Btn_sorted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_sorted.Click

        Dim msgbox_pressed As Integer
        Dim text As String
        Dim unlocked_text As String
        Dim lock_value As Integer
        Dim index As Integer
        Dim post As String

        Try
            ' Ordered the selected listbox in alphabetical order?
            If current_tab = 9 Then

                ' this sorts the Suburb Listbox into alphabetical order even if that requires changes suburbs
                If Suburb.Items.Count < 2 Then
                    msgbox_pressed = MsgBox("You need more than two items entered before you can sort them", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' pass1 is reset before the dialog. A value of -1 afterwards means the sort was
                ' abandoned, and pass2 = 2 picks the plain sort.
                pass1 = 0
                Suburb_Sort.ShowDialog()
                If pass1 = -1 Then Exit Sub

                ' now lets ad a message to say that we need to save the data
                Change(current_tab) = -1

                ' run through the listbox in teh normal way
                If pass2 = 2 Then  ' this is a standard Sort by name
                    ' Turning Sorted on sorts the current items once. Turning it off again leaves
                    ' later adds and moves where they are placed, without re-sorting.
                    Suburb.Sorted = True
                    Suburb.Sorted = 0
                    Exit Sub

                End If


                ' this is teh sort by post code

                suburb_order.Items.Clear()

                ' Each suburb is copied into suburb_order with the name as its display text,
                ' keeping Value1, the name and the postcode. suburb_order then sorts on that
                ' display text.
                text = ""
                post = ""
                For index = 0 To Suburb.Items.Count - 1
                    lock_value = CType(Suburb.Items(index), Common_ListItem.ItemData4).Value1
                    text = CType(Suburb.Items(index), Common_ListItem.ItemData4).Value2
                    post = CType(Suburb.Items(index), Common_ListItem.ItemData4).Value3

                    suburb_order.Items.Add(New Common_ListItem.ItemData4(text, lock_value, text, post))
                Next index

                'add into the order listbox, and then readd into the regular one.
                suburb_order.Sorted = True
                suburb_order.Sorted = 0
                Suburb.Items.Clear()

                ' Items are re-added in suburb_order's order with display text made of the
                ' postcode, three spaces and the name. For name Ashfield and postcode 2131, the
                ' row reads 2131   Ashfield, while Value2 and Value3 still hold the two parts
                ' separately.
                For index = 0 To suburb_order.Items.Count - 1
                    lock_value = CType(suburb_order.Items(index), Common_ListItem.ItemData4).Value1
                    text = CType(suburb_order.Items(index), Common_ListItem.ItemData4).Value2
                    post = CType(suburb_order.Items(index), Common_ListItem.ItemData4).Value3

                    unlocked_text = post & "   " & text

                    Suburb.Items.Add(New Common_ListItem.ItemData4(unlocked_text, lock_value, text, post))
                Next index


                ' now lets empty the suburb listbox.
                suburb_order.Items.Clear()

                ' end of the special Suburb specific tab.

            Else
                ' lets send a msg to the user before proceeding as this is time consuming on the database server.
                If current_tab = 4 Then
                    If flexi_focus = 1 Then
                        msgbox_pressed = MsgBox("Would you like to order the Flexi Field in alphabetical order?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    Else
                        msgbox_pressed = MsgBox("Would you like to order the Pre Defined Flexi Field Description in alphabetical order?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    End If
                Else
                    msgbox_pressed = MsgBox("Would you like to order this group in alphabetical order?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                End If

                ' just exit the routine if you don't want to do this yet.
                If msgbox_pressed = vbNo Then Exit Sub

                ' This check runs after the question, so a short list still prompts first.
                If Find_Listbox_Active.Items.Count < 2 Then
                    msgbox_pressed = MsgBox("You need more than two items entered before you can sort them", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                Find_Listbox_Active.Sorted = True
                Find_Listbox_Active.Sorted = False

                ' now lets ad a message to say that we need to save the data
                If current_tab = 4 Then
                    If flexi_focus = 1 Then
                        Change(current_tab) = -1
                    Else
                        flexi_description_change = -1
                    End If
                Else
                    Change(current_tab) = -1
                End If
            End If

        Catch ex As Exception
            Dim st As String = ""
            err("Family File Setup Sorted", ex, st, 0)
        End Try
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Opens Group_Details for the selected group, passing its id in pass1 and its text in PassA. A
    ''' group with id 0 has not been saved yet, so after the user agrees, the group list is saved
    ''' and reloaded to obtain the id, and the selection is restored by index.
    ''' </summary>
    Private Sub Btn_Group_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Group_Details.Click

        'on the group list, adds group details
        Dim pass_index As Integer

        If Groups.SelectedIndex = -1 Then
            pass_index = MsgBox("Please select a group first before attempting to attach group details", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        pass1 = CType(Groups.Items(Groups.SelectedIndex), Common_ListItem.ItemData).Value1

        ' lets check to see if we are adding to a new group yet to be saved
        If pass1 = 0 Then
            pass_index = MsgBox("The group selected is a new group yet to be saved and created. Before adding any group details you must save the group." & vbCr & vbCr & "Do you wish to save the group now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)

            If pass_index = vbNo Then Exit Sub

            ' The index is kept across the reload because ListBox_Reload_BuildME refills the list;
            ' restoring it puts the selection back on the same row number.
            pass_index = Groups.SelectedIndex
            Save_Data_Check_listbox(Groups, 1, "group_id", "group1", "Position1", "not_active", 3, Cloud_Writer)
            ListBox_Reload_BuildME("Qry_group_setup", 1, Groups, "group1", "not_active", "group_id", 1)
            Groups.SelectedIndex = pass_index
        End If

        PassA = Groups.SelectedItem.ToString
        ' The id is read again because the reload has replaced the item that held 0.
        pass1 = CType(Groups.Items(Groups.SelectedIndex), Common_ListItem.ItemData).Value1

        Group_Details.ShowDialog()

    End Sub

    Private Sub Ministry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ministry.SelectedIndexChanged
        If Ministry.SelectedIndex > -1 Then Ministry_in.Text = Ministry.SelectedItem.ToString
    End Sub

    Private Sub In_Date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_Date.SelectedIndexChanged
        If In_Date.SelectedIndex > -1 Then Date_in.Text = In_Date.SelectedItem.ToString
    End Sub

    Private Sub Flexi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flexi.GotFocus
        flexi_focus = 1
    End Sub

    ''' <summary>
    ''' Keeps slot 19 in step with the description list. When the flexi selection moves, the
    ''' descriptions shown for the previous field (Last_position) are written back, and then the new
    ''' field's descriptions are loaded. Other code also calls it directly with Dummy to flush the
    ''' current descriptions before saving or reloading.
    ''' </summary>
    Private Sub Flexi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Flexi.SelectedIndexChanged

        ' changes the listbox to update the flexi field information

        Dim index As Integer
        Dim flexi_id_temp As Integer
        Dim lock_flexi_description As String

        If updating_import = -1 Then
            Exit Sub
        End If

        Try
            If Flexi.SelectedIndex > -1 Then
                flexi_in.Text = Flexi.SelectedItem.ToString

                ' lets save the old details
                If Last_position <> -1 Then

                    index = MaxRowME_Specific(19)

60:                 ' lets delete the old flexi descriptions
                    ' Each deletion jumps back to label 60, which resets the slot maximum and
                    ' rescans from row 0, so the scan never runs against a row count that the
                    ' deletion has changed. Rows whose state is 8 are skipped, as in the load loop
                    ' below.
                    Db_Family_Edit_Multiple.Reset_Specific_DB_Max(19)

                    For index = 0 To MaxRowME_Specific(19)
                        If Db_Family_Edit_Multiple.RowStateME(19, index) <> 8 AndAlso Db_Family_Edit_Multiple.ViewME("Flexi_id", index, 19) = Last_position Then
                            Db_Family_Edit_Multiple.DeleteRowME(index, 19)
                            GoTo 60
                        End If
                    Next index

                    lock_flexi_description = ""

                    ' ok, now lets add a new description
                    For iFlag1 As Integer = 0 To Flexi_Description.Items.Count - 1
                        Db_Family_Edit_Multiple.AddRowME(19)

                        Db_Family_Edit_Multiple.RowDataME("Flexi_id", Last_position)

                        Db_Family_Edit_Multiple.RowDataME("Flexi_Description", Flexi_Description.Items(iFlag1).ToString)
                        Db_Family_Edit_Multiple.RowDataME("Position1", iFlag1 + 1)

                        If Len(lock_flexi_description) = 0 Then
                            lock_flexi_description = Flexi_Description.Items(iFlag1).ToString
                        Else
                            lock_flexi_description = lock_flexi_description & "æ" & Flexi_Description.Items(iFlag1).ToString
                        End If


                        Db_Family_Edit_Multiple.UpdateRowME()

                    Next

                    ' Unlike Save_state_Country, this line is written even when the list is empty,
                    ' leaving only the id after the prefix.
                    If Cloud_Active = -1 Then
                        Cloud_Data = "6☺13☺" & Last_position & "☺" & lock_flexi_description

                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If

                    ' The slot maximum is reset again so that MaxRowME_Specific below counts the
                    ' rows just added.
                    Db_Family_Edit_Multiple.Reset_Specific_DB_Max(19)
                End If

                ' now lets load up the new description listbox
                Flexi_Description.Items.Clear()


                ' A flexi with id 0 has not been saved and has no descriptions, so Last_position
                ' is cleared and nothing will be written back for it.
                flexi_id_temp = CType(Flexi.Items(Flexi.SelectedIndex), Common_ListItem.ItemData).Value1
                If flexi_id_temp = 0 Then
                    Last_position = -1
                    Exit Sub
                End If

                ' nested loop
                For index = 0 To MaxRowME_Specific(19)
                    If Db_Family_Edit_Multiple.RowStateME(19, index) <> 8 AndAlso Db_Family_Edit_Multiple.ViewME("Flexi_id", index, 19) = flexi_id_temp Then
                        Flexi_Description.Items.Add(Db_Family_Edit_Multiple.ViewME("Flexi_Description", index, 19))
                    End If
                Next index

                ' set this position for the next time we run this part of the program.
                Last_position = flexi_id_temp

            Else
                ' With no flexi selected, the shown descriptions are dropped without being written
                ' back. Callers that flush through this handler therefore need a flexi to be
                ' selected.
                Last_position = -1
                Flexi_Description.Items.Clear()
            End If

        Catch ex As Exception
            Dim st As String = ""
            err("Flexi Field Description", ex, st, 0)
        End Try
    End Sub

    Private Sub Fm_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fm_Group.SelectedIndexChanged
        If Fm_Group.SelectedIndex > -1 Then fm_group_in.Text = Fm_Group.SelectedItem.ToString
    End Sub

    Private Sub Fm_Date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fm_Date.SelectedIndexChanged
        If Fm_Date.SelectedIndex > -1 Then fm_date_in.Text = Fm_Date.SelectedItem.ToString
    End Sub

    Private Sub Title_setup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title_setup.SelectedIndexChanged
        If Title_setup.SelectedIndex > -1 Then Title_Setup_In.Text = Title_setup.SelectedItem.ToString
    End Sub

    Private Sub Occupation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Occupation.SelectedIndexChanged
        If Occupation.SelectedIndex > -1 Then Occupation_in.Text = Occupation.SelectedItem.ToString
    End Sub

    Private Sub Medical_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Medical.SelectedIndexChanged
        If Medical.SelectedIndex > -1 Then Medical_in.Text = Medical.SelectedItem.ToString
    End Sub

    Private Sub Relationship_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Relationship.SelectedIndexChanged
        If Relationship.SelectedIndex > -1 Then Relationship_In.Text = Relationship.SelectedItem.ToString
    End Sub

    Private Sub Ministry_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ministry_in.KeyDown

        AddEditListboxTab(Ministry, Ministry_in, Change, current_tab, e)
    End Sub

    Private Sub Date_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date_in.KeyDown

        AddEditListboxTab(In_Date, Date_in, Change, current_tab, e)
    End Sub

    Private Sub flexi_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flexi_in.KeyDown

        AddEditListboxTab(Flexi, flexi_in, Change, current_tab, e)
    End Sub

    Private Sub fm_group_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fm_group_in.KeyDown

        AddEditListboxTab(Fm_Group, fm_group_in, Change, current_tab, e)
    End Sub

    Private Sub fm_date_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fm_date_in.KeyDown

        AddEditListboxTab(Fm_Date, fm_date_in, Change, current_tab, e)
    End Sub

    Private Sub Title_Setup_In_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Title_Setup_In.KeyDown

        AddEditListboxTab(Title_setup, Title_Setup_In, Change, current_tab, e)
    End Sub

    Private Sub Occupation_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Occupation_in.KeyDown

        AddEditListboxTab(Occupation, Occupation_in, Change, current_tab, e)
    End Sub

    Private Sub Medical_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Medical_in.KeyDown

        AddEditListboxTab(Medical, Medical_in, Change, current_tab, e)
    End Sub
    Private Sub Relationship_In_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Relationship_In.KeyDown

        AddEditListboxTab(Relationship, Relationship_In, Change, current_tab, e)
    End Sub

    ''' <summary>
    ''' Any key pressed while no flexi is selected clears the box and sends focus to the flexi list.
    ''' Enter on an unsaved flexi (id 0) offers to save and reload the flexi list first, so the
    ''' descriptions get a real id. The helper is passed -1 instead of current_tab, and
    ''' flexi_description_change is set here instead.
    ''' </summary>
    Private Sub flexi_description_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flexi_description_in.KeyDown

        Dim msgbox_pressed As Integer

        If Flexi.SelectedIndex = -1 Then
            MsgBox("Before you can enter a Flexi description you first need to choose which flexi field to add the description to.", MsgBoxStyle.Information, Pc)
            flexi_description_in.Text = ""
            Flexi.Focus()
            Exit Sub
        End If

        ' Only Enter goes on to add or edit; other keys are left to normal typing.
        If e.KeyCode = Keys.Enter Then
            ' check to see if you are adding this to a new listbox item not yet 100% created yet

            ' check if the selection is still a new item yet to be saved.
            If CType(Flexi.Items(Flexi.SelectedIndex), Common_ListItem.ItemData).Value1 = 0 Then

                msgbox_pressed = MsgBox("The selected Flexi Field is a new one which needs to be saved and created before you can add a flexi description to it." & vbCr & vbCr & "Do you wish to save now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                If msgbox_pressed = vbNo Then
                    flexi_description_in.Text = ""
                    Flexi.Focus()
                    Exit Sub
                End If

                ' msgbox_pressed is reused to hold the selected index across the reload. Setting
                ' SelectedIndex afterwards can fire Flexi_SelectedIndexChanged, which loads this
                ' field's descriptions under its new id.
                msgbox_pressed = Flexi.SelectedIndex
                Save_Data_Normal_listbox(Flexi, 4, "flexi_id", "Flexi", "Position1", 7, Cloud_Writer)
                ListBox_Reload_BuildME("Qry_flexi_list", 4, Flexi, "Flexi", "", "flexi_id", 0)
                Flexi.SelectedIndex = msgbox_pressed
            End If

            AddEditListboxTab_with_No_Item_data(Flexi_Description, flexi_description_in, Change, -1, e)
            flexi_description_change = -1

        End If


    End Sub
    Private Sub Medical_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical_in.TextChanged

        Call Cap_Toggle(Medical_in)
        Call Add_Button_active(Medical_in, Button12)
    End Sub
    Private Sub Flexi_Description_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flexi_Description.GotFocus
        flexi_focus = 2
    End Sub
    ''' <summary>
    ''' Leaving the description box writes the list back into slot 19 under Last_position, so the
    ''' descriptions are kept even if the flexi selection never changes.
    ''' </summary>
    Private Sub flexi_description_in_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexi_description_in.LostFocus

        ' this causes it to save the listbox values
        Flexi_SelectedIndexChanged(sender, Dummy)
    End Sub
    Private Sub flexi_description_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flexi_description_in.TextChanged
        Call Cap_Toggle(flexi_description_in)
        Call Add_Button_active(flexi_description_in, Button6)

    End Sub
    Private Sub Description_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Refused in cloud mode. Otherwise, pending descriptions are flushed and saved, the flexi
    ''' selection is cleared and slot 19 is reopened, and then Import_Church and Import_Data run;
    ''' pass1 = -1 after either dialog ends the import. Lists the import touched are flagged from
    ''' Global_pass1 and the form closes, so FormClosing saves them.
    ''' </summary>
    Private Sub Btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Import.Click

        ' Import data from another Pastoral Care Database


        If Cloud_Active = -1 Then
            MsgBox("While in Cloud mode you are unable to import any data from another database, this needs to be done on the church office computer where that computer has access to all databases.", MsgBoxStyle.Information, Pc)
            Exit Sub

        End If

        pass1 = 0
        Import_Church.ShowDialog()
        If pass1 <> -1 Then
            ' save the Flexi Description
            Flexi_SelectedIndexChanged(sender, Dummy)
            Db_Family_Edit_Multiple.SaveME(19)

            ' now lets mark reset all the current flexi fields to blank with no description attached
            Flexi.SelectedIndex = -1
            Flexi_Description.Items.Clear()
            Last_position = -1
            Db_Family_Edit_Multiple.OpenME_Specific("Qry_flexi_Description_list", 19, -1)

            ' code to blank all rows
            ReDim Global_pass1(11)

            ' Global_pass1 now holds 12 zeroed entries. Entries set to -1 after Import_Data name
            ' the lists to save, indexed like Change 0 to 11.
            Import_Data.ShowDialog()
            If pass1 <> -1 Then

                ' we have just imported new Flexi Fields, we need to save them.
                If pass3 = 1 Then
                    ' Saving and reloading gives the imported flexi fields their ids before slot
                    ' 19, which holds their descriptions, is saved. The selection is then cleared
                    ' so that no stale descriptions are written back.
                    Save_Data_Normal_listbox(Flexi, 4, "flexi_id", "Flexi", "Position1", 7, Cloud_Writer)
                    ListBox_Reload_BuildME("Qry_flexi_list", 4, Flexi, "Flexi", "", "flexi_id", 0)
                    Db_Family_Edit_Multiple.SaveME(19)

                    Flexi.SelectedIndex = -1
                    Last_position = -1
                    Flexi_Description.Items.Clear()
                    Flexi.SelectedIndex = -1
                End If

                ' now lets reset the changes array to ensure that all list boxes that have been updated from the import get updated to reflect the changes
                For iFlag1 As Integer = 0 To 11

                    If Global_pass1(iFlag1) = -1 Then
                        Change(iFlag1) = -1
                    End If

                Next iFlag1

                ' now lets set the Change process to save the current list box so that when we close the changes from this import process will also get saved.
                Change(current_tab) = -1
                Me.Close()
            End If
        End If

    End Sub

    Private Sub Status_in_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Status_in.TextChanged

        Call Cap_Toggle(Status_in)
        Call Add_Button_active(Status_in, btn_Add)
    End Sub

    ''' <summary>
    ''' Called from the import code. With the selection handler suppressed, it saves and reloads the
    ''' flexi list and stores the id of the last item in pass2 for import_update_flexi_description.
    ''' It then selects that item and empties the description list for the caller to refill.
    ''' </summary>
    Public Sub Import_save_flexi()

        ' This link into the Family File Import Routine which has added a new Flexi Value from another database to this item.
        updating_import = -1
        Save_Data_Normal_listbox(Flexi, 4, "flexi_id", "Flexi", "Position1", 7, Cloud_Writer)
        ListBox_Reload_BuildME("Qry_flexi_list", 4, Flexi, "Flexi", "", "flexi_id", 0)
        pass2 = CType(Flexi.Items(Flexi.Items.Count - 1), Common_ListItem.ItemData).Value1

        ' now update the access database
        Flexi.SelectedIndex = Flexi.Items.Count - 1
        Flexi_Description.Items.Clear()
        updating_import = 0

    End Sub

    ''' <summary>
    ''' Adds one slot 19 row per item in Flexi_Description under the id in pass2, with Position1
    ''' counting from 1. It must follow Import_save_flexi, which sets pass2 and empties the list. It
    ''' does not call SaveME; Btn_Import's SaveME(19) writes these rows.
    ''' </summary>
    Public Sub import_update_flexi_description()

        ' This links into the Family File import routine which has imported a set of flexi descriptions. We are about to add then into Pastoral Care
        For iFlag1 As Integer = 0 To Flexi_Description.Items.Count - 1
            Db_Family_Edit_Multiple.AddRowME(19)

            Db_Family_Edit_Multiple.RowDataME("Flexi_id", pass2)
            Db_Family_Edit_Multiple.RowDataME("Flexi_Description", Flexi_Description.Items(iFlag1).ToString)
            Db_Family_Edit_Multiple.RowDataME("Position1", iFlag1 + 1)

            Db_Family_Edit_Multiple.UpdateRowME()

        Next
        Db_Family_Edit_Multiple.Reset_Specific_DB_Max(19)
    End Sub

    Private Sub Description_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Description.Click

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Ministry_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ministry_in.TextChanged

        Call Cap_Toggle(Ministry_in)
        Call Add_Button_active(Ministry_in, Button3)
    End Sub

    Private Sub Date_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_in.TextChanged

        Call Cap_Toggle(Date_in)
        Call Add_Button_active(Date_in, Button4)
    End Sub

    Private Sub flexi_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flexi_in.TextChanged

        Call Cap_Toggle(flexi_in)
        Call Add_Button_active(flexi_in, Button5)
    End Sub

    Private Sub fm_group_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fm_group_in.TextChanged

        Call Cap_Toggle(fm_group_in)
        Call Add_Button_active(fm_group_in, Button7)
    End Sub

    Private Sub fm_date_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fm_date_in.TextChanged

        Call Cap_Toggle(fm_date_in)
        Call Add_Button_active(fm_date_in, Button8)
    End Sub

    Private Sub Title_Setup_In_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title_Setup_In.TextChanged

        Call Cap_Toggle(Title_Setup_In)
        Call Add_Button_active(Title_Setup_In, Button9)
    End Sub

    Private Sub Occupation_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Occupation_in.TextChanged

        Call Cap_Toggle(Occupation_in)
        Call Add_Button_active(Occupation_in, Button10)
    End Sub

    Private Sub Relationship_In_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relationship_In.TextChanged

        Call Cap_Toggle(Relationship_In)
        Call Add_Button_active(Relationship_In, Button13)
    End Sub

    Private Sub Post_in_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Post_in.TextChanged

    End Sub

    Private Sub Flexi_Description_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flexi_Description.SelectedIndexChanged
        If Flexi_Description.SelectedIndex > -1 Then flexi_description_in.Text = Flexi_Description.SelectedItem.ToString
    End Sub

    Private Sub TabControl_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.TabIndexChanged

    End Sub

    Private Sub State_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles State_in.KeyDown

        ' State and Country share the tab 12 flag, so an edit to either list makes FormClosing
        ' rewrite both tables.
        AddEditListboxTab(State, State_in, Change, current_tab, e)
    End Sub

    Private Sub State_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles State_in.KeyPress

    End Sub

    Private Sub State_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles State_in.TextChanged
        Call Cap_Toggle(State_in)
        Call Add_Button_active(State_in, Button14)
    End Sub

    Private Sub country_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles country_in.KeyDown

        AddEditListboxTab(Country, country_in, Change, current_tab, e)

    End Sub

    Private Sub country_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles country_in.KeyPress

    End Sub

    Private Sub country_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles country_in.TextChanged

        Call Cap_Toggle(country_in)
        Call Add_Button_active(country_in, Button15)
    End Sub

    ''' <summary>
    ''' Clearing the other list's selection leaves only one of the pair selected, matching the list
    ''' that state_focus now points to; Country_GotFocus mirrors this.
    ''' </summary>
    Private Sub State_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles State.GotFocus
        state_focus = 1
        Country.SelectedIndex = -1
    End Sub

    Private Sub State_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles State.SelectedIndexChanged
        If State.SelectedIndex > -1 Then State_in.Text = State.SelectedItem.ToString
    End Sub

    Private Sub Country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Country_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Country.GotFocus

        State.SelectedIndex = -1
        state_focus = 0
    End Sub

    Private Sub Country_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Country.SelectedIndexChanged

        If Country.SelectedIndex > -1 Then country_in.Text = Country.SelectedItem.ToString

    End Sub


    ''' <summary>
    ''' Each add button focuses its entry box and sends Enter with SendKeys, so the box's KeyDown
    ''' handler performs the add. The buttons below repeat this for their own boxes.
    ''' </summary>
    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        Status_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Group_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Ministry_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Date_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        flexi_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    ''' <summary>
    ''' For the description box, the sent Enter also runs the flexi selection check in
    ''' flexi_description_in_KeyDown.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        flexi_description_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        fm_group_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        fm_date_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Title_Setup_In.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Occupation_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    ''' <summary>
    ''' Enter goes to the suburb name box, whose helper also reads the postcode from Post_in.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Suburb_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Medical_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Relationship_In.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        State_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        country_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Family_Setup_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
    End Sub
End Class
