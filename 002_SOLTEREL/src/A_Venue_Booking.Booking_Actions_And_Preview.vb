' Runs the booking-list actions and the report-preview area of the venue booking form. On first
' show it builds the report tree and checks in turn for venues, rooms and administrators,
' disabling the booking controls when any are missing. The booking actions pass the selected
' booking id and modes to other dialogs through shared variables such as pass1, pass2 and pass10,
' and reload the list when a dialog sets pass10 to -1. The report tab keeps the chosen report
' number in Selected_report_To_run, taken from tree nodes whose names start with "R", and uses it
' both for the preview image and for running the report viewer. Reloads triggered by dialogs set
' loading_from_Delete to -1 around Load_Venue_Records and reset it to 0 straight after.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.NetworkInformation.IPGlobalProperties
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports TXTextControl

Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Setup runs only once per form instance: the first pass flips loaded from 0 to -1, so later
    ''' Shown events skip everything inside.
    ''' </summary>
    Private Sub A_Venue_Booking_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            If loaded = 0 Then
                loaded = -1

                ' DoEvents lets the form finish painting before the tree build and the database
                ' queries below.
                Application.DoEvents()

                ' Folder nodes in this tree use image 0 when collapsed and image 1 when expanded;
                ' see the BeforeCollapse and BeforeExpand handlers.
                Build_Venue_Report_tree(Report_tree, ImageList2)

                Test_Region_Correct_Date_Format()


                ' Exceptions from the venue, room and administrator checks are caught here and
                ' dropped, so they never reach the err report in the outer Catch.
                Try

                    ' Three checks run in order: no venues in the combo, then no rooms, then no
                    ' administrators for Venue_Booking_Project_Id. Each failing check disables the
                    ' same set of controls and shows its own setup message.
                    If Venue_Project.Items.Count = 0 Then

                        Tool_Display.Enabled = False
                        Tool_Manage.Enabled = False

                        Venue_Project.Enabled = False

                        Item_list.Enabled = False
                        Tool_load.Enabled = False

                        Tool_New.Enabled = False

                        Date_Panel.Enabled = False
                        Filters_Load.Enabled = False

                        Label4.Enabled = False
                        Booking_To_Load.Enabled = False
                        load_Ascending.Enabled = False
                        load_Decending.Enabled = False
                        Shade.Enabled = False
                        Label1.Enabled = False

                        MsgBox("Please note no Venues have been added to the Venue Booking program." & Carriage_R_D &
                               "A Venue would be for example the church complex, after adding a Venue to the setup area you can then add Rooms within the Venue that can be booked out." & Carriage_R_D &
                               "To setup up Venue Booking choose the Setup option at the Main Menu then choose Venue Booking.", vbInformation, Pc)

                    Else

                        ' MaxRowSV of -1 is treated as an empty result set from OpenSV, meaning
                        ' the current venue has no rooms.
                        OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")

                        If MaxRowSV = -1 Then

                            Tool_Display.Enabled = False
                            Tool_Manage.Enabled = False

                            Venue_Project.Enabled = False

                            Item_list.Enabled = False
                            Tool_load.Enabled = False

                            Tool_New.Enabled = False

                            Date_Panel.Enabled = False
                            Filters_Load.Enabled = False

                            Label4.Enabled = False
                            Booking_To_Load.Enabled = False
                            load_Ascending.Enabled = False
                            load_Decending.Enabled = False
                            Shade.Enabled = False
                            Label1.Enabled = False

                            MsgBox("Please note no Rooms have been added to the current Venue." & Carriage_R_D & "To setup up the Venue Booking Rooms choose the Setup option at the Main Menu then choose Venue Booking.", vbInformation, Pc)

                        Else


                            ' This check is reached only when the venue has at least one room.
                            OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")

                            If MaxRowSV = -1 Then

                                Tool_Display.Enabled = False
                                Tool_Manage.Enabled = False

                                Venue_Project.Enabled = False

                                Item_list.Enabled = False
                                Tool_load.Enabled = False

                                Tool_New.Enabled = False

                                Date_Panel.Enabled = False
                                Filters_Load.Enabled = False

                                Label4.Enabled = False
                                Booking_To_Load.Enabled = False
                                load_Ascending.Enabled = False
                                load_Decending.Enabled = False
                                Shade.Enabled = False
                                Label1.Enabled = False

                                MsgBox("Please note no Administrators have been added to the current Venue." & Carriage_R_D & "An administrator is the person who actualy makes the bookings within the program, this would most likly be the church office staff names that need to be entered." & Carriage_R_D & "To setup up the Venue Booking Administrators choose the Setup option at the Main Menu then choose Venue Booking.", vbInformation, Pc)

                            End If

                        End If

                    End If

                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception

            err("Venue shown", ex, "", 0)

        End Try


    End Sub

    ''' <summary>
    ''' Left empty; opening a booking is handled by the double-click handler instead.
    ''' </summary>
    Private Sub Booking_Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Booking_Grid.CellContentClick


    End Sub

    ''' <summary>
    ''' Double-clicking a row opens that booking through Open_Booking.
    ''' </summary>
    Private Sub Booking_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Booking_Grid.DoubleClick

        Open_Booking()

    End Sub

    ''' <summary>
    ''' Opens the selected booking in Make_Booking. The visible grid chooses the id column: column
    ''' 15 of Booking_Grid or column 14 of All_Booking_Grid. pass1 carries the booking id and pass2
    ''' = -2 sets the dialog mode. pass10 is cleared first, so only a -1 written by the dialog
    ''' triggers a reload.
    ''' </summary>
    Public Sub Open_Booking()

        If Booking_Grid.Visible = True Then

            If Booking_Grid.Rows.Count > 0 Then

                If Booking_Grid.CurrentRow.Index > -1 Then


                    pass1 = Booking_Grid.Rows(Booking_Grid.CurrentRow.Index).Cells(15).Value
                    pass10 = 0
                    pass2 = -2

                    Make_Booking.ShowDialog(Me)

                    ' The list is reloaded only when the dialog reports a change and the grid
                    ' still has rows.
                    If pass10 = -1 And Booking_Grid.Rows.Count > 0 Then

                        ' loading_from_Delete is -1 only while this reload runs and goes back to 0
                        ' straight after.
                        loading_from_Delete = -1
                        Load_Venue_Records()
                        loading_from_Delete = 0

                    End If

                Else

                    MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information, Pc)

                End If

            End If

        Else

            ' This branch runs whenever Booking_Grid is hidden, on the assumption that
            ' All_Booking_Grid is the grid in view.
            If All_Booking_Grid.Rows.Count > 0 Then

                If All_Booking_Grid.CurrentRow.Index > -1 Then


                    pass1 = All_Booking_Grid.Rows(All_Booking_Grid.CurrentRow.Index).Cells(14).Value
                    pass2 = -2
                    pass10 = 0

                    Make_Booking.ShowDialog(Me)

                    If pass10 = -1 And All_Booking_Grid.Rows.Count > 0 Then

                        loading_from_Delete = -1
                        Load_Venue_Records()
                        loading_from_Delete = 0

                    End If

                Else

                    MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information, Pc)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' An fnt of 0 clears and greys out both grids and disables the row actions (view, delete,
    ''' email, SMS). Any other value re-enables them and copies the header and background colours
    ''' from the hidden Dummy_Background grid. Example: the delete handler calls this with 0 once
    ''' the last row is removed.
    ''' </summary>
    Public Sub Turn_Venue_Grid_On_Off(ByVal fnt As Integer)

        ' On Error Resume Next skips any single property set that fails and carries on with the
        ' rest.
        On Error Resume Next


        If fnt = 0 Then

            Tool_View.Enabled = False
            Tool_Delete.Enabled = False
            Tool_Email.Enabled = False
            Tool_Sms.Enabled = False

            Booking_Grid.Enabled = False
            Booking_Grid.Rows.Clear()
            ' Visual styles must be off for the custom header colours below to show.
            Booking_Grid.EnableHeadersVisualStyles = False
            Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Booking_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Booking_Grid.BackgroundColor = Color.LightGray

            All_Booking_Grid.Enabled = False
            All_Booking_Grid.Rows.Clear()
            All_Booking_Grid.EnableHeadersVisualStyles = False
            All_Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            All_Booking_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            All_Booking_Grid.BackgroundColor = Color.LightGray

        Else

            Tool_View.Enabled = True
            Tool_Delete.Enabled = True
            Tool_Email.Enabled = True
            Tool_Sms.Enabled = True

            Booking_Grid.Enabled = True
            Booking_Grid.EnableHeadersVisualStyles = False
            Booking_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Dummy_Background.ColumnHeadersDefaultCellStyle.ForeColor
            Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Dummy_Background.ColumnHeadersDefaultCellStyle.BackColor
            Booking_Grid.BackgroundColor = Dummy_Background.BackgroundColor
            ' Visual styles are turned back on once the colours have been copied.
            Booking_Grid.EnableHeadersVisualStyles = True

            All_Booking_Grid.Enabled = True
            All_Booking_Grid.EnableHeadersVisualStyles = False
            All_Booking_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Dummy_Background.ColumnHeadersDefaultCellStyle.ForeColor
            All_Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Dummy_Background.ColumnHeadersDefaultCellStyle.BackColor
            All_Booking_Grid.BackgroundColor = Dummy_Background.BackgroundColor
            All_Booking_Grid.EnableHeadersVisualStyles = True

        End If


    End Sub

    ''' <summary>
    ''' Deletes the selected booking from Tbl_Venue_Booking and from the visible grid. Nothing is
    ''' deleted unless a row was picked, because cont starts at 0.
    ''' </summary>
    Private Sub Tool_Delete_Click(sender As Object, e As EventArgs) Handles Tool_Delete.Click

        Dim Ans As Integer

        ' A security_mode of -1 together with security_level(75) = -1 means view-only access, so
        ' the delete is refused.
        If security_mode = -1 And security_level(75) = -1 Then

            Ans = MsgBox("Unable to Delete any records as your security access level only allows you to view records.", MsgBoxStyle.Information, Pc)
            Exit Sub

        End If


        Dim vns As Integer
        Dim cont As Integer

        If Booking_Grid.Visible = True Then

            If Booking_Grid.Rows.Count > 0 Then

                If Booking_Grid.CurrentRow.Index > -1 Then


                    ' The booking id sits in column 15 here and in column 14 of All_Booking_Grid.
                    vns = Booking_Grid.Rows(Booking_Grid.CurrentRow.Index).Cells(15).Value

                    cont = -1

                Else

                    MsgBox("Please select which Booking that you wish to remove first", MsgBoxStyle.Information, Pc)

                End If

            End If

        End If

        ' This block is a separate If rather than an Else. If both grids were visible, the
        ' All_Booking_Grid selection would overwrite vns.
        If All_Booking_Grid.Visible = True Then

            If All_Booking_Grid.Rows.Count > 0 Then

                If All_Booking_Grid.CurrentRow.Index > -1 Then


                    vns = All_Booking_Grid.Rows(All_Booking_Grid.CurrentRow.Index).Cells(14).Value

                    cont = -1

                Else

                    MsgBox("Please select which Booking that you wish to remove first", MsgBoxStyle.Information, Pc)

                End If

            End If

        End If

        Dim Booking_Type As Integer

        If cont = -1 Then

            OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_Id] = " & vns & ";")

            If MaxRowSE > -1 Then

                ' When no record matches, Booking_Type stays 0 and the pattern-booking warning is
                ' shown.
                Booking_Type = ViewSE("Booking_Type", 0)

            End If

            ' A type of 1 gets a plain confirmation with Yes as the default. Any other type gets
            ' the pattern caution with No as the default button.
            If Booking_Type = 1 Then

                Ans = MsgBox("Please Confirm that you wish to permanently remove this Booking.", vbExclamation + vbYesNo + vbDefaultButton1, Pc)

            Else

                Ans = MsgBox("Caution - This is a Pattern Booking you are about to delete." & Carriage_R_D & _
                "Please Confirm that you wish to permanently remove this Booking.", vbExclamation + vbYesNo + vbDefaultButton2, Pc)

            End If

            ' Any answer other than No goes ahead with the delete.
            If Ans <> vbNo Then

                ' The booking is queried again before DeleteAllRowsSE, and SaveSE commits the
                ' removal.
                OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_Id] = " & vns & ";")

                If MaxRowSE > -1 Then

                    DeleteAllRowsSE()
                    SaveSE()

                End If

                ' Sends the deletion on as a "3☺" prefix followed by the booking id. It runs even
                ' when the record was already missing locally.
                Create_Cloud_Venue_Booking("3☺" & vns)

                ' A type 1 booking removes just its current grid row. Other types reload all
                ' records instead of removing one row.
                If Booking_Type = 1 Then

                    If Booking_Grid.Visible = True Then

                        Booking_Grid.Rows.RemoveAt(Booking_Grid.CurrentRow.Index)

                    Else

                        All_Booking_Grid.Rows.RemoveAt(All_Booking_Grid.CurrentRow.Index)

                    End If


                Else

                    loading_from_Delete = -1
                    Load_Venue_Records()
                    loading_from_Delete = 0

                End If

                ' Once the visible grid is empty, both grids are greyed out and the row actions
                ' disabled.
                If Booking_Grid.Visible = True Then

                    If Booking_Grid.Rows.Count = 0 Then
                        Turn_Venue_Grid_On_Off(0)
                    End If

                End If

                If All_Booking_Grid.Visible = True Then

                    If All_Booking_Grid.Rows.Count = 0 Then
                        Turn_Venue_Grid_On_Off(0)
                    End If


                End If

                ' The success message is shown whenever the user confirmed, whether or not a
                ' record was found.
                MsgBox("Success! Booking Deleted", MsgBoxStyle.Information, Pc)

            End If

        End If


    End Sub

    ''' <summary>
    ''' Same behaviour as double-clicking Booking_Grid.
    ''' </summary>
    Private Sub All_Booking_Grid_DoubleClick(sender As Object, e As EventArgs) Handles All_Booking_Grid.DoubleClick

        Open_Booking()

    End Sub

    ''' <summary>
    ''' pass1 = 1 sets the mode that Check_Availability opens in.
    ''' </summary>
    Private Sub Tool_Drop_Check_Click(sender As Object, e As EventArgs) Handles Tool_Drop_Check.Click

        pass1 = 1
        Check_Availability.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Opens the expired-date cleanup dialog, refused for view-only users with the same security
    ''' test as delete.
    ''' </summary>
    Private Sub Tool_Drop_Cleanup_Click(sender As Object, e As EventArgs) Handles Tool_Drop_Cleanup.Click

        If security_mode = -1 And security_level(75) = -1 Then

            MsgBox("Unable to Clean up Expired Dates as your security access level only allows you to view records.", vbInformation + vbOKOnly, Pc)

            Exit Sub

        End If


        ' pass10 is cleared so that only a -1 set by Cleanup_Bookings triggers a reload.
        pass10 = 0
        Cleanup_Bookings.ShowDialog(Me)

        If Booking_Grid.Visible = True Then

            If Booking_Grid.Rows.Count > 0 Then

                ' Booking_Grid reloads only when it already had rows. The All_Booking_Grid path
                ' below also needs a current row.
                If pass10 = -1 And Booking_Grid.Rows.Count > 0 Then

                    Load_Venue_Records()

                End If

            End If

        Else

            If All_Booking_Grid.Rows.Count > 0 Then

                If All_Booking_Grid.CurrentRow.Index > -1 Then


                    If pass10 = -1 And All_Booking_Grid.Rows.Count > 0 Then

                        Load_Venue_Records()

                    End If


                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' After the conflict dialog the list is reloaded if pass10 is -1 and either grid has rows.
    ''' </summary>
    Private Sub Tool_Drop_Conflicts_Click(sender As Object, e As EventArgs) Handles Tool_Drop_Conflicts.Click

        pass10 = 0
        Booking_Conflict.ShowDialog(Me)

        If pass10 = -1 And (Booking_Grid.Rows.Count > 0 Or All_Booking_Grid.Rows.Count > 0) Then

            Load_Venue_Records()

        End If

    End Sub


    ''' <summary>
    ''' Has no Handles clause and an empty body.
    ''' </summary>
    Private Sub event_P_Match_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Report nodes are named "R" followed by the report number. For example "R1305" sets
    ''' Selected_report_To_run to 1305 and fnd to -1. Other nodes leave fnd at 0 and keep the
    ''' previous report number.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect

        ' Errors are skipped so that an odd node name cannot break tree selection.
        On Error Resume Next

        Dim fnd As Integer

        If Left1(e.Node.Name, 1) = "R" Then

            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))

            fnd = -1

        End If

        Load_Venue_Preview(fnd)

    End Sub

    ''' <summary>
    ''' Shows the preview image for Selected_report_To_run. With fnd 0 and no custom report type, it
    ''' hides the preview, clears the selection and disables Process. Otherwise it looks for
    ''' "&lt;number&gt;.Rjg" in Preview_Path_User first and falls back to Preview_Path. Example:
    ''' report 1305 tries Preview_Path_User &amp; "1305.Rjg" first.
    ''' </summary>
    Public Sub Load_Venue_Preview(ByVal fnd As Integer)

        On Error Resume Next

        Dim filename As String = ""

        If fnd = 0 And Custom_Report_type = 0 Then

            Preview_cover.Visible = True
            Me.Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False

        Else

            ToolStripButton_Process.Enabled = True


            filename = Preview_Path_User & Selected_report_To_run & ".Rjg"

            If File.Exists(filename) = False Then
                filename = Preview_Path & Selected_report_To_run & ".Rjg"
            End If

