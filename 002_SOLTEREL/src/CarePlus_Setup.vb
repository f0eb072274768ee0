' Edits two sets of setup data and shows one history log: compliance types, security users and the
' entry/exit archive. Each compliance type carries seven child lists (risk, status, reviews,
' procedure, event, comment, incident), and each user carries a password and a twelve-slot
' permission array. Load reads the tables into list box items, and all editing then happens in
' memory through text boxes whose Enter key does the add or edit. When the selection changes, the
' pending edits of the previous item are written back before the next item is loaded. On close,
' unless cancelled, changed data is saved back to the tables through a cloud writer that is opened
' only in cloud mode. Flags use -1 for true and 0 for false, and updating_list = -1 stops the
' selection handlers while code rearranges a list.
Imports SOLTEREL.Tab_Control
Imports SOLTEREL.Common_ListItem
Imports SOLTEREL.CarePlus_Setup_Module
Imports SOLTEREL.Help_Setup
Imports SOLTEREL.Common_RecordSets
Imports SOLTEREL.Common_Scaling

Public Class CarePlus_Setup

    ''' <summary>
    ''' Opened in Load only when Cloud_Active is -1, in append mode, and handed to every save
    ''' helper; it stays Nothing otherwise. FormClosing closes it and deletes the file if nothing
    ''' was written.
    ''' </summary>
    Private Cloud_Writer As IO.StreamWriter
    ''' <summary>
    ''' Value of the chosen main menu item, which equals the TabControl1 page index it shows.
    ''' </summary>
    Private Main_current_tab As Integer
    ''' <summary>
    ''' Set to -1 by Button2 so that FormClosing skips saving.
    ''' </summary>
    Private cancel_save As Integer
    ''' <summary>
    ''' Becomes -1 after any edit, move or delete on either list; FormClosing saves only when it is
    ''' -1.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' While -1, the Compliance and Users SelectedIndexChanged handlers exit at once, so that code
    ''' which removes, inserts or reselects items does not trigger a flush or reload in the middle
    ''' of the change.
    ''' </summary>
    Private updating_list As Integer
    ''' <summary>
    ''' Index of the Compliance item whose data is currently loaded into the editors, or -1 for
    ''' none. Update_compliance writes back to this slot, because by the time the selection handler
    ''' runs, SelectedIndex already points at the newly chosen item.
    ''' </summary>
    Private Compliance_Memory_Postion As Integer = -1
    ''' <summary>
    ''' Same role as Compliance_Memory_Postion, for the Users list and Update_Security.
    ''' </summary>
    Private Security_Memory_Postion As Integer = -1
    ''' <summary>
    ''' -1 when the editors hold compliance changes that are not yet written back into the list
    ''' item; it triggers Update_compliance on the next selection change or save.
    ''' </summary>
    Private Compliance_change As Integer
    ''' <summary>
    ''' -1 when the security editors or checkboxes hold changes that are not yet written back into
    ''' the Users item.
    ''' </summary>
    Private security_change As Integer
    ''' <summary>
    ''' -1 when the Compliance list itself last had focus, 0 when a child list did; it decides which
    ''' list the up, down and delete buttons act on.
    ''' </summary>
    Private Compliance_active As Integer
    ''' <summary>
    ''' Lets the Shown handler select the first compliance item only once.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Held at -1 while the checkboxes are filled from a stored user, so their CheckedChanged
    ''' handlers do not mark the data as changed.
    ''' </summary>
    Private loading_Security As Integer
    ''' <summary>
    ''' Path of the cloud file; FormClosing needs it to test for an empty file and delete it.
    ''' </summary>
    Private Stream_File As String

    ''' <summary>
    ''' Does nothing; all closing work is done in FormClosing.
    ''' </summary>
    Private Sub CarePlus_Setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Scaling calls surround InitializeComponent: one runs before the designer builds the controls
    ''' and one runs after.
    ''' </summary>
    Public Sub New()
        ' Call dll common scaling module - Leave first for screen sizing
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub



    ''' <summary>
    ''' The cloud writer is opened first so that later saves have it. The child tabs are disabled
    ''' until a compliance item is selected, and the three lists are then filled from the tables.
    ''' </summary>
    Private Sub CarePlus_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Open cloud file for writing.
            If Cloud_Active = -1 Then
                ' The path comes from Cloud_File_CarePlus_Setup, and the True argument appends to
                ' any existing file instead of overwriting it.
                Stream_File = Cloud_File_CarePlus_Setup()
                Cloud_Writer = New IO.StreamWriter(Stream_File, True)
            End If
            ' Passing 0 disables the seven child tab pages; Compliance_SelectedIndexChanged
            ' enables them again once an item is selected.
            Enable_Disable_tabs(0)
            Change_To_Arial_10_Font(DataGridView1)

            LoadHelp(Me)
            Setup_Main_Menu()
            Load_Compliance()
            Load_Security()
            Load_Security_History()
        Catch ex As Exception
            ' Any failure is reported through err with this label, and the remaining load steps
            ' are skipped.
            err("Child Safe Load Setup", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with the user name and the entered and exit times from the archive table. The
    ''' table is trimmed first when it grows past 400 rows.
    ''' </summary>
    Public Sub Load_Security_History()

        OpenSE("tbl_careplus_security_archive")
        ' When MaxRowSE is above 400, DeleteRowSE is called for indices 0 to 200 and the table is
        ' saved. It is then reopened so that MaxRowSE and the row indices match the shortened
        ' table before the grid is filled; for example, 450 leads to the trim, while 400 does not.
        If MaxRowSE > 400 Then
            For t = 0 To 200
                DeleteRowSE(t)
            Next
            SaveSE()
            OpenSE("tbl_careplus_security_archive")
        End If
        ' Rows are added from the highest index down to 0, so the grid shows the table in reverse
        ' row order.
        For t = MaxRowSE To 0 Step -1
            Dim i As Integer = DataGridView1.Rows.Add()
            DataGridView1.Rows(i).Cells(0).Value = ViewSE("user_name", t)
            ' Both time columns go through Date_Long_Time for display, not as raw stored values.
            DataGridView1.Rows(i).Cells(1).Value = Date_Long_Time(ViewSE("entered", t))
            DataGridView1.Rows(i).Cells(2).Value = Date_Long_Time(ViewSE("Exit", t))
        Next

    End Sub
    ''' <summary>
    ''' Builds one Compliance list item per row of qry_careplus_load_compliance. Each item is given
    ''' its own seven child lists, which are read with one filtered query per child table keyed by
    ''' that row's compliance_id.
    ''' </summary>
    Public Sub Load_Compliance()
        'Load compliance data
        Dim compliance_number As Integer
        Dim compliance_title As String
        OpenSV("qry_careplus_load_compliance")

        For t = 0 To MaxRowSV
            ' New ListBox objects are created on every pass, so each compliance item is built from
            ' lists that hold only its own rows.
            Dim risk_list As New ListBox
            Dim status_list As New ListBox
            Dim reviews_list As New ListBox
            Dim procedure_list As New ListBox
            Dim event_list As New ListBox
            Dim comment_list As New ListBox
            Dim incident_list As New ListBox

            risk_list.Items.Clear()
            status_list.Items.Clear()
            reviews_list.Items.Clear()
            procedure_list.Items.Clear()
            event_list.Items.Clear()
            comment_list.Items.Clear()
            incident_list.Items.Clear()
            ' The id is used both to filter the seven child queries and to tag the list item.
            compliance_number = ViewSV("compliance_id", t)
            compliance_title = ViewSV("compliance", t)

            ' For a String, comparing with Nothing is also true for an empty string, so a missing
            ' title always ends up as an empty string.
            If compliance_title = Nothing Then
                compliance_title = ""
            End If
            ' Each child query selects the rows whose compliance_id matches. ListBuild is given
            ' the display text and that row's id, so the id can be saved back later.
            OpenSV2("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(risk_list, ViewSV2("risk", v), ViewSV2("risk_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(status_list, ViewSV2("status", v), ViewSV2("status_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(reviews_list, ViewSV2("reviews", v), ViewSV2("reviews_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ' The display column in the procedure query is named procedure1, not procedure.
                ListBuild(procedure_list, ViewSV2("procedure1", v), ViewSV2("procedure_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(event_list, ViewSV2("event", v), ViewSV2("event_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_comment] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(comment_list, ViewSV2("comment", v), ViewSV2("comment_id", v))
            Next

            OpenSV2("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & compliance_number & ";")
            For v = 0 To MaxRowSV2
                ListBuild(incident_list, ViewSV2("Incident", v), ViewSV2("incident_id", v))
            Next


            ' The item order of the seven lists in this constructor (risk, status, reviews,
            ' procedure, event, comment, incident) is the order that CarePlus_Load_List numbers 1
            ' to 7 elsewhere.
            Compliance.Items.Add(New CarePlus_Compliance_temData(compliance_title, compliance_number, risk_list, status_list, reviews_list, procedure_list, event_list, comment_list, incident_list))

        Next
    End Sub

    ''' <summary>
    ''' Builds one Users item per security row, holding the name, a position-based id, the password
    ''' and a twelve-slot permission array.
    ''' </summary>
    Public Sub Load_Security()
        OpenSV("tbl_careplus_security")

        For t = 0 To MaxRowSV
            ' The id is the row position plus one (the third row gets 3), not a stored key.
            Dim id As Integer = t + 1
            Dim user_name As String = ViewSV("user_name", t)
            Dim user_password As String = ViewSV("user_password", t)
            ' Declaring (11) gives slots 0 to 11. Slot 5 is authority, 6 is available6, 7 is
            ' remove, 8 is document, 9 is schedule, 10 is audit_remove and 11 is Application.
            ' save_security, CarePlus_Get_Security_Values and Security_Place_Variables use this
            ' same mapping, so all four must change together.
            Dim Permissions(11) As Integer

            Permissions(0) = ViewSV("available1", t)
            Permissions(1) = ViewSV("available2", t)
            Permissions(2) = ViewSV("available3", t)
            Permissions(3) = ViewSV("available4", t)
            Permissions(4) = ViewSV("available5", t)
            Permissions(6) = ViewSV("available6", t)
            Permissions(8) = ViewSV("document", t)
            Permissions(9) = ViewSV("schedule", t)
            Permissions(7) = ViewSV("remove", t)
            Permissions(11) = ViewSV("Application", t)
            Permissions(10) = ViewSV("audit_remove", t)
            Permissions(5) = ViewSV("authority", t)

            Users.Items.Add(New Careplus_Security_ItemData(user_name, id, user_password, Permissions))
        Next


    End Sub
    ''' <summary>
    ''' Writes the compliance list and then, for each compliance, its seven child lists. Pending
    ''' edits of the loaded item are flushed first so that they are included.
    ''' </summary>
    Public Sub save_compliance()
        Try
            If Compliance_Memory_Postion > -1 And Compliance_change = -1 Then
                Update_compliance()
            End If
            ' These seven lists are reused for every compliance and cleared at the start of each
            ' pass.
            Dim risk_list As New ListBox
            Dim status_list As New ListBox
            Dim reviews_list As New ListBox
            Dim procedure_list As New ListBox
            Dim Events As New ListBox
            Dim comment_list As New ListBox
            Dim incident_list As New ListBox
            ' The whole Compliance list goes to tbl_careplus_compliance using the id and name
            ' columns and Position1, and each write is also passed to the cloud writer.
            Save_CarePlus_Compliance(Compliance, "tbl_careplus_compliance", "compliance_id", "compliance", "Position1", 33, Cloud_Writer)
            ' Reads the compliances back, and each child save takes its id from this read rather
            ' than from the list item, which holds 0 for items added in this session. Query row t
            ' is paired with list item t, so the query must return the rows in the same order as
            ' the list.
            OpenSV("qry_careplus_load_compliance")
            For t = 0 To MaxRowSV

                risk_list.Items.Clear()
                status_list.Items.Clear()
                reviews_list.Items.Clear()
                procedure_list.Items.Clear()
                Events.Items.Clear()
                comment_list.Items.Clear()
                incident_list.Items.Clear()

                Dim compliance_number As Integer = ViewSV("compliance_id", t)

                ' Numbers 1 to 7 select the child list of Compliance item t, in the same order as
                ' in Compliance_SelectedIndexChanged.
                CarePlus_Load_List(Compliance, risk_list, t, 1)
                CarePlus_Load_List(Compliance, status_list, t, 2)
                CarePlus_Load_List(Compliance, reviews_list, t, 3)
                CarePlus_Load_List(Compliance, procedure_list, t, 4)
                CarePlus_Load_List(Compliance, Events, t, 5)
                CarePlus_Load_List(Compliance, comment_list, t, 6)
                CarePlus_Load_List(Compliance, incident_list, t, 7)

                ' Each save helper gets a query for the existing child rows of this compliance,
                ' plus the id and the list, so it can match the list against those rows.
                Dim sSql As String = "SELECT * FROM [tbl_careplus_risk] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Risk(risk_list, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_status] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Status(status_list, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_reviews] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Reviews(reviews_list, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_procedure] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Procedure(procedure_list, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_event] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Event(Events, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_comment] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Comment(comment_list, sSql, compliance_number, Cloud_Writer)
                sSql = "SELECT * FROM [tbl_careplus_incident] WHERE [compliance_id]=" & compliance_number & ";"
                Save_CarePlus_Incident(incident_list, sSql, compliance_number, Cloud_Writer)

            Next
        Catch ex As Exception
            err("Child Safe Compliance Save Data", ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds tbl_careplus_security from the Users list. Every existing row is deleted and one
    ''' row is added per list item in list order, so list position decides row order and the ids
    ''' from Load_Security are not stored.
    ''' </summary>
    Public Sub save_security()
        Try
            Dim temstring As String = ""
            If Security_Memory_Postion > -1 And security_change = -1 Then
                Update_Security()
            End If
            Dim Request_Name As String
            Dim request_password As String
            OpenSE("tbl_careplus_security")
            DeleteAllRowsSE()
            ' One array is reused for every user; Security_Careplus_Integer_Array fills it from
            ' item t.
            Dim permissions(11) As Integer
            For t = 0 To Users.Items.Count - 1

                Security_Careplus_Integer_Array(Users, permissions, t)
                ' The item's display text is the user name, the same text
                ' Users_SelectedIndexChanged puts in user_name.
                Request_Name = Users.Items(t).ToString
                ' The password comes back through temstring from Security_Careplus_String_Array.
                Security_Careplus_String_Array(Users, temstring, t)
                request_password = temstring

                AddRowSE()
                RowDataSE("user_name", Request_Name)
                RowDataSE("user_password", request_password)

                ' Each flag is stored as 1 only when its slot holds exactly 1, and any other value
                ' is stored as 0; for example, permissions(8) = 1 gives document = 1.
                If permissions(0) = 1 Then
                    RowDataSE("available1", 1)
                Else
                    RowDataSE("available1", 0)
                End If
                If permissions(1) = 1 Then
                    RowDataSE("available2", 1)
                Else
                    RowDataSE("available2", 0)
                End If
                If permissions(2) = 1 Then
                    RowDataSE("available3", 1)
                Else
                    RowDataSE("available3", 0)
                End If
                If permissions(3) = 1 Then
                    RowDataSE("available4", 1)
                Else
                    RowDataSE("available4", 0)
                End If
                If permissions(4) = 1 Then
                    RowDataSE("available5", 1)
                Else
                    RowDataSE("available5", 0)
                End If
                If permissions(6) = 1 Then
                    RowDataSE("available6", 1)
                Else
                    RowDataSE("available6", 0)
                End If
                If permissions(8) = 1 Then
                    RowDataSE("document", 1)
                Else
                    RowDataSE("document", 0)
                End If
                If permissions(9) = 1 Then
                    RowDataSE("schedule", 1)
                Else
                    RowDataSE("schedule", 0)
                End If
                If permissions(7) = 1 Then
                    RowDataSE("remove", 1)
                Else
                    RowDataSE("remove", 0)
                End If
                If permissions(11) = 1 Then
                    RowDataSE("Application", 1)
                Else
                    RowDataSE("Application", 0)
                End If
                If permissions(10) = 1 Then
                    RowDataSE("audit_remove", 1)
                Else
                    RowDataSE("audit_remove", 0)
                End If
                If permissions(5) = 1 Then
                    RowDataSE("authority", 1)
                Else
                    RowDataSE("authority", 0)
                End If
                ' Each row is committed with UpdateRowSE, and SaveSE after the loop writes all of
                ' them.
                UpdateRowSE()
            Next
            SaveSE()
        Catch ex As Exception
            err("Child Safe Security Save Data", ex)
        End Try
    End Sub


    ''' <summary>
    ''' Creates the three main menu entries. Each value equals the TabControl1 page it opens, so the
    ''' selection handler can assign the value straight to SelectedIndex.
    ''' </summary>
    Public Sub Setup_Main_Menu()
        Prepare_Tab(TabControl1, 0)
        Dim Menu_Item_Names(2) As String
        Dim Menu_Item_Value(2) As Integer

        Menu_Item_Names(0) = "Compliance Setup"
        Menu_Item_Value(0) = 0

        Menu_Item_Names(1) = "Child Safe Security"
        Menu_Item_Value(1) = 1

        Menu_Item_Names(2) = "Security Archive"
        Menu_Item_Value(2) = 2

        Create_List(Menu_Item_Names, Menu_Item_Value, Main_Menu_Item_List)

    End Sub


    ''' <summary>
    ''' Switches the page and sets the guidance text and the buttons that apply to it; the archive
    ''' page is read-only, so up, down and delete are turned off there.
    ''' </summary>
    Private Sub Main_Menu_Item_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Main_Menu_Item_List.SelectedIndexChanged

        Dim selected As ItemData = CType(Main_Menu_Item_List.SelectedItem, ItemData)
        Main_current_tab = selected.Value1
        TabControl1.SelectedIndex = Main_current_tab
        Select Case Main_current_tab
            Case 0
                Main_Label.Text = "A Compliance Type is the name of the compliance used within your state, in Queensland its called Blue Card in Victoria its called Working with Children"
                btn_up.Enabled = True
                btn_down.Enabled = True
                Btn_Delete.Enabled = True
            Case 1
                ' In cloud mode the security page is refused. Setting the menu back to 0 runs this
                ' handler again, which moves TabControl1 back to the compliance page, so the
                ' security page opened above is not left showing.
                If Cloud_Active = -1 Then
                    MsgBox("Child Safe Security must be managed at the Church Office and not on Cloud." & Carriage_R_D & "This is a safety feature to protect your sensitive data.", vbInformation, Pc)
                    Main_Menu_Item_List.SelectedIndex = 0
                    Exit Sub
                End If
                Main_Label.Text = "This security setup area is a specific to Child Safe in which a user must enter a password to gain access to Child Safe data"
                btn_up.Enabled = True
                btn_down.Enabled = True
                Btn_Delete.Enabled = True
            Case 2
                Main_Label.Text = "This area keeps a record of all those people entering and leaving the Child Safe program built within Pastoral Care"
                btn_up.Enabled = False
                btn_down.Enabled = False
                Btn_Delete.Enabled = False
        End Select
        ' Moves the caret to the end of the text boxes without selecting any text.
        reset_selection_box()

    End Sub

    ''' <summary>
    ''' Saves only when Button2 was not used and something changed, compliance first and then
    ''' security. The cloud file and area cleanup then run whether or not a save took place.
    ''' </summary>
    Private Sub CarePlus_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If cancel_save = 0 Then
            If change = -1 Then
                save_compliance()
                save_security()
            End If
        End If
        If Cloud_Active = -1 Then
            Try
                ' The writer is closed before its length is read, so buffered text is counted. An
                ' empty file is removed, and errors here are ignored so they cannot stop the form
                ' from closing.
                Cloud_Writer.Close()
                Cloud_Writer.Dispose()
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception

            End Try
        End If
        ' unlock_area(6) is called only when Network is -1.
        If Network = -1 Then
            unlock_area(6)
        End If
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Passes key presses and the form Tag to the help module.
    ''' </summary>
    Private Sub CarePlus_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    ''' <summary>
    ''' Closes without saving; cloud cleanup and unlocking still run in FormClosing.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cancel_save = -1
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Compliance_in_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Compliance_in.Invalidated

    End Sub
    ''' <summary>
    ''' updating_list is held at -1 so that the list changes made by Add_Edit_Compliance do not fire
    ''' the Compliance selection handler.
    ''' </summary>
    Private Sub Compliance_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Compliance_in.KeyDown
        updating_list = -1
        Add_Edit_Compliance(Compliance, Compliance_in, e)
        updating_list = 0
    End Sub

    ''' <summary>
    ''' Cap_Toggle is applied to the typed text, and the add button is enabled or disabled from the
    ''' text box content.
    ''' </summary>
    Private Sub Compliance_in_TextChanged(sender As Object, e As EventArgs) Handles Compliance_in.TextChanged
        Cap_Toggle(Compliance_in)
        Add_Button_active(Compliance_in, Compliance_p_add)
    End Sub

    ''' <summary>
    ''' Runs only on Enter and suppresses the key press. Compliance_change is set even when the text
    ''' is blank, but an item is added or changed only when the trimmed text is not empty.
    ''' </summary>
    Public Sub Add_Edit_Compliance(list_box As ListBox, text_box As TextBox, e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then

                Compliance_change = -1
                e.SuppressKeyPress = True
                If Len(Trim(text_box.Text)) > 0 Then
                    'Add data into Compliance list
                    change = -1


                    ' With nothing selected, a new item with id 0 is added and built from the
                    ' child lists, which are cleared just before, so it starts with no child
                    ' entries.
                    If list_box.SelectedIndex = -1 Then
                        Risk.Items.Clear()
                        Status.Items.Clear()
                        Reviews.Items.Clear()
                        Procedure.Items.Clear()
                        Event_box.Items.Clear()
                        Comment.Items.Clear()
                        Incident.Items.Clear()
                        list_box.Items.Add(New CarePlus_Compliance_temData(Trim(text_box.Text), 0, Risk, Status, Reviews, Procedure, Event_box, Comment, Incident))
                        text_box.Text = ""
                        compliance_id.Text = 0
                    Else
                        Dim list_position As Integer
                        Dim Temp_Selected_id As Integer
                        'Obtain selectedValue
                        list_position = list_box.SelectedIndex
                        'Convert selected value to Selected_ID
                        Compliance_Load_id(list_box, Temp_Selected_id, list_box.SelectedIndex)
                        'Delete the item from the list view based on selected index position
                        list_box.Items.RemoveAt(list_box.SelectedIndex)
                        ' The selected item is replaced in place. It is removed, the rebuilt item
                        ' is appended and selected, a copy is inserted at the old index, and the
                        ' appended copy is removed. For example, with 5 items and index 1 edited,
                        ' the count goes 4, 5, 6 and back to 5, with the new item at 1.
                        list_box.Items.Add(New CarePlus_Compliance_temData(Trim(text_box.Text), Temp_Selected_id, Risk, Status, Reviews, Procedure, Event_box, Comment, Incident))
                        list_box.SelectedIndex = list_box.Items.Count() - 1
                        list_box.Items.Insert(list_position, list_box.SelectedItem)
                        list_box.Items.RemoveAt(list_box.Items.Count - 1)
                        ' Selecting and then clearing the selection leaves nothing selected; the
                        ' editors are emptied, the tabs are disabled and the memory position is
                        ' reset, so the next selection loads from scratch.
                        list_box.SelectedIndex = list_position
                        list_box.SelectedIndex = -1
                        text_box.Text = ""
                        Risk.Items.Clear()
                        Status.Items.Clear()
                        Reviews.Items.Clear()
                        Procedure.Items.Clear()
                        Event_box.Items.Clear()
                        Comment.Items.Clear()
                        Incident.Items.Clear()
                        Enable_Disable_tabs(0)
                        Risk_in.Text = ""
                        status_in.Text = ""
                        review_in.Text = ""
                        Procedure_in.Text = ""
                        Comment_in.Text = ""
                        Incident_in.Text = ""
                        Risk_in.Text = ""
                        Compliance_Memory_Postion = -1

                    End If
                End If
            End If
        Catch ex As Exception
            err("Compliance Add Setup", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the Compliance list the target of the up, down and delete buttons.
    ''' </summary>
    Private Sub Compliance_GotFocus(sender As Object, e As EventArgs) Handles Compliance.GotFocus
        Compliance_active = -1
    End Sub
    ''' <summary>
    ''' Loads the chosen compliance into the editors. It first writes back any pending edits of the
    ''' previously loaded item, and it enables the child tabs only while an item is selected.
    ''' Btn_Delete also calls it directly to refresh the editors.
    ''' </summary>
    Private Sub Compliance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Compliance.SelectedIndexChanged
        Dim exit_sub As Integer
        Dim list_position As Integer
        Dim selected_id As Integer
        If exit_sub <> -1 Then

            Try

                ' Exits while code is rearranging the list; Update_compliance relies on this when
                ' it changes SelectedIndex.
                If updating_list = -1 Then
                    Exit Sub
                End If

                If Compliance.SelectedIndex > -1 Then
                    Enable_Disable_tabs(-1)
                Else
                    Enable_Disable_tabs(0)
                End If
                ' The write-back uses the remembered position, so edits go to the item that was
                ' loaded and not to the one just clicked.
                If Compliance_Memory_Postion > -1 And Compliance_change = -1 Then
                    Update_compliance()
                End If

                list_position = Compliance.SelectedIndex
                ' A full reload happens only when the selection moved to a different item;
                ' clicking the same item again just clears the child selections.
                If Compliance_Memory_Postion <> list_position And list_position > -1 Then

                    Risk.Items.Clear()
                    Status.Items.Clear()
                    Reviews.Items.Clear()
                    Procedure.Items.Clear()
                    Event_box.Items.Clear()
                    Comment.Items.Clear()
                    Incident.Items.Clear()
                    Risk_in.Text = ""
                    status_in.Text = ""
                    review_in.Text = ""
                    Procedure_in.Text = ""
                    Comment_in.Text = ""
                    Incident_in.Text = ""
                    Risk_in.Text = ""
                    ' The id and the seven child lists, numbered 1 to 7, are copied from the item
                    ' into the editors, and the change flag is cleared because the editors now
                    ' match the item.
                    Compliance_Load_id(Compliance, selected_id, list_position)
                    compliance_id.Text = selected_id
                    CarePlus_Load_List(Compliance, Risk, list_position, 1)
                    CarePlus_Load_List(Compliance, Status, list_position, 2)
                    CarePlus_Load_List(Compliance, Reviews, list_position, 3)
                    CarePlus_Load_List(Compliance, Procedure, list_position, 4)
                    CarePlus_Load_List(Compliance, Event_box, list_position, 5)
                    CarePlus_Load_List(Compliance, Comment, list_position, 6)
                    CarePlus_Load_List(Compliance, Incident, list_position, 7)
                    Compliance_change = 0
                Else
                    Risk.SelectedIndex = -1
                    Status.SelectedIndex = -1
                    Reviews.SelectedIndex = -1
                    Procedure.SelectedIndex = -1
                    Event_box.SelectedIndex = -1
                    Comment.SelectedIndex = -1
                    Incident.SelectedIndex = -1
                End If
                If Compliance.SelectedIndex > -1 Then
                    Compliance_in.Text = Compliance.SelectedItem.ToString
                End If

                ' Recording the loaded position here is what lets the next selection change find
                ' the item to write back.
                Compliance_Memory_Postion = Compliance.SelectedIndex
            Catch ex As Exception
                err("Child Safe Setup Compliance index change", ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the editor contents (name, id and seven child lists) back into the remembered
    ''' Compliance item. It uses the same remove, append, insert and remove steps as
    ''' Add_Edit_Compliance, then restores the selection that was current on entry.
    ''' </summary>
    Public Sub Update_compliance()
        Try
            updating_list = -1
            'Save current list item to memory
            Dim list_position As Integer = Compliance.SelectedIndex
            'Delete currently selected
            Dim SelectedValue As Integer
            Dim Temp_Selected_id As Integer

            ' The remembered position is used first; the current selection is used only when
            ' nothing is remembered.
            If Compliance_Memory_Postion > -1 Then
                SelectedValue = Compliance_Memory_Postion
            Else
                SelectedValue = Compliance.SelectedIndex
            End If
            ' With neither a remembered position nor a selection, there is nothing to write back,
            ' so the guard is cleared and the method returns.
            If SelectedValue < 0 Then
                updating_list = 0
                Exit Sub
            End If
            ' Val turns the hidden id text into a number, and text that is not numeric gives 0.
            Temp_Selected_id = Val(compliance_id.Text)
            Dim Temp_Selected_Name As String = Trim(Compliance_in.Text)

            Compliance.Items.RemoveAt(SelectedValue)
            'Save the item back to the dataset.
            Compliance.Items.Add(New CarePlus_Compliance_temData(Temp_Selected_Name, Temp_Selected_id, Risk, Status, Reviews, Procedure, Event_box, Comment, Incident))
            'Move new item to selected index position
            Compliance.SelectedIndex = Compliance.Items.Count() - 1
            Compliance.Items.Insert(SelectedValue, Compliance.SelectedItem)
            Compliance.Items.RemoveAt(Compliance.Items.Count - 1)
            Compliance.SelectedIndex = list_position
            Compliance_change = 0
            updating_list = 0
        Catch ex As Exception
            err("Child Safe Setup - Update Compliance", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The add button focuses the box and sends Enter, so it goes through the same KeyDown path as
    ''' typing Enter.
    ''' </summary>
    Private Sub Compliance_p_add_Click(sender As Object, e As EventArgs) Handles Compliance_p_add.Click
        Compliance_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' Child list edits belong to the loaded compliance, so Enter marks it for write-back before
    ''' AddEditListboxItem changes the Risk list.
    ''' </summary>
    Private Sub Risk_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Risk_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Risk, Risk_in, change, e)
    End Sub
    Private Sub Risk_in_TextChanged(sender As Object, e As EventArgs) Handles Risk_in.TextChanged
        Cap_Toggle(Risk_in)
        Add_Button_active(Risk_in, Risk_p_add)
    End Sub
    ''' <summary>
    ''' Makes the child list on the current Compliance_tab page the target of up, down and delete,
    ''' instead of the Compliance list.
    ''' </summary>
    Private Sub Risk_GotFocus(sender As Object, e As EventArgs) Handles Risk.GotFocus
        Compliance_active = 0
    End Sub
    ''' <summary>
    ''' Shows the chosen entry in the box so that the next Enter edits it.
    ''' </summary>
    Private Sub Risk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Risk.SelectedIndexChanged
        If Risk.SelectedIndex > -1 Then
            Risk_in.Text = Risk.SelectedItem.ToString
        End If
    End Sub

    Private Sub Risk_p_add_Click(sender As Object, e As EventArgs) Handles Risk_p_add.Click
        Risk_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    ''' <summary>
    ''' Same Enter handling as the risk box, applied to the Status list.
    ''' </summary>
    Private Sub Status_in_KeyDown(sender As Object, e As KeyEventArgs) Handles status_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Status, status_in, change, e)
    End Sub

    Private Sub Status_in_TextChanged(sender As Object, e As EventArgs) Handles status_in.TextChanged
        Cap_Toggle(status_in)
        Add_Button_active(status_in, status_p_add)
    End Sub
    Private Sub Status_GotFocus(sender As Object, e As EventArgs) Handles Status.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status.SelectedIndexChanged
        If Status.SelectedIndex > -1 Then
            status_in.Text = Status.SelectedItem.ToString
        End If
    End Sub

    Private Sub Status_p_add_Click(sender As Object, e As EventArgs) Handles status_p_add.Click
        status_in.Focus()
        SendKeys.Send(vbCr)
    End Sub


    ''' <summary>
    ''' Same Enter handling, applied to the Reviews list.
    ''' </summary>
    Private Sub Review_in_KeyDown(sender As Object, e As KeyEventArgs) Handles review_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Reviews, review_in, change, e)
    End Sub

    Private Sub Review_in_TextChanged(sender As Object, e As EventArgs) Handles review_in.TextChanged
        Cap_Toggle(review_in)
        Add_Button_active(review_in, Reviews_p_add)
    End Sub

    Private Sub Reviews_GotFocus(sender As Object, e As EventArgs) Handles Reviews.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub Review_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Reviews.SelectedIndexChanged
        If Reviews.SelectedIndex > -1 Then
            review_in.Text = Reviews.SelectedItem.ToString
        End If
    End Sub

    Private Sub Review_p_add_Click(sender As Object, e As EventArgs) Handles Reviews_p_add.Click
        review_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' Same Enter handling, applied to the Procedure list.
    ''' </summary>
    Private Sub Procedure_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Procedure_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Procedure, Procedure_in, change, e)
    End Sub
    Private Sub Procedure_in_TextChanged(sender As Object, e As EventArgs) Handles Procedure_in.TextChanged
        Cap_Toggle(Procedure_in)
        Add_Button_active(Procedure_in, Procedure_p_add)

    End Sub

    Private Sub Procedure_GotFocus(sender As Object, e As EventArgs) Handles Procedure.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub Procedure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Procedure.SelectedIndexChanged
        If Procedure.SelectedIndex > -1 Then
            Procedure_in.Text = Procedure.SelectedItem.ToString
        End If
    End Sub

    Private Sub Procedure_p_add_Click(sender As Object, e As EventArgs) Handles Procedure_p_add.Click
        Procedure_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' Same Enter handling, applied to the Comment list.
    ''' </summary>
    Private Sub comment_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Comment_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Comment, Comment_in, change, e)
    End Sub

    Private Sub Comment_in_TextChanged(sender As Object, e As EventArgs) Handles Comment_in.TextChanged
        Cap_Toggle(Comment_in)
        Add_Button_active(Comment_in, Comment_p_add)
    End Sub
    Private Sub Comment_GotFocus(sender As Object, e As EventArgs) Handles Comment.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub Comment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Comment.SelectedIndexChanged
        If Comment.SelectedIndex > -1 Then
            Comment_in.Text = Comment.SelectedItem.ToString
        End If
    End Sub

    Private Sub Comment_p_add_Click(sender As Object, e As EventArgs) Handles Comment_p_add.Click
        Comment_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    ''' <summary>
    ''' Same Enter handling, applied to the Incident list.
    ''' </summary>
    Private Sub incident_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Incident_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Incident, Incident_in, change, e)
    End Sub

    Private Sub Incident_in_TextChanged(sender As Object, e As EventArgs) Handles Incident_in.TextChanged
        Cap_Toggle(Incident_in)
        Add_Button_active(Incident_in, Incident_p_add)
    End Sub
    Private Sub Incident_GotFocus(sender As Object, e As EventArgs) Handles Incident.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub Incident_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Incident.SelectedIndexChanged
        If Incident.SelectedIndex > -1 Then
            Incident_in.Text = Incident.SelectedItem.ToString
        End If
    End Sub

    Private Sub Incident_p_add_Click(sender As Object, e As EventArgs) Handles Incident_p_add.Click
        Incident_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    ''' <summary>
    ''' Same Enter handling, applied to the Event_box list, whose add button is Event_add.
    ''' </summary>
    Private Sub event_in_KeyDown(sender As Object, e As KeyEventArgs) Handles event_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Compliance_change = -1
        End If
        AddEditListboxItem(Event_box, event_in, change, e)
    End Sub

    Private Sub event_in_TextChanged(sender As Object, e As EventArgs) Handles event_in.TextChanged
        Cap_Toggle(event_in)
        Add_Button_active(event_in, Event_add)
    End Sub
    Private Sub Event_box_GotFocus(sender As Object, e As EventArgs) Handles Event_box.GotFocus
        Compliance_active = 0
    End Sub
    Private Sub event_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Event_box.SelectedIndexChanged
        If Event_box.SelectedIndex > -1 Then
            event_in.Text = Event_box.SelectedItem.ToString
        End If
    End Sub

    Private Sub event_p_add_Click(sender As Object, e As EventArgs) Handles Event_add.Click
        event_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' Moves the selected item of the active list up. When Move_Up reports a move, the dirty flag
    ''' for the visible page is set and the remembered positions follow the moved items.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        updating_list = -1
        If Move_Up(Find_Listbox_Active) = True Then
            If TabControl1.SelectedIndex = 0 Then
                Compliance_change = -1
            End If
            If TabControl1.SelectedIndex = 1 Then
                security_change = -1
            End If
            change = -1
            update_users_position()
        End If
        updating_list = 0
    End Sub
    ''' <summary>
    ''' After a move, the remembered positions must follow the selected items; otherwise the next
    ''' write-back would overwrite whichever item now sits at the old index.
    ''' </summary>
    Public Sub update_users_position()
        If Users.SelectedIndex > -1 Then
            Security_Memory_Postion = Users.SelectedIndex
        End If
        If Compliance.SelectedIndex > -1 Then
            Compliance_Memory_Postion = Compliance.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Chooses the list that up, down and delete act on. On the compliance page this is the
    ''' Compliance list if it had focus last, and otherwise the child list of the current
    ''' Compliance_tab page (0 to 6). On the security page it is Users, and in every other case it
    ''' is Nothing.
    ''' </summary>
    Public Function Find_Listbox_Active() As ListBox

        If Main_Menu_Item_List.SelectedIndex = 0 Then
            If Compliance_active = -1 Then
                Return Compliance
            End If
            Select Case Compliance_tab.SelectedIndex
                Case 0
                    Return Risk
                Case 1
                    Return Status
                Case 2
                    Return Reviews
                Case 3
                    Return Procedure
                Case 4
                    Return Event_box
                Case 5
                    Return Comment
                Case 6
                    Return Incident
            End Select
        End If
        If Main_Menu_Item_List.SelectedIndex = 1 Then
            Return Users
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Mirror of btn_up_Click, using Move_Down.
    ''' </summary>
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        updating_list = -1
        If Move_Down(Find_Listbox_Active) = True Then
            If TabControl1.SelectedIndex = 0 Then
                Compliance_change = -1
            End If
            If TabControl1.SelectedIndex = 1 Then
                security_change = -1
            End If
            change = -1
            update_users_position()
        End If
        updating_list = 0
    End Sub

    ''' <summary>
    ''' Builds a confirmation message for the selected item of the same list that
    ''' Find_Listbox_Active returns. execute stays 0 when nothing is selected, and the user is then
    ''' told to select an item first.
    ''' </summary>
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim message As String = ""
        Dim complaince_id As Integer
        Try
            Dim execute As Integer
            If Main_Menu_Item_List.SelectedIndex = 0 Then
                If Compliance_active = -1 Then
                    If Compliance.SelectedIndex > -1 Then
                        ' The -1 marks that a whole compliance item is being removed, so the
                        ' write-back further down is skipped. For a child entry it stays 0, and
                        ' Update_compliance then stores the shortened child list in the loaded
                        ' compliance.
                        complaince_id = -1
                        message = "Please confirm that you wish to remove the Compliance item " & Compliance.SelectedItem.ToString
                        execute = -1
                    End If
                Else
                Select Case Compliance_tab.SelectedIndex
                    Case 0
                        If Risk.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Risk item " & Risk.SelectedItem.ToString
                            execute = -1
                        End If
                    Case 1
                        If Status.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Status item " & Status.SelectedItem.ToString
                            execute = -1
                        End If

                    Case 2
                        If Reviews.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Reviews item " & Reviews.SelectedItem.ToString
                            execute = -1
                        End If

                    Case 3
                        If Procedure.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Procedure item " & Procedure.SelectedItem.ToString
                            execute = -1
                        End If

                    Case 4
                        If Event_box.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Event item " & Event_box.SelectedItem.ToString
                            execute = -1
                        End If

                    Case 5
                        If Comment.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Comment item " & Comment.SelectedItem.ToString
                            execute = -1
                        End If

                    Case 6
                        If Incident.SelectedIndex > -1 Then
                            message = "Please confirm that you wish to remove the Incident item " & Incident.SelectedItem.ToString
                            execute = -1
                        End If
                End Select
                End If
            End If
            If Main_Menu_Item_List.SelectedIndex = 1 Then
                If Users.SelectedIndex > -1 Then
                    message = "Please confirm that you wish to remove the username " & Users.SelectedItem.ToString
                    execute = -1
                End If
            End If
            If execute = 0 Then
                MsgBox("Please select an item to remove first", vbInformation, Pc)
                Exit Sub
            End If
            updating_list = -1
            ' When Remove_Item returns True, the matching text box is cleared and the change flags
            ' are set. For a user, the security editors and the remembered position are also
            ' reset.
            If Remove_Item(Find_Listbox_Active(), Find_TextBox_Active, message) = True Then
                If TabControl1.SelectedIndex = 0 Then
                    Compliance_change = -1
                End If
                If TabControl1.SelectedIndex = 1 Then
                    security_change = -1
                End If
                Find_TextBox_Active.Text = ""

                change = -1
                If Main_Menu_Item_List.SelectedIndex = 1 Then
                    user_password.Text = ""
                    available1.Checked = False
                    available2.Checked = False
                    available3.Checked = False
                    available4.Checked = False
                    available5.Checked = False
                    available6.Checked = False
                    document.Checked = False
                    Application.Checked = False
                    audit_remove.Checked = False
                    authority.Checked = False
                    Security_Memory_Postion = -1
                    user_name.Text = ""
                    user_password.Text = ""
                End If
            End If
            updating_list = 0
            If complaince_id = 0 Then
                Update_compliance()
            End If
            ' The flag is cleared and the selection handler is run directly with Dummy arguments,
            ' so the editors are refreshed from the list as it is after the delete.
            Compliance_change = 0
            Compliance_SelectedIndexChanged(sender, Dummy)

        Catch ex As Exception
            err("Child Safe Setup Delete", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the text box that pairs with the list chosen by Find_Listbox_Active, using the same
    ''' branches, so the two must be changed together.
    ''' </summary>
    Public Function Find_TextBox_Active() As TextBox
        If Main_Menu_Item_List.SelectedIndex = 0 Then
            If Compliance_active = -1 Then
                Return Compliance_in
            End If
            Select Case Compliance_tab.SelectedIndex
                Case 0
                    Return Risk_in
                Case 1
                    Return status_in
                Case 2
                    Return review_in
                Case 3
                    Return Procedure_in
                Case 4
                    Return event_in
                Case 5
                    Return Comment_in
                Case 6
                    Return Incident_in
            End Select
        End If
        If Main_Menu_Item_List.SelectedIndex = 1 Then
            Return user_name
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter adds or edits the user and then moves the focus back to user_name, ready for the next
    ''' entry.
    ''' </summary>
    Private Sub user_password_KeyDown(sender As Object, e As KeyEventArgs) Handles user_password.KeyDown
        Dim exit_sub As Integer
        If e.KeyCode = Keys.Enter Then
            exit_sub = -1
        End If
        updating_list = -1
        Add_Edit_CarePlus_Security(Users, user_name, user_password, e)
        updating_list = 0
        If exit_sub = -1 Then
            user_name.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The add button is enabled only when both the trimmed name and the trimmed password are
    ''' non-empty; user_name_TextChanged repeats this test.
    ''' </summary>
    Private Sub user_password_TextChanged(sender As Object, e As EventArgs) Handles user_password.TextChanged
        If Len(Trim(user_password.Text)) > 0 And Len(Trim(user_name.Text)) > 0 Then
            security_add.Enabled = True
        Else
            security_add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in the name box moves on to the password box instead of adding the user.
    ''' </summary>
    Private Sub user_name_KeyDown(sender As Object, e As KeyEventArgs) Handles user_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            user_password.Focus()
        End If

    End Sub

    Private Sub user_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles user_name.KeyPress
    End Sub

    Private Sub user_name_TextChanged(sender As Object, e As EventArgs) Handles user_name.TextChanged
        If Len(Trim(user_password.Text)) > 0 And Len(Trim(user_name.Text)) > 0 Then
            security_add.Enabled = True
        Else
            security_add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends Enter through the password box, so the button and the key share one path.
    ''' </summary>
    Private Sub security_add_Click(sender As Object, e As EventArgs) Handles security_add.Click
        user_password.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' On Enter, adds a user or rebuilds the selected user from the editors. A password that is
    ''' already used by a different user is rejected first, and both fields must be non-empty.
    ''' </summary>
    Public Sub Add_Edit_CarePlus_Security(list_box As ListBox, text_box As TextBox, text_box2 As TextBox, e As KeyEventArgs)
        Try
            Dim selectedValue As Integer
            Dim temid As Integer
            If e.KeyCode = Keys.Enter Then
                'Verify user with same password is not entered twice
                Dim temstring2 As String
                Try
                    ' The comparison is case-insensitive on the trimmed input, and the user being
                    ' edited is skipped by its index; for example, " abc " typed for another user
                    ' matches a stored "Abc". Errors in this check are ignored and do not block
                    ' the save.
                    For t = 0 To Users.Items.Count - 1
                        temstring2 = ""
                        Security_Careplus_String_Array(Users, temstring2, t)

                        If t <> list_box.SelectedIndex And UCase(temstring2) = UCase(Trim(text_box2.Text)) Then
                            MsgBox("This password has already been used with another Username, please enter a different password.", vbInformation, Pc)
                            Exit Sub
                        End If
                    Next
                Catch ex As Exception

                End Try

                If Len(Trim(text_box.Text)) = 0 Then
                    MsgBox("Please enter a Username before continuing", vbInformation, Pc)
                    Exit Sub
                End If
                If Len(Trim(text_box2.Text)) = 0 Then
                    MsgBox("Please enter a Password before continuing", vbInformation, Pc)
                    Exit Sub
                End If
                e.SuppressKeyPress = True
                Dim permissions(11) As Integer
                If Len(Trim(text_box.Text)) > 0 And Len(Trim(text_box2.Text)) > 0 Then
                    change = -1

                    ' A new user gets id 0 and an all-zero permission array, and the checkboxes
                    ' are cleared to match.
                    If list_box.SelectedIndex = -1 Then
                        available1.Checked = False
                        available2.Checked = False
                        available3.Checked = False
                        available4.Checked = False
                        available5.Checked = False
                        available6.Checked = False
                        document.Checked = False
                        Application.Checked = False
                        audit_remove.Checked = False
                        authority.Checked = False
                        Users.Items.Add(New Careplus_Security_ItemData(Trim(text_box.Text), 0, Trim(text_box2.Text), permissions))
                        text_box.Text = ""
                        text_box2.Text = ""
                    Else
                        selectedValue = list_box.SelectedIndex
                        'Convert selected value to Selected_ID
                        Security_Careplus_Load_id(list_box, temid, list_box.SelectedIndex)
                        'Delete the item from the list view based on selected index position
                        list_box.Items.RemoveAt(list_box.SelectedIndex)
                        ' An edited user takes its permissions from the checkboxes and is put back
                        ' at its old index by the same remove, append, insert and remove steps
                        ' used for compliance items; the editors are then cleared and the panel is
                        ' disabled.
                        CarePlus_Get_Security_Values(permissions)
                        list_box.Items.Add(New Careplus_Security_ItemData(Trim(text_box.Text), 0, Trim(text_box2.Text), permissions))
                        list_box.SelectedIndex = list_box.Items.Count() - 1
                        list_box.Items.Insert(selectedValue, list_box.SelectedItem)
                        list_box.Items.RemoveAt(list_box.Items.Count - 1)
                        list_box.SelectedIndex = selectedValue
                        list_box.SelectedIndex = -1
                        text_box.Text = ""
                        text_box2.Text = ""
                        CarePlus_Get_Security_Reset()
                        security_panel.Enabled = False
                        Security_Memory_Postion = -1
                    End If

                End If
            End If

        Catch ex As Exception
            err("Child Safe Security Setup - Add/Edit", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets to 1 only the slots whose boxes are checked and never clears any slot, so callers must
    ''' pass a freshly declared, zeroed array. The slot mapping matches Load_Security.
    ''' </summary>
    Public Sub CarePlus_Get_Security_Values(ByRef tmp_int() As Integer)
        If available1.Checked = True Then
            tmp_int(0) = 1
        End If
        If available2.Checked = True Then
            tmp_int(1) = 1
        End If
        If available3.Checked = True Then
            tmp_int(2) = 1
        End If
        If available4.Checked = True Then
            tmp_int(3) = 1
        End If
        If available5.Checked = True Then
            tmp_int(4) = 1
        End If
        If available6.Checked = True Then
            tmp_int(6) = 1
        End If
        If document.Checked = True Then
            tmp_int(8) = 1
        End If
        If schedule.Checked = True Then
            tmp_int(9) = 1
        End If

        If remove.Checked = True Then
            tmp_int(7) = 1
        End If
        If Application.Checked = True Then
            tmp_int(11) = 1
        End If
        If audit_remove.Checked = True Then
            tmp_int(10) = 1
        End If
        If authority.Checked = True Then
            tmp_int(5) = 1
        End If
    End Sub
    ''' <summary>
    ''' Clears all twelve permission boxes.
    ''' </summary>
    Public Sub CarePlus_Get_Security_Reset()
        available1.Checked = False
        available2.Checked = False
        available3.Checked = False
        available4.Checked = False
        available5.Checked = False
        available6.Checked = False
        document.Checked = False
        schedule.Checked = False
        remove.Checked = False
        Application.Checked = False
        audit_remove.Checked = False
        authority.Checked = False
    End Sub
    ''' <summary>
    ''' For an Integer, Nothing equals 0, so any non-zero slot checks its box: 1 or -1 gives
    ''' checked, and 0 gives unchecked.
    ''' </summary>
    Public Sub Security_Place_Variables(ByVal tmp_int() As Integer)
        available1.Checked = IIf(tmp_int(0) = Nothing, False, True)
        available2.Checked = IIf(tmp_int(1) = Nothing, False, True)
        available3.Checked = IIf(tmp_int(2) = Nothing, False, True)
        available4.Checked = IIf(tmp_int(3) = Nothing, False, True)
        available5.Checked = IIf(tmp_int(4) = Nothing, False, True)
        available6.Checked = IIf(tmp_int(6) = Nothing, False, True)
        document.Checked = IIf(tmp_int(8) = Nothing, False, True)
        schedule.Checked = IIf(tmp_int(9) = Nothing, False, True)
        remove.Checked = IIf(tmp_int(7) = Nothing, False, True)
        Application.Checked = IIf(tmp_int(11) = Nothing, False, True)
        audit_remove.Checked = IIf(tmp_int(10) = Nothing, False, True)
        authority.Checked = IIf(tmp_int(5) = Nothing, False, True)
    End Sub
    ''' <summary>
    ''' Security counterpart of Compliance_SelectedIndexChanged. It writes back the previous user if
    ''' changed, then loads the id, permissions, name and password of the newly chosen user, and it
    ''' enables the panel only while a user is selected.
    ''' </summary>
    Private Sub Users_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Users.SelectedIndexChanged

        Dim list_position As Integer
        Dim selected_id As Integer
        Dim temstring As String = ""

        Try
            If updating_list = -1 Then
                Exit Sub
            End If
            If Security_Memory_Postion > -1 And security_change = -1 Then
                Update_Security()
            End If
            list_position = Users.SelectedIndex
            If Security_Memory_Postion <> list_position And list_position > -1 Then
                ' The guard is held while the checkboxes are reset and refilled, so the
                ' CheckedChanged handlers do not mark the freshly loaded user as changed.
                loading_Security = -1
                CarePlus_Get_Security_Reset()
                Security_Careplus_Load_id(Users, selected_id, list_position)
                Security_id.Text = selected_id
                Dim permissions(11) As Integer
                CarePlus_Get_Security_Values(permissions)

                ' The stored permissions of the chosen user are read into the array and then
                ' placed on the checkboxes.
                Security_Careplus_Integer_Array(Users, permissions, list_position)

                Security_Place_Variables(permissions)
                security_change = 0
                loading_Security = 0
            End If

            If Users.SelectedIndex > -1 Then
                user_name.Text = Users.SelectedItem.ToString
                Security_Careplus_String_Array(Users, temstring, Users.SelectedIndex)

                user_password.Text = temstring
                security_panel.Enabled = True
            Else
                security_panel.Enabled = False
            End If

            Security_Memory_Postion = Users.SelectedIndex

        Catch ex As Exception
            err("Child Safe Security Setup Select index change", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the name, password, id and checkbox permissions back into the remembered Users item.
    ''' It keeps the item's position by the remove, append, insert and remove steps and then
    ''' restores the selection that was current on entry.
    ''' </summary>
    Public Sub Update_Security()
        Dim Temp_Selected_Name As String
        Dim Temp_Selected_Job As String
        Dim Temp_Selected_id As Integer
        Try
            'Save current list item to memory
            updating_list = -1
            Dim list_position As Integer = Users.SelectedIndex
            'Delete currently selected
            Dim selectedValue As Integer
            If Security_Memory_Postion > -1 Then
                selectedValue = Security_Memory_Postion
            Else
                selectedValue = Users.SelectedIndex
            End If
            Temp_Selected_id = Val(Security_id.Text)
            Temp_Selected_Name = Trim(user_name.Text)
            ' Temp_Selected_Job holds the trimmed password, which becomes the item's password.
            Temp_Selected_Job = Trim(user_password.Text)

            Users.Items.RemoveAt(selectedValue)
            Dim permissions(11) As Integer
            CarePlus_Get_Security_Values(permissions)
            'Save the item back to the dataset.

            Users.Items.Add(New Careplus_Security_ItemData(Temp_Selected_Name, Temp_Selected_id, Temp_Selected_Job, permissions))
            'Move new item to selected index position
            Users.SelectedIndex = Users.Items.Count() - 1
            'Move an item to be edited from the bottom of the list to the position it was removed
            Users.Items.Insert(selectedValue, Users.SelectedItem)
            'Delete the item placed at the bottom of the list
            Users.Items.RemoveAt(Users.Items.Count - 1)
            'Return focus back to selected index
            Users.SelectedIndex = list_position
            security_change = 0
            updating_list = 0
        Catch ex As Exception
            err("Child Safe Setup - Update Security", ex)
        End Try

    End Sub

    ''' <summary>
    ''' On the first Shown only, selecting item 0 runs the selection handler, so the editors open
    ''' with the first compliance loaded.
    ''' </summary>
    Private Sub CarePlus_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = 0 Then
            If Compliance.Items.Count > 0 Then
                Compliance.SelectedIndex = 0
            End If
        End If
        loaded = -1
    End Sub

    Public Sub reset_selection_box()
        Compliance_in.Select(Compliance_in.Text.Length, 0)
        user_name.Select(user_name.Text.Length, 0)
        user_password.Select(user_password.Text.Length, 0)

    End Sub
    ''' <summary>
    ''' A user click marks the security data and the form as changed; changes made while a user is
    ''' being loaded are ignored.
    ''' </summary>
    Private Sub available1_CheckedChanged(sender As Object, e As EventArgs) Handles available1.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub available2_CheckedChanged(sender As Object, e As EventArgs) Handles available2.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub available3_CheckedChanged(sender As Object, e As EventArgs) Handles available3.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub available4_CheckedChanged(sender As Object, e As EventArgs) Handles available4.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub available5_CheckedChanged(sender As Object, e As EventArgs) Handles available5.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub available6_CheckedChanged(sender As Object, e As EventArgs) Handles available6.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub document_CheckedChanged(sender As Object, e As EventArgs) Handles document.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub schedule_CheckedChanged(sender As Object, e As EventArgs) Handles schedule.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub remove_CheckedChanged(sender As Object, e As EventArgs) Handles remove.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub Application_CheckedChanged(sender As Object, e As EventArgs) Handles Application.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    Private Sub audit_remove_CheckedChanged(sender As Object, e As EventArgs) Handles audit_remove.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    ''' <summary>
    ''' The other permission checkboxes above follow this same rule.
    ''' </summary>
    Private Sub authority_CheckedChanged(sender As Object, e As EventArgs) Handles authority.CheckedChanged
        If loading_Security <> -1 Then
            security_change = -1
            change = -1
        End If
    End Sub

    ''' <summary>
    ''' Pages 0 to 6 are enabled or disabled together; t is -1 or 0, and any non-zero Integer
    ''' converts to True for Enabled.
    ''' </summary>
    Public Sub Enable_Disable_tabs(t As Integer)

        For i = 0 To 6
            Compliance_tab.TabPages(i).Enabled = t
        Next

    End Sub

    Private Sub Main_Label_Click(sender As Object, e As EventArgs) Handles Main_Label.Click

    End Sub

    Private Sub CarePlus_Setup_MinimumSizeChanged(sender As Object, e As EventArgs) Handles Me.MinimumSizeChanged

    End Sub
End Class
