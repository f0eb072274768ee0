' Holds the form where a user loads individuals or families into the people list, narrows and
' orders them through the filter and sort dialogs, tags entries, and picks a field category from
' one of two lists that each switch the tab control to a matching page. The form shares its state
' through flags in Startup_Shutdown, which use -1 for on and 0 for off and are read and set around
' the modal Format_Filters, Format_Sort, Build_Master_Table_Progress and Tagging_Load_families
' dialogs. A load builds Master_Table, and in family mode also Master_Table2, then copies those
' rows into people. Most controls stay disabled until a load yields at least one entry, and
' closing clears the flags and the group edit lock.
Imports SOLTEREL.Common_Post_Module
Imports SOLTEREL.Common_ListItem
Imports SOLTEREL.CommonSub
Imports SOLTEREL.Common_Scaling
Imports SOLTEREL.MainMenu_Secuirty
Imports SOLTEREL.Tab_Control
Imports SOLTEREL.Common_Buttons
Imports SOLTEREL.MainMenu_Launch_Return
Imports SOLTEREL.Tools_Control
Imports SOLTEREL.Help_Setup
Imports SOLTEREL.Family_Data
Imports SOLTEREL.BarCode
Imports SOLTEREL.Safety
Imports SOLTEREL.Display_Individual
Imports SOLTEREL.Error_Control
Imports SOLTEREL.Group_MySQL_Select
Imports SOLTEREL.Group_MySQL_Update_Insert_Fields
Imports SOLTEREL.Startup_Shutdown
Imports SOLTEREL.CommonClass
Imports SOLTEREL.Ribbon_Buttons
Imports SOLTEREL.MailBee_Common
Imports SOLTEREL.MailBee_Common_Code
Imports SOLTEREL.RTF_Routines
Imports SOLTEREL.Postal_Address
Imports SOLTEREL.MySnippets
Imports SOLTEREL.Reset
Imports SOLTEREL.CommonSelect
Imports SOLTEREL.MySMS
Imports SOLTEREL.Report_Access
Imports SOLTEREL.Report_Tree_build
Imports SOLTEREL.Report_Names
Imports SOLTEREL.Report_Selection
Imports SOLTEREL.MySnippets_Confidentail
Imports SOLTEREL.MySnippets_Title
Imports SOLTEREL.MySnippets_Formatting
Imports SOLTEREL.PhoneNos
Imports SOLTEREL.ReportDist
Imports SOLTEREL.MySQL_functions
Imports SOLTEREL.MySQL_Common
Imports MailBee.Mime
Imports SOLTEREL.EmailsSend
Imports SOLTEREL.CommonDialog1
Imports SOLTEREL.PC_In_Common
Imports SOLTEREL.MySnippets_Attempt_Names
Imports SOLTEREL.Modify_Address
Imports SOLTEREL.Adding_Logs
Imports SOLTEREL.Group_Changes
Imports SOLTEREL.SMS_Routines
Imports SOLTEREL.SMS_Init
Imports SOLTEREL.CommonTagging

