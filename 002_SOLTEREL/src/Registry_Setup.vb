''' <summary>
''' Registry_setup is a Windows form for editing six lookup lists used by registry records:
''' commitment, location, officiating person, sponsor type, funeral director and interment location.
''' On load it fills one ListBox per category from its query and builds a selector list that
''' switches tabs and description text. Every edit (add, move, delete, sort) sets that category's
''' entry in Change. On closing, only flagged categories are written back through CommonClass, with
''' an optional append-mode cloud stream receiving the saved data. The Cancel button skips all
''' saving.
''' </summary>
Public Class Registry_setup
    Dim Cloud_Writer As System.IO.StreamWriter
    Dim Stream_File As String
    Dim done_once As Integer
    ''' <summary>
    ''' Starts at 0 and is set to -1 on the first Activated event, so the one-time tab sync there
    ''' runs only once per form instance.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Index 0 to 5 of the category being edited; it picks the ListBox and TextBox in
    ''' Find_Listbox_Active and Find_TextBox_Active and indexes Change and Item_List_Details.
    ''' </summary>
    Dim current_tab As Integer
    ''' <summary>
    ''' One flag per category, sized 0 to 5 in Load; True is stored as the Integer -1, so a flag
    ''' reads True only after an edit in that category.
    ''' </summary>
    Dim Change() As Integer
    ''' <summary>
    ''' Set to -1 by Button2 so FormClosing closes the cloud stream and returns without saving
    ''' anything.
    ''' </summary>
    Dim cancel As Integer
    Dim Last_position As Integer = -1
    ''' <summary>
    ''' Only slots 0 to 5 are filled, by load_values, one description per category in the same order
    ''' as the tabs.
    ''' </summary>
    Dim Item_List_Details(20) As String

    Private Sub Family_Setup_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Controls are built by the time the form is first activated, so calling the selector
        ' handler here shows the first tab's title and description; the -1 stops this from
        ' repeating each time the form regains focus.
        If loaded = 0 Then
            loaded = -1
            CursorFree()
            Item_list_SelectedIndexChanged(Dummy, e)
        End If
    End Sub

    Private Sub Family_Setup_ForeColorChanged(sender As Object, e As EventArgs) Handles Me.ForeColorChanged

    End Sub

    Private Sub Family_Setup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Closing runs in a fixed order: refresh connection queries, save flagged lists, close and
    ''' tidy the cloud file, release the network lock, then dispose.
    ''' </summary>
    Private Sub Family_Setup_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A cancelled close must still release the append stream opened in Load, or the cloud
            ' file stays held open.
            If cancel = True Then
                If Cloud_Active = True Then Cloud_Writer.Close()
                Exit Sub
            End If
            CursorBusy()
            ' Registry_Connection_Update_Check runs once for each flagged category, and each run
            ' opens the same six queries.
            If Connection_test = True Then
                For i = 0 To UBound(Change)
                    If Change(i) = True Then Registry_Connection_Update_Check()
                Next
            End If

            ' Index i ties each flag to its ListBox, table and id column; with Change =
            ' {0,-1,0,0,0,-1}, only Location (case 1) and Interment (case 5) are saved.
            For i = 0 To UBound(Change)
                If Change(i) = True Then
                    Select Case i
                        Case 0
                            CommonClass.Save_Data_Normal_listbox(Commitment, i, "Commitment_id", "Commitment", "Position1", 67, Cloud_Writer)
                        Case 1
                            CommonClass.Save_Data_Normal_listbox(Location_list, i, "Location_id", "Location", "Position1", 68, Cloud_Writer)

                        Case 2
                            CommonClass.Save_Data_Normal_listbox(Officiating, i, "Officiating_id", "Officiating", "Position1", 69, Cloud_Writer)

                        Case 3
                            CommonClass.Save_Data_Normal_listbox(Sponsor, i, "Sponsor_id", "Sponsor", "Position1", 70, Cloud_Writer)

                        Case 4
                            CommonClass.Save_Data_Normal_listbox(Director, i, "Director_id", "Director", "Position1", 71, Cloud_Writer)

                        Case 5
                            CommonClass.Save_Data_Normal_listbox(Interment, i, "Interment_id", "Interment", "Position1", 72, Cloud_Writer)


                    End Select
                End If
            Next


            ' The writer is closed before the length check because the file size is read from
            ' disk; a file that received no data is removed so empty cloud files do not
            ' accumulate.
            If Cloud_Active = True Then
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()
                    If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                        System.IO.File.Delete(Stream_File)
                    End If
                Catch ex As Exception
                    'we get here if the stream file is open but we are probably
                    'still fine with this just being left as it is.
                End Try
            End If

            ' The lock on area 9 is released only after all lists are saved.
            If Network = True Then unlock_area(9)
            CursorFree()
            Me.Dispose()

        Catch ex As Exception
            Dim MyMessage As String = ""
            err("Registry Setup Saving Data", ex, MyMessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Key presses on the form are handed to the help system with the form's Tag to pick the help
    ''' topic.
    ''' </summary>
    Private Sub Family_Setup_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)

    End Sub


    ''' <summary>
    ''' Scaling mode is set before InitializeComponent lays out the designer controls and rescaled
    ''' after, so the layout is built under the chosen mode.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Family_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The stream opens in append mode (second argument True), so data from earlier
            ' sessions in the same file is kept.
            If Cloud_Active = True Then 'load file here.
                Stream_File = Cloud_File_Registry_Setup()
                Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)

            End If

            pass3 = 0
            Help_Setup.LoadHelp(Me)

            Dim Label_name(5) As String
            Label_name(0) = "Commitment"
            Label_name(1) = "Location"
            Label_name(2) = "Officiating Person"
            Label_name(3) = "Sponsor Type"
            Label_name(4) = "Funeral Directors"
            Label_name(5) = "Interment Location"

            Dim label_value(5) As Integer
            label_value(0) = 0
            label_value(1) = 1
            label_value(2) = 2
            label_value(3) = 3
            label_value(4) = 4
            label_value(5) = 5

            ' Change must exist before Create_List and load_values run, as list population can
            ' raise events that set flags.
            ReDim Change(UBound(label_value))
            'returns the highest number member.
            Create_List(Label_name, label_value, Item_list)
            Prepare_Tab(TabControl, True)
            ' load_values fills the six ListBoxes from their queries and stores the category
            ' descriptions.
            load_values()
            ' ReDim without Preserve resets every flag to 0, clearing any flags set while the
            ' lists were populated, so only edits made by the user trigger a save.
            ReDim Change(UBound(label_value))
        Catch ex As Exception
            Dim MyMessage As String = ""
            err("Registry File Setup Loading Values", ex, MyMessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The six query names match those used in load_values, and OpenME receives all of them
    ''' together regardless of which category changed.
    ''' </summary>
    Sub Registry_Connection_Update_Check()
        If Connection_test = True Then

            Dim Local_Array_of_queries(5) As String
            Local_Array_of_queries(0) = "Qry_Registry_Comittment_list"
            Local_Array_of_queries(1) = "Qry_Registry_Location_List"
            Local_Array_of_queries(2) = "Qry_Registry_Officiating_list"
            Local_Array_of_queries(3) = "Qry_Registry_Sponsor_list"
            Local_Array_of_queries(4) = "Qry_Registry_Director_list"
            Local_Array_of_queries(5) = "Qry_Registry_Interment_List"


            OpenME(Local_Array_of_queries)
        End If
    End Sub


    ''' <summary>
    ''' The six parallel arrays share indexes 0 to 5, so entry i of each (query, table, label, id
    ''' column, position, ListBox) describes one category; reordering one array without the others
    ''' would load data into the wrong list.
    ''' </summary>
    Sub load_values()

        Dim Array_of_queries(5) As String
        Array_of_queries(0) = "Qry_Registry_Comittment_list"
        Array_of_queries(1) = "Qry_Registry_Location_List"
        Array_of_queries(2) = "Qry_Registry_Officiating_list"
        Array_of_queries(3) = "Qry_Registry_Sponsor_list"
        Array_of_queries(4) = "Qry_Registry_Director_list"
        Array_of_queries(5) = "Qry_Registry_Interment_List"

        Dim Array_of_tablenames(5) As String
        Array_of_tablenames(0) = "Commitment"
        Array_of_tablenames(1) = "Location"
        Array_of_tablenames(2) = "Officiating"
        Array_of_tablenames(3) = "Sponsor"
        Array_of_tablenames(4) = "Director"
        Array_of_tablenames(5) = "Interment"


        Dim Array_of_labels(5) As String
        Array_of_labels(0) = ""
        Array_of_labels(1) = ""
        Array_of_labels(2) = ""
        Array_of_labels(3) = ""
        Array_of_labels(4) = ""
        Array_of_labels(5) = ""


        Dim Array_of_id(5) As String
        Array_of_id(0) = "Commitment_id"
        Array_of_id(1) = "Location_id"
        Array_of_id(2) = "Officiating_id"
        Array_of_id(3) = "Sponsor_id"
        Array_of_id(4) = "Director_id"
        Array_of_id(5) = "Interment_id"

        Dim Array_of_Positions(5) As Integer

        Dim Array_of_listboxes(5) As ListBox
        Array_of_listboxes(0) = Commitment
        Array_of_listboxes(1) = Location_list
        Array_of_listboxes(2) = Officiating
        Array_of_listboxes(3) = Sponsor
        Array_of_listboxes(4) = Director
        Array_of_listboxes(5) = Interment


        ' Array_of_Positions and Array_of_labels hold only their default values (0 and empty
        ' strings) here.
        CommonClass.ListBox_BuildME(Array_of_queries, Array_of_listboxes, Array_of_tablenames, Array_of_labels, Array_of_id, Array_of_Positions)


        ' Descriptions are indexed by current_tab in Item_list_SelectedIndexChanged, so their
        ' order must match the tab order.
        Item_List_Details(0) = "Commitment examples to be used in the registry would be 'Baptism' 'Christening' 'Dedication' 'Membership' These are all areas in which the person makes a commitment"
        Item_List_Details(1) = "These are the locations in which any of the Commitments, Marriages or Funerals take place. For example enter the church names that are used for conducting any service at"
        Item_List_Details(2) = "This is the person officiating at the service, enter the ministers name or any visiting ministers officiating the occasion"
        Item_List_Details(3) = "This is the person who sponsors the commitment a person is making, enter the type of sponsor here and then the name of the person will be attached when the record is created. for example, 'Membership Interview Person' or 'Baptism Supporter'"
        Item_List_Details(4) = "Enter the funeral directors used when conducting a funeral service"
        Item_List_Details(5) = "Enter the Location that people are either buried or cremated"

    End Sub


    ''' <summary>
    ''' Select_Tab receives current_tab along with the tab control and selector, and the description
    ''' and focused TextBox below are chosen from current_tab after that call.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Item_list.SelectedIndexChanged

        Tab_Control.Select_Tab(TabControl, Title, Item_list, current_tab)
        Description.Text = Item_List_Details(current_tab)
        Find_TextBox_Active.Focus()
    End Sub

    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        ' Move_Up returns True only when it moved an item, so the category is flagged only for a
        ' real change.
        If CommonClass.Move_Up(Find_Listbox_Active) = True Then Change(current_tab) = True

    End Sub
    ''' <summary>
    ''' Returns Nothing for any current_tab outside 0 to 5; callers pass the result straight to
    ''' CommonClass.
    ''' </summary>
    Function Find_Listbox_Active() As ListBox

        Select Case current_tab
            Case 0
                Find_Listbox_Active = Commitment
            Case 1
                Find_Listbox_Active = Location_list
            Case 2
                Find_Listbox_Active = Officiating
            Case 3
                Find_Listbox_Active = Sponsor
            Case 4
                Find_Listbox_Active = Director
            Case 5
                Find_Listbox_Active = Interment
            Case Else
                Find_Listbox_Active = Nothing
        End Select

    End Function
    ''' <summary>
    ''' Uses the same 0 to 5 mapping as Find_Listbox_Active, so a tab's ListBox and input TextBox
    ''' always pair up.
    ''' </summary>
    Function Find_TextBox_Active() As TextBox

        Select Case current_tab
            Case 0
                Find_TextBox_Active = Comittment_in
            Case 1
                Find_TextBox_Active = Location_in
            Case 2
                Find_TextBox_Active = Officiating_in
            Case 3
                Find_TextBox_Active = Sponsor_in
            Case 4
                Find_TextBox_Active = Director_in
            Case 5
                Find_TextBox_Active = Interment_In
            Case Else
                Find_TextBox_Active = Nothing
        End Select

    End Function
    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click
        Dim pass As Integer
        ' As with btn_up, the flag is set only when Move_Down reports that it moved an item.
        If CommonClass.Move_Down(Find_Listbox_Active) = True Then

            If current_tab = 4 Then
                Change(current_tab) = True
            Else
                Change(current_tab) = True
            End If
        End If

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub


    Private Sub Comitment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and SelectedItem would then be Nothing, so
        ' the guard prevents an exception when the selection is cleared.
        If Commitment.SelectedIndex > -1 Then
            Comittment_in.Text = Commitment.SelectedItem.ToString
        End If
    End Sub

    ''' <summary>
    ''' Enter handling in AddEditListboxTab receives the Change array and current_tab so it can flag
    ''' the category after adding or editing an item.
    ''' </summary>
    Private Sub Comittment_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Comittment_in.KeyDown
        CommonClass.AddEditListboxTab(Commitment, Comittment_in, Change, current_tab, e)

    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        Dim test as string= ""
        ' A No answer leaves the list and its flag unchanged.
        If MsgBox("Caution. Removing a registry item will remove this item from all registry records using this item." & Carriage_R_D & "The registry record will remain intact, just with the item you are now removing removed after you delete it.", vbQuestion + vbYesNo + vbCritical, Pc) = MsgBoxResult.No Then Exit Sub
        ' Remove_Item works on the active tab's ListBox and TextBox and flags the category only
        ' when it reports a removal.
        If CommonClass.Remove_Item(Find_Listbox_Active, Find_TextBox_Active, test) = True Then Change(current_tab) = True

    End Sub

    ''' <summary>
    ''' Closing through this button goes through FormClosing with cancel set, so edits made in this
    ''' session are discarded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cancel = True
        Me.Close()

    End Sub

    Private Sub Btn_sorted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_sorted.Click
        Try
            If MsgBox("Would you like to order this group in alphabetical order?", CType(vbQuestion + vbYesNo, MsgBoxStyle), [Pc]) = MsgBoxResult.No Then Exit Sub
            'sort this listbox by turning sort on 
            'then refresh it so the list is correct then turn sort back off
            Find_Listbox_Active.Sorted = True
            ' Setting Sorted to True sorts the existing items; turning it back off keeps that
            ' order while letting later moves and additions place items freely.
            Find_Listbox_Active.Sorted = False
            ' The order is flagged as changed even if the list was already alphabetical, so the
            ' sorted positions are saved.
            Change(current_tab) = True

        Catch ex As Exception
            Dim MyMessage As String = ""
            err("Registry_Setup Sorted", ex, MyMessage, 0)
        End Try

    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Officiating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Officiating.SelectedIndexChanged
        If Officiating.SelectedIndex > -1 Then
            Officiating_in.Text = Officiating.SelectedItem.ToString
        End If
    End Sub

    Private Sub Sponsor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sponsor.SelectedIndexChanged
        If Sponsor.SelectedIndex > -1 Then
            Sponsor_in.Text = Sponsor.SelectedItem.ToString
        End If
    End Sub

    Private Sub Director_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Director.SelectedIndexChanged
        If Director.SelectedIndex > -1 Then
            Director_in.Text = Director.SelectedItem.ToString
        End If
    End Sub

    Private Sub Location_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Location_in.KeyDown
        CommonClass.AddEditListboxTab(Location_list, Location_in, Change, current_tab, e)

    End Sub


    Private Sub Date_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Officiating_in.KeyDown
        CommonClass.AddEditListboxTab(Officiating, Officiating_in, Change, current_tab, e)

    End Sub

    Private Sub Sponsor_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Sponsor_in.KeyDown
        CommonClass.AddEditListboxTab(Sponsor, Sponsor_in, Change, current_tab, e)

    End Sub

    Private Sub Director_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Director_in.KeyDown
        CommonClass.AddEditListboxTab(Director, Director_in, Change, current_tab, e)

    End Sub

    ''' <summary>
    ''' Each TextChanged handler applies Cap_Toggle to its input and enables or disables that
    ''' category's add button based on the input.
    ''' </summary>
    Private Sub Comittment_in_TextChanged(sender As Object, e As EventArgs) Handles Comittment_in.TextChanged
        CommonSub.Cap_Toggle(Comittment_in)
        CommonSub.Add_Button_active(Comittment_in, btn_Add)

    End Sub

    Private Sub Ministry_in_TextChanged(sender As Object, e As EventArgs) Handles Location_in.TextChanged
        CommonSub.Cap_Toggle(Location_in)
        CommonSub.Add_Button_active(Location_in, Button3)

    End Sub

    Private Sub Officiating_in_TextChanged(sender As Object, e As EventArgs) Handles Officiating_in.TextChanged
        CommonSub.Cap_Toggle(Officiating_in)
        CommonSub.Add_Button_active(Officiating_in, Button4)

    End Sub

    Private Sub Sponsor_in_TextChanged(sender As Object, e As EventArgs) Handles Sponsor_in.TextChanged
        CommonSub.Cap_Toggle(Sponsor_in)
        CommonSub.Add_Button_active(Sponsor_in, Button7)

    End Sub

    Private Sub Director_in_TextChanged(sender As Object, e As EventArgs) Handles Director_in.TextChanged
        CommonSub.Cap_Toggle(Director_in)
        CommonSub.Add_Button_active(Director_in, Button8)

    End Sub


    ''' <summary>
    ''' Add buttons focus their TextBox and queue an Enter key, so the addition goes through the
    ''' same KeyDown path (AddEditListboxTab) as typing Enter, including setting the change flag.
    ''' </summary>
    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        Comittment_in.Focus()
        SendKeys.Send(vbCr)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Location_in.Focus()
        SendKeys.Send(vbCr)

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Officiating_in.Focus()
        SendKeys.Send(vbCr)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Sponsor_in.Focus()
        SendKeys.Send(vbCr)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Director_in.Focus()
        SendKeys.Send(vbCr)

    End Sub

    Private Sub Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Location_list.SelectedIndexChanged
        If Location_list.SelectedIndex > -1 Then
            Location_in.Text = Location_list.SelectedItem.ToString
        End If
    End Sub

    ''' <summary>
    ''' Button1 serves the Interment tab, the same way btn_Add, Button3, Button4, Button7 and
    ''' Button8 serve the other five.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Interment_In.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Interment_In_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Interment_In.KeyDown
        CommonClass.AddEditListboxTab(Interment, Interment_In, Change, current_tab, e)
    End Sub

    Private Sub Interment_In_TextChanged(sender As Object, e As EventArgs) Handles Interment_In.TextChanged
        CommonSub.Cap_Toggle(Interment_In)
        CommonSub.Add_Button_active(Interment_In, Button1)
    End Sub

    Private Sub Interment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Interment.SelectedIndexChanged
        If Interment.SelectedIndex > -1 Then
            Interment_In.Text = Interment.SelectedItem.ToString
        End If
    End Sub

    ''' <summary>
    ''' Registry_Options is shown modally, so this form waits until it closes.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Registry_Options.ShowDialog()

    End Sub
End Class
