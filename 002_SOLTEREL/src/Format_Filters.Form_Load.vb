' Builds and drives a filter form. The constructor wraps designer initialization in scale-mode
' setup. Load sets up the toolbar buttons from shared flags and, on its first run only, fills
' fourteen source list boxes from queries, copies eight of them into the Basic_ list boxes and
' picks basic or advanced layout from a settings file. Item_list selection switches tabs, and the
' OR-plus button adds the current selection before Test_Enable_Remove syncs the remove buttons.
' Other code shares the flags Format_filters_on, Loading and Form_Loaded, and Loading = -1 mutes
' selection handling during the build.
Imports System.IO

Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the flag that Load sets to -1, so the form no longer counts as open.
    ''' </summary>
    Private Sub Format_Filters_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Format_filters_on = 0

    End Sub
    ''' <summary>
    ''' Passes every key press, together with the form's Tag, to LoadHelpKey.
    ''' </summary>
    Private Sub Format_Filters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag())

    End Sub
    ''' <summary>
    ''' The order matters: Scale_Mode_Auto_Set runs before the designer controls exist, and
    ''' Scale_Mode_Rescale_Set runs after InitializeComponent has created them.
    ''' </summary>
    Sub New()
        ' Mantis Bug 80 9/3/2011
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Format_Filters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' A value of 55 hides Load_now and turns the Close button into a Load button. A value
            ' of -1 only hides Load_now, and any other value shows it. In those two cases
            ' Format_Filter_Load_Icon = -1 also relabels Load_now as Load.
            If Hide_Format_Filters_process = 55 Then
                ToolStripButton_Load_now.Visible = False

                ToolStripButton_Close.Text = "Load"
                ToolStripButton_Close.Image = My.Resources.Filter_Load
            Else
                If Hide_Format_Filters_process = -1 Then
                    ToolStripButton_Load_now.Visible = False
                Else
                    ToolStripButton_Load_now.Visible = True
                End If
                If Format_Filter_Load_Icon = -1 Then
                    ToolStripButton_Load_now.Text = "Load"
                    ToolStripButton_Load_now.Image = My.Resources.Filter_Load
                End If
            End If

            ' This is set before the Form_Loaded check, so the form is marked open even when the
            ' list building below is skipped.
            Format_filters_on = -1

            ' Form_Loaded stays -1 after the first successful pass, so later Load events redo only
            ' the button setup above.
            If Form_Loaded = -1 Then Exit Sub

            Format_Filter_Tagging_Active = 0
            Format_Filter_More_Active = 0
            Format_Filter_data_Active = 0

            LoadHelp(Me)

            ' While Loading is -1, Item_list_SelectedIndexChanged returns at once, so the
            ' SelectedIndex changes made below raise no tab switches or security prompts.
            Loading = -1
            Form_Loaded = -1
            ' Names and codes pair by position, so "Status" goes with 12 and "Ministry Active"
            ' with 0. Both arrays must stay the same length and order.
            Dim temp_list() As String = {
                    "Status", "Individual Groups",
                "Ministry Active", "Ministry Potential",
                    "Individual Dates", "Flexi Fields",
                    "Family Groups", "Family Dates",
                    "Occupation", "Suburb",
                    "Medical", "Relationships",
                    "Individual Condition", "Family Condition",
                    "SMS List", "Email List"}

            Dim list_type() As Integer = {
                12, 13,
                0, 1,
                2, 3,
                10, 11,
                4, 5,
                6, 7,
                14, 15,
                8, 9}

            Call Create_List(temp_list, list_type, Item_list)
            ' Any Item_list entry that reads "Security Restriction" is blocked later by the
            ' selection handler.
            Call check_security_for_groups(Item_list)
            Call Tab_Control.Prepare_Tab(TabControl, -1)

            ' The arrays sqls, list_desc, define, ListItem and Customer_flag are parallel and
            ' indexed 0 to 13 in the same order as list_box. Index 2 and index 3 both run
            ' Qry_ministry_list, one for active and one for potential ministry. The last two use
            ' inline SQL on tbl_list_name, with list_type 2 for SMS and 1 for Email. A new list
            ' needs an entry at the same position in every array.
            Dim sqls() As String = {
                    "Qry_status_list",
                    "Qry_group_list",
                    "Qry_ministry_list",
                    "Qry_ministry_list",
                    "Qry_individual_date_list",
                    "Qry_flexi_list",
                    "Qry_family_group_list",
                    "Qry_family_date_list",
                    "Qry_occupation_list",
                    "Qry_suburb_list",
                    "Qry_Medical_List",
                    "Qry_Relationship_List",
                    "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;",
                    "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;"}

            Dim list_desc() As String = {
                    "status",
                    "group1",
                    "ministry",
                    "ministry",
                    "date_description",
                    "Flexi",
                    "group1",
                    "date_description",
                    "occupation",
                    "suburb",
                    "Medical",
                    "Relationship",
                    "list_name",
                    "list_name"}

            Dim define() As String = {
                    "",
                    "not_active",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    "",
                    ""}

            Dim ListItem() As String = {
                    "status_id",
                    "group_id",
                    "ministry_id",
                    "ministry_id",
                    "in_date_id",
                    "flexi_id",
                    "family_group_id",
                    "fam_date_id",
                    "occupation_id",
                    "suburb_id",
                    "Medical_id",
                    "Relationship_id",
                    "list_id",
                    "list_id"}

            ' Declares 14 elements (0 to 13), all zero, to match the other arrays.
            Dim Customer_flag(13) As Integer

            Dim list_box() As ListBox = {
                Status, in_group, Act_Ministry, Pot_Ministry, In_Date, Flexi, Fm_Group, Fm_Date, Occupation, Suburb, Medical, Relationship, Sms_list, Email_list}

            Call ListBox_BuildMV(sqls, list_box, list_desc, define, ListItem, Customer_flag)
            Call OpenME_Specific("Qry_flexi_Description_list", 19, -1)

            List_Or_Plus.BackColor = Color.Aqua

            ' UBound is 13 here, so all fourteen boxes get their first item selected. An empty box
            ' is left with no selection.
            Dim sizeArr = UBound(list_box)
            For x = 0 To sizeArr
                Call startup_enabled_listbox(list_box(x))
            Next

            Call startup_enabled_listbox(In_Condition)
            Call startup_enabled_listbox(fam_condition)

            Call Change_To_Arial_10_Font(Basic_Status)
            Call Change_To_Arial_10_Font(Basic_Group)
            Call Change_To_Arial_10_Font(Basic_Active)
            Call Change_To_Arial_10_Font(Basic_Potential)
            Call Change_To_Arial_10_Font(Basic_Family_Group)
            Call Change_To_Arial_10_Font(Basic_SMS)
            Call Change_To_Arial_10_Font(Basic_Email)
            Call Change_To_Arial_10_Font(Basic_Occupation)

            ' Each loop mirrors a source list into its Basic_ counterpart, item by item, as a
            ' description and an id. CInt throws on a non-numeric id, which ends Load in the Catch
            ' block below.
            For x = 0 To Status.Items.Count - 1
                Call Add_list_Listbox(Basic_Status, ListDesc(Status, x), CInt(ListItemD(Status, x)))
            Next
            For x = 0 To in_group.Items.Count - 1
                Call Add_list_Listbox(Basic_Group, ListDesc(in_group, x), CInt(ListItemD(in_group, x)))
            Next
            For x = 0 To Act_Ministry.Items.Count - 1
                Call Add_list_Listbox(Basic_Active, ListDesc(Act_Ministry, x), CInt(ListItemD(Act_Ministry, x)))
            Next
            For x = 0 To Pot_Ministry.Items.Count - 1
                Call Add_list_Listbox(Basic_Potential, ListDesc(Pot_Ministry, x), CInt(ListItemD(Pot_Ministry, x)))
            Next
            For x = 0 To Fm_Group.Items.Count - 1
                Call Add_list_Listbox(Basic_Family_Group, ListDesc(Fm_Group, x), CInt(ListItemD(Fm_Group, x)))
            Next
            For x = 0 To Occupation.Items.Count - 1
                Call Add_list_Listbox(Basic_Occupation, ListDesc(Occupation, x), CInt(ListItemD(Occupation, x)))
            Next

            For x = 0 To sms_list.Items.Count - 1
                Call Add_list_Listbox(Basic_SMS, ListDesc(sms_list, x), CInt(ListItemD(sms_list, x)))
            Next

            For x = 0 To email_list.Items.Count - 1
                Call Add_list_Listbox(Basic_Email, ListDesc(email_list, x), CInt(ListItemD(email_list, x)))
            Next

            Call Configure_Basic()

            ' The path is plain concatenation, so local_setting_path must already end with a
            ' separator. If the file exists the advanced layout is used; otherwise the basic one
            ' is.
            Dim user As String = local_setting_path + "Advance_Filtering.dat"

            If File.Exists(user) = False Then
                Call Basic_Mode_Function()
            Else
                Call Advance_Mode_Function()
            End If

            load_startup_list = -1

            ' This is reached only when nothing above throws.
            Loading = 0

        Catch ex As Exception
            Dim msg As String = ""
            ' Any failure in Load is reported through err under the label "Flters Load".
            Call err("Flters Load", ex, msg, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Selects item 0 when the box has items. An empty box keeps SelectedIndex at -1.
    ''' </summary>
    Public Sub startup_enabled_listbox(ByVal lst As ListBox)

        If lst.Items.Count > 0 Then

            lst.SelectedIndex = 0

        End If
    End Sub
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        If Loading = -1 Then Exit Sub

        ' Setting SelectedIndex to 0 raises this event again, which then goes through the same
        ' checks for item 0.
        If Item_list.Items(Item_list.SelectedIndex).ToString = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access '" + sec + "'", vbInformation, Pc)
            Item_list.SelectedIndex = 0
            Exit Sub
        End If

        ' Shows the tab that matches the chosen item, using current_tab.
        Call Select_Tab(TabControl, Title, Item_list, current_tab)

    End Sub
    Private Sub Btn_OR_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OR_Plus.Click
        ' A return value of -1 means there is nothing to add, so no filter is built and the remove
        ' buttons stay unchanged.
        Dim selection_status As Integer = Check_if_selection_has_been_made()

        If selection_status = -1 Then Exit Sub

        Dim select_text As String = ""
        Dim select_type As Integer = 0
        Dim selectid As String = ""
        Dim list_type As Integer
        Dim list_index As Integer

        Dim col_desc As String = ""
        ' The locals start empty or zero and are handed to Get_Filter_Data together with
        ' List_Or_Plus, the list this button works on.
        Call Get_Filter_Data(list_type, col_desc, list_index, select_type, selectid, List_Or_Plus)

        ' Runs the List_Or_Plus click handler directly, with Dummy as its event args, so it reacts
        ' to the list just changed.
        Call List_Or_Plus_Click(sender, Dummy)

        Call Test_Enable_Remove()

    End Sub
    ''' <summary>
    ''' Each remove button is enabled only while its list (OR plus, OR minus, AND plus, AND minus)
    ''' holds at least one item. Call this after any add or remove so the buttons stay in step.
    ''' </summary>
    Sub Test_Enable_Remove()

        If List_Or_Plus.Items.Count > 0 Then
            Or_Plus_Remove.Enabled = True
        Else
            Or_Plus_Remove.Enabled = False
        End If

        If List_Or_Minus.Items.Count > 0 Then
            Or_Minus_Remove.Enabled = True
        Else
            Or_Minus_Remove.Enabled = False
        End If

        If List_And_Plus.Items.Count > 0 Then
            And_Plus_Remove.Enabled = True
        Else
            And_Plus_Remove.Enabled = False
        End If

        If List_And_Minus.Items.Count > 0 Then
            And_Minus_Remove.Enabled = True
        Else
            And_Minus_Remove.Enabled = False
        End If

    End Sub

End Class
