' Drives the asset-lending library window. On load it fills the Project combo with library names
' and ids, selects one and reads its borrow limit, while every grid and panel starts disabled. The
' Load toolbar button works only when a library is selected. On a network it first checks
' tbl_locked_area and claims a per-library row in tbl_library_locked, then opens the modal
' Load_Borrow_Return dialog, which hands its choice back through pass1, pass2 and PassA. People
' and assets are loaded next, and turn_Grid_On or Turn_Grid_Off decides which panels and buttons
' are usable, based on whether any people came back, with shared variables such as library_id,
' library_loaded and new_Library carrying state between these steps.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports TXTextControl
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports
Imports System.Data
Imports DataTable = System.Data.DataTable
Imports DataRow = System.Data.DataRow
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing

Partial Public Class Library
    Inherits System.Windows.Forms.Form

    Friend WithEvents Records_Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D_id As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstrip_Review As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Btn_search As System.Windows.Forms.Button
    ''' <summary>
    ''' Assets_for_loaning_n and record are emptied and greyed by Turn_Grid_Off and recoloured black
    ''' by turn_Grid_On when assets exist.
    ''' </summary>
    Public WithEvents Assets_for_loaning_n As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents record As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' Runs each time the form regains focus; the shared Report_Preview_Activated flag is cleared
    ''' first so the preview reload with -1 happens once per setting of the flag, not on every later
    ''' activation.
    ''' </summary>
    Private Sub Library_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If Report_Preview_Activated = True Then
            Report_Preview_Activated = False
            Load_Library_Preview(-1)
        End If


    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it,
        ' so the designer-built controls exist only for the second call; keep this order.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Library_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Any failure in the setup steps below is reported through err under the caption "Library
        ' Load event" and does not stop the form from opening.
        Try

            PictureBox1.Image = My.Resources.Report_Background

            Call Setup_Window_Size(Me)
            Call Setup_Caption(Me)
            Call LoadHelp(Me)

            Call Prepare_Tab(TabControl, 0)
            ' The names pair by position with ids 0, 1 and 2, so "Reports" carries id 2; both
            ' arrays must keep the same length and order.
            Dim Item_list_name() As String = {"Borrow / Return Assets", "Add / Edit / View Assets", "Reports"}
            Dim Item_list_id() As Integer = {0, 1, 2}
            Call Create_List(Item_list_name, Item_list_id, Item_list)

            Call Change_To_Arial_10_Font(Assets_for_loaning_n)
            Call Change_To_Arial_10_Font(record)

            ' Turn_Grid_Off runs before setup_Form_Settings, so the form opens with empty,
            ' disabled grids until a library is loaded with the toolbar button.
            Call Turn_Grid_Off()
            Call setup_Form_Settings()

        Catch ex As Exception
            Dim Message As String = ""
            Call err("Library Load event", ex, Message, 0)

        End Try

    End Sub


    Sub setup_Form_Settings()

        Call OpenSV("qry_library_name_load")
        ' MaxRowSV is the inclusive upper bound, so each returned row adds its library name with
        ' the library id stored as item data.
        For i As Integer = 0 To MaxRowSV
            Call ComboBuild(Project, ViewSV("library_name", i), ViewSV("library_id", i))
        Next i

        ' -1 stays in library_id when no library exists; the Else branch then disables setup_panel
        ' and Item_list so nothing can act on a missing library.
        library_id = -1
        If Project.Items.Count > 0 Then
            ' The stored position is applied before the id is read, so library_id, the category
            ' load, the borrow limit and Library_Name all follow that selection.
            Call Retrieve_Project_Position(5, Project)
            library_id = ComboItemD(Project, Project.SelectedIndex)
            Call load_Asset_Type_AND_Category()
            Call OpenSV("SELECT * FROM [tbl_library_name] WHERE [library_ID]=" & library_id & ";")
            ' Only row 0 of the result is read, giving the borrow_amount limit for the chosen
            ' library.
            library_maximum_loan_assets = ViewSV("borrow_amount", 0)
            Library_Name = ComboDesc(Project, -1)
        Else
            setup_panel.Enabled = False
            Item_list.Enabled = False
        End If


    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub


    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()


    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        Call ToolBox_Family(Me)
    End Sub


    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Call Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Call Toolbox_Manual_specific_page(5)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        Call ToolBox_Navigate(Me, 8)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Call Toolbox_Close(0)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 1)

    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 4)

    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Call Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        Call ToolBox_Scribble_Pad()
    End Sub


    ''' <summary>
    ''' This module loads  the Library and displays it's data.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click
        ' answer holds the MsgBox result and is reused as the loop counter in both lock scans
        ' below.
        Dim answer As Integer
        Dim message As String
        Dim error_found As String
        Try

            ' SelectedIndex -1 means the combo is empty or nothing is chosen, so there is no id to
            ' load.
            If Project.SelectedIndex = -1 Then
                answer = MsgBox("Unable to Load Library as no Library Names have been setup. Please go to the Child Safe setup area that is accessed from the main menu setup tab.", vbInformation, Pc)
                Exit Sub
            End If


            library_id = ComboItemD(Project, Project.SelectedIndex)
            ' The lock checks below run only on a network; a single-user setup goes straight to
            ' the dialog.
            If Network = True Then
                Call OpenSV("tbl_locked_area")
                For answer = 0 To MaxRowSV
                    ' Any row in tbl_locked_area whose locked_area equals 8 stops the load before
                    ' any library lock row is written.
                    If ViewSV("locked_area", answer) = 8 Then
                        message = "Unable to enter this Library as another user in the Library Setup area" & Carriage_r_d
                        error_found = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                        MsgBox(message & error_found, vbInformation, Pc)
                        Exit Sub
                    End If
                Next answer

                Try
                    ' The lock step runs only when the selection differs from library_loaded or
                    ' new_Library is set. Reloading the library this instance already holds skips
                    ' it, because its own lock row would otherwise be found. Example:
                    ' library_loaded 7, selection 7, new_Library False means the step is skipped;
                    ' selection 5 means it runs.
                    If library_loaded <> ComboItemD(Project, Project.SelectedIndex) _
                    Or new_Library = True Then
                        ' new_Library is cleared as soon as the step starts, so it forces at most
                        ' one check.
                        new_Library = False
                        Call OpenSE("tbl_library_locked")
                        Dim search As Integer = ComboItemD(Project, Project.SelectedIndex)
                        ' found is an Integer: assigning True stores -1, and the later test found
                        ' = False compares against 0.
                        Dim found As Integer = 0
                        For answer = 0 To MaxRowSE
                            If ViewSE("library_locked", answer) = search Then
                                found = True
                                Exit For
                            End If
                        Next answer

                        If found = False Then
                            ' When no row matches, a row holding the library id is added and
                            ' saved; later loads from other users find this row and are refused.
                            Call AddRowSE()
                            Call RowDataSE("library_locked", ComboItemD(Project, Project.SelectedIndex))
                            Call UpdateRowSE()
                            Call SaveSE()
                        Else
                            message = "Unable to enter this Library as another user is either editing this Library or is in the Library Setup area." & Carriage_r_d
                            error_found = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Library. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Library found in the Setup area at the Main Menu."
                            MsgBox(message & error_found, vbInformation, Pc)
                            Exit Sub
                        End If
                        ' library_loaded and current_library change only after the lock row has
                        ' been saved.
                        library_loaded = ComboItemD(Project, Project.SelectedIndex)
                        current_library = ComboItemD(Project, Project.SelectedIndex)
                    End If
                Catch
                    message = "Unable to enter this Library as another user is either editing this Library or is in the Library Setup area." & Carriage_r_d
                    error_found = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Library. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Library found in the Setup area at the Main Menu."
                    MsgBox(message & error_found, vbInformation, Pc)
                    Exit Sub
                End Try
            End If

            ' pass1 carries the library id into the modal dialog. When the dialog closes, -1 in
            ' pass1 ends the load; otherwise pass2 supplies the location for load_people and PassA
            ' becomes library_filter2.
            pass1 = library_id
            Load_Borrow_Return.ShowDialog()
            Me.BringToFront()
            If pass1 = -1 Then Exit Sub
            ' People is emptied before reloading, so the count check below reflects only this
            ' load.
            People.Items.Clear()

            Label3.Text = "Assets Loaned"
            Label4.Text = "Assets Reserved"


            Dim location As Integer = pass2
            Call CursorBusy()
            Dim result As Integer = load_people(location)
            ' Assets load only when load_people returns 0; any other result skips Load_Assets.
            If result = 0 Then
                library_filter2 = PassA
                Call Load_Assets()
            End If

            ' Panel state follows People: with no people, Turn_Grid_Off clears the grids and
            ' disables everything again.
            If People.Items.Count > 0 Then
                Call turn_Grid_On()
            Else
                Call Turn_Grid_Off()
            End If
            Me.BringToFront()

        Catch ex As Exception
            Message = ""
            Call err("Library Load Records", ex, Message, 0)
        End Try

    End Sub

    ''' <summary>
    ''' This module turns off the people panel in the library
    ''' </summary>
    Sub Turn_Grid_Off()

        ' Grids and lists are cleared first; the colour loops below then grey whatever rows
        ' remain.
        Assets_for_loaning_n.Rows.Clear()
        record.Rows.Clear()
        People.Items.Clear()
        Assets_borrowed.Items.Clear()
        assets_on_hold.Items.Clear()
        ' Every action that needs a loaded library is disabled here; turn_Grid_On is the
        ' counterpart that re-enables them.
        ToolStripButton_Control.Enabled = False
        Panel1.Enabled = False
        Record_Panel.Enabled = False
        Asset_panel.Enabled = False
        Btn_search.Enabled = False
        btn_Audit.Enabled = False
        btn_return.Enabled = False
        btn_renew.Enabled = False
        btn_reserve_details.Enabled = False
        Loan_panel.Enabled = False

        ' EnableHeadersVisualStyles must be False for the grey header ForeColor to take effect,
        ' because visual styles otherwise draw the headers themselves.
        Assets_for_loaning_n.EnableHeadersVisualStyles = False
        Assets_for_loaning_n.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
        Assets_for_loaning_n.ClearSelection()
        For values As Integer = 0 To Assets_for_loaning_n.Rows.Count - 1
            Assets_for_loaning_n.Rows(values).DefaultCellStyle.ForeColor = Color.LightGray
        Next values

        record.EnableHeadersVisualStyles = False
        record.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
        record.ClearSelection()
        For values As Integer = 0 To record.Rows.Count - 1
            record.Rows(values).DefaultCellStyle.ForeColor = Color.LightGray
        Next values

    End Sub

    ''' <summary>
    ''' Assumes People holds at least one item, which the caller checks; setting SelectedIndex 0 on
    ''' an empty list would fail.
    ''' </summary>
    Public Sub turn_Grid_On()
        People.SelectedIndex = 0

        ' Panel1 and btn_Audit open whenever people exist; the remaining controls depend on
        ' whether the asset grid has rows.
        Panel1.Enabled = True
        btn_Audit.Enabled = True
        If Assets_for_loaning_n.Rows.Count > 0 Then Loan_panel.Enabled = True

        If Assets_for_loaning_n.Rows.Count > 0 Then
            Record_Panel.Enabled = True
            Asset_panel.Enabled = True
            Btn_search.Enabled = True
            ToolStripButton_Control.Enabled = True
            Assets_for_loaning_n.EnableHeadersVisualStyles = True
            For values As Integer = 0 To Assets_for_loaning_n.Rows.Count - 1
                Assets_for_loaning_n.Rows(values).DefaultCellStyle.ForeColor = Color.Black
            Next values

            record.EnableHeadersVisualStyles = True
            For values As Integer = 0 To record.Rows.Count - 1
                record.Rows(values).DefaultCellStyle.ForeColor = Color.Black
            Next values

        Else
            ' With no assets, only adding is possible: Record_Panel stays enabled with
            ' btn_Asset_Add on, the edit, delete, history and copies buttons are off, and both
            ' grids are greyed as in Turn_Grid_Off.
            Record_Panel.Enabled = True
            btn_Asset_Add.Enabled = True
            btn_Asset_Edit.Enabled = False
            btn_Asset_Delete.Enabled = False
            btn_Asset_History.Enabled = False
            btn_Copies.Enabled = False
            Asset_panel.Enabled = False
            Btn_search.Enabled = False
            ToolStripButton_Control.Enabled = False
            Assets_for_loaning_n.EnableHeadersVisualStyles = False
            Assets_for_loaning_n.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Assets_for_loaning_n.ClearSelection()
            For values As Integer = 0 To Assets_for_loaning_n.Rows.Count - 1
                Assets_for_loaning_n.Rows(values).DefaultCellStyle.ForeColor = Color.LightGray
            Next values

            record.EnableHeadersVisualStyles = False
            record.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            record.ClearSelection()
            For values As Integer = 0 To record.Rows.Count - 1
                record.Rows(values).DefaultCellStyle.ForeColor = Color.LightGray
            Next values

        End If

        ' Focus returns to People so the user starts from the first person just selected.
        People.Focus()

    End Sub

End Class
