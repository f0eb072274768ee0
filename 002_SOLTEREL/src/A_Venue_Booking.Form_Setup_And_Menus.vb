' Sets up and tears down the venue booking window. On load it resets the filter flag, sizes and
' captions the form, builds two tabs, sets the end date six days ahead, fills the booking-type and
' project lists, and calls Turn_Venue_Grid_On_Off(0). Choosing a project saves its list position
' and id, disposes the filter form and empties both grids, so rows from one project are not left
' showing under another. Closing disposes the filter form, the report page and three pre-flight
' forms before calling Return_To_Main_Menu. The menu and toolbar handlers hand the form's Tag, or
' the form itself, plus a number to shared help and toolbox routines.
Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid that is cleared and hidden on each project change, with Booking_Grid shown in its
    ''' place.
    ''' </summary>
    Public WithEvents All_Booking_Grid As System.Windows.Forms.DataGridView

    Private Sub A_Venue_Booking_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Processes pending window messages each time the form is activated.
        System.Windows.Forms.Application.DoEvents()

    End Sub


    Private Sub Venue_Booking_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Error_Text As String
        Try
            ' The inner Try keeps a failed filter-form dispose from skipping the report page, the
            ' pre-flight forms and the return to the main menu.
            Try
                My.Forms.A_Venue_Filters.Dispose()
            Catch ex As Exception

            End Try

            ''**************************************************************************************************************************
            '' Do not need to complete any required  fields
            '' No updating required when exiting grid - updating done instantly on movement from field to field
            ''**************************************************************************************************************************

            '' 05/08/2015   All Booking Report Tab Page object references at page border

            Report_Names.Access_Form_Page.Dispose()

            ''0'' If the PreFlight Forms are still open - close them
            unload_PreFlight()
            ' Runs only after the child forms have been disposed, since any exception above jumps
            ' past it.
            Call Return_To_Main_Menu(Me)
        Catch ex As Exception
            Error_Text = ""
            ' The error is logged through Error_Control.err with empty text and 0; it is not
            ' rethrown and e.Cancel is never set, so the form still closes.
            Call Error_Control.err("Registry Form Closing", ex, Error_Text, 0)

        End Try
    End Sub

    Sub unload_PreFlight()

        ' On Error Resume Next lets each Dispose run even if an earlier one throws, so
        ' Calendar_Grid_Pre_Flight is still disposed when All_Venue_Pre_Flight fails.
        On Error Resume Next
        My.Forms.All_Venue_Pre_Flight.Dispose()
        My.Forms.Calendar_Venue_Pre_Flight.Dispose()
        My.Forms.Calendar_Grid_Pre_Flight.Dispose()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' The two scale calls bracket InitializeComponent, one before the designer controls are
        ' created and one after.
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub Venue_Booking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Error_Text As String
        Try
            ' Starts every opening with no filter active; the project change handler resets the
            ' same flag.
            Venue_Booking_Filters_Active = 0
            PictureBox1.Image = My.Resources.Report_Background
            Call Setup_Window_Size(Me)
            Call Setup_Caption(Me)
            LoadHelp(Me)   ''Help File loader
            ''**************************************************************************************************************

            Dim Tab_List(1) As String
            ' Tab_Value holds the value paired with the Tab_List entry at the same index.
            Dim Tab_Value(1) As Integer

            Tab_List(0) = "Manage Bookings"
            Tab_List(1) = "Reports"

            Tab_Value(0) = 0
            Tab_Value(1) = 1

            Tab_Control.Create_List(Tab_List, Tab_Value, Item_list)

            ' Opens the control on tab 0, the "Manage Bookings" page.
            Tab_Control.Prepare_Tab(Program_TabControl, 0)

            Change_To_Arial_10_Font(Booking_Grid)

            Dim Time_Value As Date

            Time_Value = Now
            ' Sets the end date six days after the current moment, so a form opened on the 1st
            ' shows the 7th.
            Booking_Date_to.Value = Time_Value.AddDays(6)

            ' The lists are filled before Turn_Venue_Grid_On_Off(0) runs.
            Call Load_Venue_Setup()
            Turn_Venue_Grid_On_Off(0)

        Catch ex As Exception
            Error_Text = ""
            Call Error_Control.err("Venue Booking Load", ex, Error_Text, 0)

        End Try
    End Sub

    Sub Load_Venue_Setup()

        ' The entry order fixes each choice's SelectedIndex, with "Booking Calendar" at index 0.
        Booking_To_Load.Items.Add("Booking Calendar")
        Booking_To_Load.Items.Add("All Bookings")
        Booking_To_Load.Items.Add("All Fixed Date Bookings")
        Booking_To_Load.Items.Add("All Pattern 1 Bookings")
        Booking_To_Load.Items.Add("All Pattern 2 Bookings")
        Booking_To_Load.Items.Add("Expired Fixed Bookings")
        Booking_To_Load.Items.Add("Expired Pattern 2 Bookings")

        Booking_To_Load.SelectedIndex = 0

        OpenSV("Qry_Venue_Load_Project")

        Dim X1 As Integer

        ' The loop includes MaxRowSV itself; each pass adds a project name with its id as the
        ' item's data.
        For X1 = 0 To MaxRowSV
            ComboBuild(Venue_Project, ViewSV("Venue_project_Name", X1), ViewSV("Venue_project_id", X1))
        Next

        If Venue_Project.Items.Count > 0 Then

            ' Restores the selection saved under key 1, the same key the change handler saves
            ' under.
            Project_Listbox_Postion.Retrieve_Project_Position(1, Venue_Project)

        Else
            ' With no projects the id is 0 and the four booking buttons are disabled, so no
            ' booking action can start.
            Venue_Booking_Project_Id = 0
            Tool_New.Enabled = False
            Tool_load.Enabled = False
            Tool_Display.Enabled = False
            Tool_Manage.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' F1 handling passes the key event and the form's Tag to LoadHelpKey.
    ''' </summary>
    Private Sub Venue_Booking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ''*********************************************************************************************************************************
        ''    F1 Help Routine
        ''*********************************************************************************************************************************
        LoadHelpKey((e), Me.Tag)

    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)

    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The help menu items each call ToolBox_Help with the form's Tag and a distinct code from 1 to
    ''' 6.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)

    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)

    End Sub
    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)

    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)

    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)

    End Sub


    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)

    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub


    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click

        ToolBox_Family(Me)
    End Sub


    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click

        Call ToolBox_Scribble_Pad()

    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(22)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 27)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' Toolbox_Close is passed Nothing rather than this form.
        Toolbox_Close(Nothing)
    End Sub

    Private Sub Venue_Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Venue_Project.SelectedIndexChanged

        ''************************************************
        '' Find out if for this project a filter has been used.  If so load up the default filter parameters and set flag to true
        ''*************************************************

        If Venue_Project.SelectedIndex > -1 Then

            Project_Listbox_Postion.Save_Project_Position(1, Venue_Project)
            ' ComboItemD with -1 reads the id stored with the chosen item, the value paired with
            ' its name on load.
            Venue_Booking_Project_Id = ComboItemD(Venue_Project, -1)

            ' A failure at any step here ends the block with no message, so the steps after it do
            ' not run.
            Try

                My.Forms.A_Venue_Filters.Dispose()
                ' The filter flag and the Filter_None image are reset together, so the button does
                ' not show a filter that no longer applies.
                Venue_Booking_Filters_Active = 0
                Filters_Load.Image = My.Resources.Filter_None
                All_Booking_Grid.Rows.Clear()
                Booking_Grid.Rows.Clear()

                All_Booking_Grid.Visible = False
                Booking_Grid.Visible = True

                Turn_Venue_Grid_On_Off(0)

            Catch ex As Exception

            End Try

        Else

            ' Only three buttons are disabled here, against four when no projects load.
            Venue_Booking_Project_Id = 0
            Tool_New.Enabled = False
            Tool_load.Enabled = False
            Tool_Display.Enabled = False
        End If

    End Sub


End Class