120:
            ' When neither file exists, the cover panel hides the preview area, although the
            ' Process button stays enabled.
            If File.Exists(filename) = True Then

                Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read)
                ' The image is swapped only when the picture box already holds one. It is copied
                ' into a new Bitmap so the file stream can be closed right after.
                If Not Preview_Report.Image Is Nothing Then

                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                        Preview_Report.Image = New System.Drawing.Bitmap(img)
                    End Using

                End If
                fs.Close()
                fs.Dispose()

                Preview_cover.Visible = False
                Me.Preview_Report.Visible = True
                Preview_Background.Visible = True

            Else

                Preview_cover.Visible = True
                Me.Preview_Report.Visible = False
                Preview_Background.Visible = False

            End If


        End If


    End Sub


    ''' <summary>
    ''' Folder nodes, named with a leading "F", switch to the closed icon (index 0) when collapsed.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse


        If Left1(e.Node.Name, 1) = "F" Then

            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Folder nodes switch to the open icon (index 1) when expanded.
    ''' </summary>
    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand


        If Left1(e.Node.Name, 1) = "F" Then

            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1

        End If

    End Sub


    ''' <summary>
    ''' Runs the selected report on double-click, passing Dummy as the event args, but only after a
    ''' report node has set a number.
    ''' </summary>
    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick

        If Selected_report_To_run <> 0 Then

            ToolStripButton_Process_Click(sender, Dummy)

        End If


    End Sub

    ''' <summary>
    ''' Runs the selected report in Report_Viewer. Pre_Flight_Venue_Test returning True stops the
    ''' run before any setup. Format_Progress_Run = 1 is set before that test.
    ''' </summary>
    Private Sub ToolStripButton_Process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Process.Click

        Try

            If Selected_report_To_run = 0 Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
            Else

                Format_Progress_Run = 1

                If Pre_Flight_Venue_Test() = True Then

                    Exit Sub

                End If


                Me.Refresh()
                ' The busy cursor and the viewer flags are set before Report_Pre_Setup prepares
                ' the data.
                CursorBusy()
                Basic_Report_Viewer = False
                Report_Preview_button_show = -1

                Report_Pre_Setup()


                ' Reports numbered below 1304 use report_Grid1 and the rest use report_Grid2. For
                ' example, 1303 uses report_Grid1 and 1304 uses report_Grid2.
                If Selected_report_To_run < 1304 Then

                    Datagridview_Global = report_Grid1


                Else

                    Datagridview_Global = report_Grid2


                End If

                ' Report_Mode_Operation 10 sets the mode for the viewer. The viewer runs modally
                ' and is disposed once it closes.
                Report_Mode_Operation = 10
                Dim Report_Viewer As New Report_Viewer()
                Report_Viewer.ShowDialog()
                Report_Viewer.Dispose()

            End If

        Catch ex As Exception

            Dim a As String = ""

            err("Venue Booking Report Area Process", ex, a, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Opens Format_Page in mode 1. If the page sets Format_Load_Now to -1, the flag is reset and
    ''' the report runs straight away.
    ''' </summary>
    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click


        Format_Window_Mode = 1
        Format_Page.ShowDialog()

        If Format_Load_Now = -1 Then

            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)

        End If

    End Sub

    ''' <summary>
    ''' Switches the toolbar between the two tabs. Tab 0 (bookings) enables the booking tools and
    ''' disables Process and Format. Tab 1 (reports) does the reverse. Any other index leaves the
    ''' buttons as they are.
    ''' </summary>
    Private Sub Program_TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Program_TabControl.SelectedIndexChanged

        Try

            Select Case Program_TabControl.SelectedIndex

                Case 0

                    ' Row actions come back only when a grid has rows, so an empty list keeps them
                    ' disabled.
                    If Booking_Grid.Rows.Count > 0 Or All_Booking_Grid.Rows.Count > 0 Then

                        Tool_View.Enabled = True
                        Tool_Delete.Enabled = True
                        Tool_Email.Enabled = True
                        Tool_Sms.Enabled = True

                    End If

                    Tool_Display.Enabled = True
                    Tool_load.Enabled = True
                    Tool_New.Enabled = True
                    Tool_Manage.Enabled = True

                    ToolStripButton_Process.Enabled = False
                    ToolStripButton_format.Enabled = False

                Case 1

                    Tool_View.Enabled = False
                    Tool_Delete.Enabled = False
                    Tool_Email.Enabled = False
                    Tool_Sms.Enabled = False

                    Tool_Display.Enabled = False
                    Tool_load.Enabled = False
                    Tool_New.Enabled = False
                    Tool_Manage.Enabled = False

                    ToolStripButton_Process.Enabled = True
                    ToolStripButton_format.Enabled = True

            End Select

        Catch ex As Exception

            Dim a As String = ""

            err("Venue Program Selection", ex, a, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same user-path then default-path lookup as Load_Venue_Preview, and opens the
    ''' full-size preview only when the file exists.
    ''' </summary>
    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click

        Dim filename As String = ""

        filename = Preview_Path_User & Selected_report_To_run & ".Rjg"

        If File.Exists(filename) = False Then
            filename = Preview_Path & Selected_report_To_run & ".Rjg"
        End If

        If File.Exists(filename) = True Then

            Full_Preview.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Keeps the end date from falling before the start date. For example, a start of the 10th with
    ''' an end of the 5th moves the end to the 10th.
    ''' </summary>
    Private Sub Booking_Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date_From.ValueChanged

        If Booking_Date_to.Value < Booking_Date_From.Value Then


            Booking_Date_to.Value = Booking_Date_From.Value

        End If

    End Sub

    ''' <summary>
    ''' Conflict alert setup is refused for view-only users, using the same security test as delete.
    ''' </summary>
    Private Sub Tool_Drop_Alerts_Click(sender As Object, e As EventArgs) Handles Tool_Drop_Alerts.Click

        If security_mode = -1 And security_level(75) = -1 Then

            MsgBox("Unable to Setup Conflict Alerts as your security access level only allows you to view records.", vbInformation + vbOKOnly, Pc)

            Exit Sub

        End If


        Venue_Alerts.ShowDialog()


    End Sub

    ''' <summary>
    ''' Left empty; each menu item has its own Click handler.
    ''' </summary>
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Passes the selected venue index to the month display. Afterwards it reloads if pass10 is -1
    ''' and Booking_Grid has rows; All_Booking_Grid is not checked here.
    ''' </summary>
    Private Sub Tool_Display_Click(sender As Object, e As EventArgs) Handles Tool_Display.Click


        Monthly_Venue_from_Main = Venue_Project.SelectedIndex
        Venue_Month_Display.ShowDialog()

        If pass10 = -1 And Booking_Grid.Rows.Count > 0 Then

            loading_from_Delete = -1
            Load_Venue_Records()
            loading_from_Delete = 0

        End If

    End Sub

    ''' <summary>
    ''' The email dialog opens only if at least one loaded row has a value in all three contact
    ''' columns: 12, 13 and 14 in Booking_Grid, or 11, 12 and 13 in All_Booking_Grid. Empty cells
    ''' give Len 0.
    ''' </summary>
    Private Sub Tool_Email_Click(sender As Object, e As EventArgs) Handles Tool_Email.Click

        Dim cont As Integer

        Try

            If Booking_Grid.Visible = True Then

                For I = 0 To Booking_Grid.Rows.Count - 1

                    If Len(Booking_Grid.Item(12, I).Value) > 0 Then
                        If Len(Booking_Grid.Item(13, I).Value) > 0 Then
                            If Len(Booking_Grid.Item(14, I).Value) > 0 Then

                                cont = -1

                            End If
                        End If
                    End If


                Next

                ' Email_Mode 4 marks Booking_Grid as the source and 5 marks All_Booking_Grid.
                Email_Mode = 4

            Else


                For I = 0 To All_Booking_Grid.Rows.Count - 1

                    If Len(All_Booking_Grid.Item(11, I).Value) > 0 Then
                        If Len(All_Booking_Grid.Item(12, I).Value) > 0 Then
                            If Len(All_Booking_Grid.Item(13, I).Value) > 0 Then

                                cont = -1

                            End If
                        End If
                    End If


                Next


                Email_Mode = 5


            End If

            ' cont stays 0 when no row qualifies, including when the grid is empty.
            If cont = 0 Then

                MsgBox("Unable to open the email program because you have no bookings loaded that have both a Contact Email address and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send emails you must have an email address, Contact Surname and Contact Given name added to a booking.", MsgBoxStyle.Information, Pc)
                Exit Sub

            Else

                C_Flexible_Email_Control.ShowDialog(Me)

            End If


        Catch ex As Exception

            Dim a As String = ""

            err("Venue Shared Send Email", ex, a, 0)

        End Try


    End Sub

    ''' <summary>
    ''' The SMS dialog needs at least one row with all three contact columns set: 11, 13 and 14 in
    ''' Booking_Grid, or 10, 12 and 13 in All_Booking_Grid. Sms_Mode 4 or 5 tells it which grid is
    ''' the source.
    ''' </summary>
    Private Sub Tool_Sms_Click(sender As Object, e As EventArgs) Handles Tool_Sms.Click

        Dim cont As Integer

        Try

            If Booking_Grid.Visible = True Then

                For I = 0 To Booking_Grid.Rows.Count - 1

                    If Len(Booking_Grid.Item(11, I).Value) > 0 Then
                        If Len(Booking_Grid.Item(13, I).Value) > 0 Then
                            If Len(Booking_Grid.Item(14, I).Value) > 0 Then

                                cont = -1

                            End If
                        End If
                    End If


                Next

                Sms_Mode = 4

            Else


                For I = 0 To All_Booking_Grid.Rows.Count - 1

                    If Len(All_Booking_Grid.Item(10, I).Value) > 0 Then
                        If Len(All_Booking_Grid.Item(12, I).Value) > 0 Then
                            If Len(All_Booking_Grid.Item(13, I).Value) > 0 Then

                                cont = -1

                            End If
                        End If
                    End If


                Next


                Sms_Mode = 5


            End If

            If cont = 0 Then

                MsgBox("Unable to open the SMS program because you have no bookings loaded that have both a Contact Mobile number and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send SMS's you must have a Contact Mobile number, Contact Surname and Contact Given name added to a booking.", MsgBoxStyle.Information, Pc)

                Exit Sub

            Else

                C_Flexible_Sms_Control.ShowDialog(Me)

            End If


        Catch ex As Exception

            Dim a As String = ""

            err("Venue Shared Send Sms", ex, a, 0)


        End Try

    End Sub


    ''' <summary>
    ''' Sets the project id from the venue combo before opening the filter dialog, so the filters
    ''' apply to that venue.
    ''' </summary>
    Private Sub Filters_Load_Click(sender As Object, e As EventArgs) Handles Filters_Load.Click


        Venue_Booking_Project_Id = ComboItemD(Venue_Project, -1)

        A_Venue_Filters.ShowDialog()

        ' pass5 of -1 skips the update. Otherwise the filter icon shows whether filters are
        ' active.
        If pass5 <> -1 Then

            If Venue_Booking_Filters_Active = False Then
                Filters_Load.Image = My.Resources.Filter_None
            Else
                Filters_Load.Image = My.Resources.Filter_Active
            End If

            ' Both branches call ToolStripButton_Load_Click, so records reload whatever the values
            ' of Records_have_been_loaded and pass2.
            If Records_have_been_loaded = 0 Or pass2 = -1 Then

                ToolStripButton_Load_Click(sender, Dummy)

            Else

                ToolStripButton_Load_Click(sender, Dummy)

            End If

        End If

    End Sub

End Class