Partial Public Class Tagging
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing clears the flag that loading sets to -1 and the family-position flag that the
    ''' Filters button sets, then releases the group edit lock held under Tagging_request_lock; the
    ''' form is disposed before it is passed to Return_To_Main_Menu.
    ''' </summary>
    Private Sub tagging_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Reset.Dispose_Format_Windows()
        Startup_Shutdown.Dont_Unload_format_window_from_Groups = 0
        Startup_Shutdown.Format_Enable_Family_Position = 0
        MainMenu_Secuirty.Group_Edit_UNLock(Startup_Shutdown.Tagging_request_lock)
        Me.Dispose()
        MainMenu_Launch_Return.Return_To_Main_Menu(Me)
    End Sub

    Private Sub Tagging_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback
    End Sub

    ''' <summary>
    ''' Although named for another screen, this handler is wired to this form's KeyDown and hands
    ''' each key event, with the form's Tag, to the help loader.
    ''' </summary>
    Private Sub School_Year_Manager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent, so the designer's controls are created
    ''' after the auto mode is set and the rescale mark is recorded after they exist.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'This code is set to mark the current scale mode.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Tagging_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Lst1 and Tab_position1 are parallel: each caption is paired with the tab index at
            ' the same position, so "Individual Details" opens tab 12 and "Status" opens tab 0;
            ' both hold 12 entries, and list_load needs the caption array to be at least as long.
            Dim Lst1() As String = {"Individual Details", "Status", "Individual Groups", "Ministry Active", "Ministry Potential", "Medical", "Relationships", "Individual Dates", "Flexi Fields", "SMS List", "Email List", "Reports"}
            Dim Tab_position1() As Integer = {12, 0, 1, 2, 3, 10, 11, 4, 5, 14, 15, 16}
            Tab_Control.Prepare_Tab(TabControl, -1)
            ' Stays -1 while this form is open and is set back to 0 in FormClosing.
            Startup_Shutdown.Dont_Unload_format_window_from_Groups = -1
            CommonSub.Setup_Window_Size(Me)

            MainMenu_Launch_Return.Setup_Caption(Me)
            Help_Setup.LoadHelp(Me)
            Common_Scaling.Change_To_Arial_10_Font(people)
            Requested_by.Text = Startup_Shutdown.Security_Visitation_name
            ' Any nonzero stored value ticks the box; only 0 leaves it clear.
            Send_email.Checked = If(Startup_Shutdown.Visit_email_load_memory = 0, False, True)
            list_load(Lst1, Tab_position1, Item_list_in)

            ' The security check runs after the list is filled, so it works on the full set of
            ' captions before the first item is selected.
            MainMenu_Secuirty.check_security_for_groups(Item_list_in)
            Item_list_in.SelectedIndex = 0
            ' Tab 12 is the page paired with item 0, "Individual Details", so the selected item
            ' and the visible tab agree at start-up.
            Tab_Control.Select_Tab(TabControl, Title, Item_list_in, 12)
            Item_list_in.SelectedIndex = 0

            ' Family captions map the same way, for example "Visitation" to tab 8 and "Format
            ' Fields" to tab 17; "Reports" maps to tab 16 in both lists, the only tab where the
            ' Format button can be enabled.
            Dim Lst2() As String = {"Family Details", "Visitation", "Family Groups", "Family Dates", "Suburb", "Format Fields", "Reports"}
            Dim Tab_position2() As Integer = {13, 8, 6, 7, 9, 17, 16}
            list_load(Lst2, Tab_position2, Item_list_Fam)
            MainMenu_Secuirty.check_security_for_groups(Item_list_Fam)
            Item_list_Fam.SelectedIndex = 0
        Catch ex As Exception
            Dim Heading As String = ""

            ' Any exception in the start-up steps is reported once with an empty heading, and the
            ' steps after the failing one are skipped.
            Error_Control.err("Tagging load", ex, Heading, 0)
        End Try


    End Sub
    ''' <summary>
    ''' Gives the report modules this form's page and sort windows before the tree is built;
    ''' HideSelection False keeps the chosen report node highlighted after the tree loses focus.
    ''' </summary>
    Public Sub setup_reports()
        Report_Names.Access_Form_Page = Format_Page
        Report_Names.Access_Form_Sort = Format_Sort
        Report_Tree_build.Build_Report_tree(Report_tree, ImageList1)
        Report_tree.HideSelection = False
    End Sub
    ''' <summary>
    ''' All four combo boxes get the same four options in the same order and start at index 0,
    ''' "None", so an index means the same case rule in each box.
    ''' </summary>
    Private Sub setup_title()
        Surname_Format.Items.Add("None")
        Surname_Format.Items.Add("First letter only upper case")
        Surname_Format.Items.Add("Upper Case")
        Surname_Format.Items.Add("Lower Case")
        Surname_Format.SelectedIndex = 0
        Given_Format.Items.Add("None")
        Given_Format.Items.Add("First letter only upper case")
        Given_Format.Items.Add("Upper Case")
        Given_Format.Items.Add("Lower Case")
        Given_Format.SelectedIndex = 0
        Residential_format.Items.Add("None")
        Residential_format.Items.Add("First letter only upper case")
        Residential_format.Items.Add("Upper Case")
        Residential_format.Items.Add("Lower Case")
        Residential_format.SelectedIndex = 0
        Postal_address.Items.Add("None")
        Postal_address.Items.Add("First letter only upper case")
        Postal_address.Items.Add("Upper Case")
        Postal_address.Items.Add("Lower Case")
        Postal_address.SelectedIndex = 0

    End Sub


    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        ' load a help form

        Help_Setup.LoadHelpButton(Me.Tag)

    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click

        ' Closing goes through FormClosing, so the flag reset and lock release there also run for
        ' this button.
        Me.Close()

    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click

        Tools_Control.ToolBox_Family(Me)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click

        Tools_Control.Group_Activate()

    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click

        ' The page number is passed through unchanged to the manual viewer.
        Tools_Control.Toolbox_Manual_specific_page(17)

    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click

        Tools_Control.ToolBox_Navigate(Me, 15)

    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click

        Tools_Control.Toolbox_Close()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The help menu items differ only in the code, 1 to 5, passed with the form's Tag to
    ''' ToolBox_Help.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Tools_Control.ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click

        Tools_Control.ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click

        Tools_Control.ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        Tools_Control.ToolBox_Help(Me.Tag, 4)

    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click

        Tools_Control.ToolBox_Help(Me.Tag, 5)

    End Sub

    ''' <summary>
    ''' Quick Date clears the sort window, so the user is asked first only when a sort is active;
    ''' answering No leaves the sort untouched.
    ''' </summary>
    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        '   if its active then turn off sort because this clears that window
        If Startup_Shutdown.Format_Sort_Active = -1 Then
            If MsgBox("To run 'Quick Date' the program needs to clear the 'Sort' window." & Startup_Shutdown.Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Startup_Shutdown.Pc) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        '  if its active then turn off sort because this clears that window
        Me.ToolStripButton_Sort.Image = My.Resources.Sort_None
        Startup_Shutdown.Format_Sort_Active = 0
        If Startup_Shutdown.Format_sort_on = -1 Then
            Format_Sort.Close()
            Format_Sort.Dispose()
            Startup_Shutdown.Format_sort_on = 0
        End If
        Tools_Control.Quick_Date_Activate()

    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click

        Tools_Control.ToolBox_Scribble_Pad()

    End Sub

    ''' <summary>
    ''' A Test_Validate result of -1 stops the filter from opening.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click

        If Test_Validate() = -1 Then
            Exit Sub
        End If

        ' Both flags are set before the modal dialog opens so that Format_Filters can read them.
        Startup_Shutdown.Format_Enable_Family_Position = -1
        Startup_Shutdown.Format_Filter_Load_Icon = -1
        Format_Filters.ShowDialog()

        ' The icon shows active if any one of the three filter flags is nonzero.
        If Startup_Shutdown.Format_Filter_Active = 0 And Startup_Shutdown.Format_Filter_Tagging_Active = 0 And Startup_Shutdown.Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' The dialog can request an immediate reload; the flag is cleared before the call so the
        ' load runs once per request.
        If Startup_Shutdown.Format_Load_Now = -1 Then
            Startup_Shutdown.Format_Load_Now = 0
            ToolStripButton_Load_Click(sender, Startup_Shutdown.Dummy)
        End If
    End Sub

    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click

        If Test_Validate() = -1 Then
            Exit Sub
        End If

        ' The family-order flag is forced to -1 while the master table is built and goes back to 0
        ' only when the build returns rows; with zero rows it stays -1.
        Startup_Shutdown.Format_Progress_Run = 1
        people.Items.Clear()
        Startup_Shutdown.Sort_Force_Indiviudal_Family_Order = -1

        Build_Master_Table_Progress.ShowDialog()
        If Startup_Shutdown.Master_Table.Rows.Count > 0 Then
            Startup_Shutdown.Sort_Force_Indiviudal_Family_Order = 0

            If load_families.Checked = True Then
                ' In family mode a second dialog fills Master_Table2, and each row's column 0
                ' becomes the display text while column 1 is passed as both numeric values.
                Tagging_Load_families.ShowDialog()
                people.Items.Clear()
                For a As Integer = 0 To Startup_Shutdown.Master_Table2.Rows.Count - 1
                    CommonClass.ListBuild2(people, Startup_Shutdown.Master_Table2.Rows(a)(0), Val(Startup_Shutdown.Master_Table2.Rows(a)(1)), Val(Startup_Shutdown.Master_Table2.Rows(a)(1)), -7)
                Next
            Else
                people.Items.Clear()
                For a As Integer = 0 To Startup_Shutdown.Master_Table.Rows.Count - 1
                    ' In individual mode the text joins columns 0 and 1 with a space, for example
                    ' "A" and "B" give "A B", and columns 2 and 3 go through Val, which turns a
                    ' non-numeric cell into 0.
                    CommonClass.ListBuild2(people, Startup_Shutdown.Master_Table.Rows(a)(0) & " " & Startup_Shutdown.Master_Table.Rows(a)(1), Val(Startup_Shutdown.Master_Table.Rows(a)(2)), Val(Startup_Shutdown.Master_Table.Rows(a)(3)), -7)
                Next
            End If

        End If
        ' check if there is any people there

        item_count = 0
        ' The list is cleared before the build, so it is also empty here when the master table had
        ' no rows; the message and zero counts are then shown, and the wording follows the load
        ' mode.
        If people.Items.Count = 0 Then
            MsgBox("No people found for loading in", MsgBoxStyle.Information, Startup_Shutdown.Pc)

            If load_individuals.Checked = True Then
                Label_loaded.Text = "Individuals Loaded = 0"
                Label_Tag.Text = "Individuals Tagged = 0"
            Else
                Label_loaded.Text = "Families Loaded = 0"
                Label_Tag.Text = "Families Tagged = 0"
            End If
            Turn_controls_off()
            Exit Sub
        End If
        ' A successful load shows the loaded count and resets the tagged count to 0.
        If load_individuals.Checked = True Then
            Label_loaded.Text = "Individuals Loaded = " & people.Items.Count
            Label_Tag.Text = "Individuals Tagged = 0"
        Else
            Label_loaded.Text = "Families Loaded = " & people.Items.Count
            Label_Tag.Text = "Families Tagged = 0"
        End If

        Turn_controls_on()
    End Sub

    ''' <summary>
    ''' Clearing people here means nothing stays listed, and so nothing stale can be tagged, while
    ''' the controls are off.
    ''' </summary>
    Private Sub Turn_controls_off()
        people.Items.Clear()

        Label_areas.Enabled = False
        Label_people.Enabled = False
        people.Enabled = False
        Selection_panel.Enabled = False
        ToolStripButton1_process.Enabled = False
        Item_list_Fam.Enabled = False
        Item_list_in.Enabled = False
        Label_Tag.Enabled = False
        Label_loaded.Enabled = False
        btn_BarCode_tag.Enabled = False
        btn_Untag_all.Enabled = False
        Btn_Tag_all.Enabled = False
        tag_in.Enabled = False
        tag_fam.Enabled = False
        ToolStripButton1_Format.Enabled = False
    End Sub

    ''' <summary>
    ''' tag_in and tag_fam are re-enabled only in individual mode, so after Turn_controls_off they
    ''' stay disabled for family loads.
    ''' </summary>
    Private Sub Turn_controls_on()

        Label_areas.Enabled = True
        Label_people.Enabled = True
        people.Enabled = True
        Selection_panel.Enabled = True
        ToolStripButton1_process.Enabled = True
        Item_list_Fam.Enabled = True
        Item_list_in.Enabled = True
        Label_Tag.Enabled = True
        Label_loaded.Enabled = True
        ' The barcode button is enabled here and then overridden below, so it ends up enabled only
        ' in individual mode.
        btn_BarCode_tag.Enabled = True
        btn_Untag_all.Enabled = True
        Btn_Tag_all.Enabled = True
        If load_individuals.Checked = True Then
            tag_in.Enabled = True
            tag_fam.Enabled = True
            btn_BarCode_tag.Enabled = True
        Else
            btn_BarCode_tag.Enabled = False
        End If

        ' The Format button is offered only on tab 16, the Reports page.
        If current_tab = 16 Then
            ToolStripButton1_Format.Enabled = True
        Else
            ToolStripButton1_Format.Enabled = False
        End If
    End Sub

    Private Sub ToolStripButton_Sort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Sort.Click
        If Test_Validate() = -1 Then
            Exit Sub
        End If
        ' The sort dialog is told the mode: 1 for families, 2 for individuals.
        If load_individuals.Checked = False Then
            Startup_Shutdown.Sort_tagging_order = 1
        Else
            Startup_Shutdown.Sort_tagging_order = 2
        End If

        Format_Sort.ShowDialog()

        ' The radio buttons are brought into line with the sort window's choice; checking one
        ' fires its CheckedChanged handler, which clears the list and turns controls off.
        If Format_Sort.Family_Format.Checked = True Then
            If load_families.Checked = False Then load_families.Checked = True
        Else
            If load_individuals.Checked = False Then load_individuals.Checked = True
        End If

        If Startup_Shutdown.Format_Sort_Active = 0 Then
            ToolStripButton_Sort.Image = My.Resources.Sort_None
        Else
            ToolStripButton_Sort.Image = My.Resources.Sort_Active
        End If

        If Startup_Shutdown.Format_Load_Now = -1 Then
            Startup_Shutdown.Format_Load_Now = 0
            ToolStripButton_Load_Click(sender, Startup_Shutdown.Dummy)
        End If
        ' Reselecting the current tab restores the page after the dialog and any reload.
        Tab_Control.Select_Tab(TabControl, Title, Item_list_in, current_tab)
    End Sub

    ''' <summary>
    ''' Runs only when individuals becomes checked; unchecking falls through the If and does
    ''' nothing.
    ''' </summary>
    Private Sub load_individuals_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_individuals.CheckedChanged
        If loaded = 0 Then Exit Sub
        If load_individuals.Checked = True Then
            ' An open sort window is switched to individual format so it matches the load mode.
            If Startup_Shutdown.Format_sort_on = -1 Then
                If Format_Sort.Individual_Format.Checked = True Then
                Else
                    Format_Sort.Individual_Format.Checked = True
                End If
            End If
            Item_list_Fam.Visible = False
            Item_list_in.Visible = True
            ' The refresh runs while controls are still enabled, but Turn_controls_off then
            ' disables the Format button anyway, so it is always off after a switch.
            Item_list_SelectedIndexChanged(sender, Startup_Shutdown.Dummy)
            Label_loaded.Text = "Individuals Loaded = 0"
            Label_Tag.Text = "Individuals Tagged = 0"
            Turn_controls_off()
        End If
    End Sub

    ''' <summary>
    ''' The loop is bounded by Tab_position, so a shorter Lst throws, extra captions are ignored, an
    ''' empty array adds nothing, and items are appended to whatever the list already holds.
    ''' </summary>
    Private Sub list_load(ByVal Lst() As String, ByVal Tab_position() As Integer, ByVal Item_list As ListBox)
        ' inititate the system

        For a As Integer = 0 To UBound(Tab_position)
            Item_list.Items.Add(New Common_ListItem.ItemData(Lst(a), Tab_position(a)))

        Next

    End Sub

    ''' <summary>
    ''' Mirrors the individual handler for families, but turns controls off before refreshing the
    ''' family list, so that refresh already sees the controls disabled.
    ''' </summary>
    Private Sub load_families_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_families.CheckedChanged
        If loaded = 0 Then Exit Sub
        If load_families.Checked = True Then
            If Startup_Shutdown.Format_sort_on = -1 Then
                If Format_Sort.Family_Format.Checked = True Then
                Else
                    Format_Sort.Family_Format.Checked = True
                End If
            End If
            Item_list_Fam.Visible = True
            Item_list_in.Visible = False

            Turn_controls_off()
            Item_list_Fam_SelectedIndexChanged(sender, Startup_Shutdown.Dummy)
            Label_loaded.Text = "Families Loaded = 0"
            Label_Tag.Text = "Families Tagged = 0"
        End If
    End Sub

    ''' <summary>
    ''' Ignored until loaded is nonzero, so selections made during start-up do not switch tabs here.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list_in.SelectedIndexChanged

        If loaded = 0 Then Exit Sub
        Tab_Control.Select_Tab(TabControl, Title, Item_list_in, current_tab)
        ' Focus goes back to the list so keyboard movement keeps stepping through categories.
        Item_list_in.Focus()
        ' The Format button needs both the Reports tab and an enabled list, which is true only
        ' after a load has turned controls on.
        If current_tab = 16 Then
            If Item_list_in.Enabled = True Then
                ToolStripButton1_Format.Enabled = True
            Else
                ToolStripButton1_Format.Enabled = False
            End If
        Else
            ToolStripButton1_Format.Enabled = False
        End If
    End Sub
End Class
