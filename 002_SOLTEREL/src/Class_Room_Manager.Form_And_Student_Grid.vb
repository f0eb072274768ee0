' Runs the classroom manager window: it sets up the form, a two-entry task list that switches tabs
' and toolbar state, and a Students grid with portrait thumbnails, notes and a large preview. Load
' prepares the window and starts the grid greyed out. Shown runs once, builds the report tree, and
' closes the form if no department row exists. Dialogs exchange values through the shared pass1,
' pass2… and PassB variables, which each caller sets before ShowDialog and reads afterwards.
' Closing packages portraits, disposes the pre-flight objects, shuts the webcam and hands control
' back to the main menu.
Imports System.IO
Imports TXTextControl
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports GrapeCity.ActiveReports.Viewer.Win
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Word
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Exception




Partial Public Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    Private Waiting_To_Run_Report As Integer = -2

    Private Sub Class_Room_Manager_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Report_Preview_Activated = -1 works as a one-shot request; it is reset to 0 before the
        ' load so that later activations, such as those after a dialog closes, do not reload the
        ' preview again.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Load_Class_Room_Preview(-1)
        End If
    End Sub

    Private Sub Sign_In_Out_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With Resume Next, a failing step such as one Dispose call does not stop the later ones,
        ' so the webcam shutdown and the return to the main menu still run.
        On Error Resume Next

        ' Portraits are packaged and the class id number is updated before the dialogs are
        ' disposed and the webcam is closed.
        Package_Up_Class_Portraits()
        Update_Class_Id_Number()

        Main_Menu_Load_Filters.Dispose()
        Pre_Flight_Students_Detail.Dispose()
        Pre_Flight_Pickups_Detail.Dispose()
        Pre_Flight_Teachers_Detail.Dispose()
        Pre_Flight_Class_Detail.Dispose()
        Pre_Flight_Class_Common.Dispose()
        Pre_Flight_Pickups_Common.Dispose()
        Pre_Flight_Students_Common.Dispose()
        Pre_Flight_Teachers_Common.Dispose()
        pre_flight_Labels.Dispose()
        Pre_Flight_Class_Statistics.Dispose()
        Pre_Flight_Report_Tag.Dispose()
        Pre_Flight_Students_Records.Dispose()
        Pre_Flight_Students_Statistics.Dispose()
        Pre_Flight_Students_Pickup.Dispose()
        Pre_Flight_Pickup_Student.Dispose()
        Pre_Flight_Teacher_Student.Dispose()
        Pre_Flight_Class2_Common.Dispose()
        Pre_Flight_Class_BirthDate.Dispose()


        Class_Room_Child_Safe = 0

        Close_Down_Webcam()
        ' This is the final step, after everything this form used has been released.
        Return_To_Main_Menu(Me)
    End Sub


    Private Sub Class_Room_Manager_load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim message As String
        Try
            ' Both cloud counters restart at 0 each time the form loads.
            Class_Room_Update_Cloud_Portraits = 0
            Update_Cloud_File = 0

            PictureBox1.Image = My.Resources.Report_Background

            Setup_Window_Size(Me)

            Setup_Caption(Me)
            LoadHelp(Me)

            ' Each caption is paired with a number in c1; the selection handler uses the item's
            ' Value1 as both the tab index and the Select Case value, so "Manage Classes" must
            ' stay 0 and "Reports" must stay 1 to match the tab pages.
            Dim b1 As String() = {"Manage Classes", "Reports"}
            Dim c1 As Integer() = {0, 1}
            Create_List(b1, c1, Item_list)

            Prepare_Tab(TabControl, 0)
            Change_To_Arial_10_Font(Students)
            ' Any argument other than -1 disables the grid, so it starts greyed out until it is
            ' called with -1.
            Turn_on_Off_Grid(0)

            OpenSV("Qry_Sign_Department_Load")
            ' MaxRowSV is -1 when the query returns no rows; otherwise only the first row's admin
            ' password is kept.
            If MaxRowSV > -1 Then
                Current_Sign_Admin_Password = ViewSV("Admin_password", 0)
            End If

            Activate_Class_Id_Number()

        Catch ex As Exception
            ' Errors are passed to err with an empty message and the form stays open.
            message = ""
            err("sign In/Out Load Form", ex, message, 0)
        End Try
    End Sub
    Private Sub Sign_In_Out_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' loaded is set to -1 on the first run, so the rest of this handler runs only once even if
        ' Shown fires again.
        If loaded <> -1 Then
            loaded = -1

            ' Lets pending paint messages run so the form appears before the report tree is built.
            Application.DoEvents()
            Build_Class_Room_Report_tree(Report_tree, ImageList1)

            OpenSV("Tbl_Sign_Department")
            ' No department row means setup was never done. Close runs FormClosing, which syncs
            ' portraits and returns to the main menu; it waits until Show has returned (Mono runs
            ' Shown inside Show, before the main menu hides).
            If MaxRowSV = -1 Then
                MsgBox("Classroom Manager is yet to be setup." & Carriage_R_D &
                       "Please return to the Main Menu then Choose 'Setup' and enter the Classroom Manager setup to configure this area." & Carriage_R_D &
                       "Pastoral Care will now return to the Main Menu.", vbOKOnly + vbInformation, Pc)
                BeginInvoke(New MethodInvoker(AddressOf Close))
            Else
                ' The welcome dialog appears only while Class_Room_Start.Dat is missing from the
                ' local settings folder; once the file exists, it is skipped.
                If System.IO.File.Exists(local_setting_path + "Class_Room_Start.Dat") = False Then
                    Class_Room_Welcome_Message.ShowDialog()
                End If
            End If
        End If
    End Sub
    Public Sub New()
        ' Scaling is configured before InitializeComponent creates the controls and applied after
        ' it, so the designer's sizes are rescaled as a whole.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_In_Out_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' An fn of -1 enables the grid and notes with black text; any other value disables them and
    ''' greys the text. Header forecolor takes effect only when EnableHeadersVisualStyles is False,
    ''' which is why that property is toggled. The loops recolour only rows that already exist.
    ''' </summary>
    Public Sub Turn_on_Off_Grid(fn As Integer)
        If fn = -1 Then
            Students.Enabled = True
            Notes_label.Enabled = True
            Student_Notes.Enabled = True
            Students.EnableHeadersVisualStyles = True
            Students.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            Students.ClearSelection()
            For n As Integer = 0 To Students.Rows.Count - 1
                Students.Rows(n).DefaultCellStyle.ForeColor = Color.Black
            Next
        Else
            Notes_label.Enabled = False
            Student_Notes.Enabled = False
            Students.Enabled = False
            Students.EnableHeadersVisualStyles = False
            Students.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Students.ClearSelection()
            For n As Integer = 0 To Students.Rows.Count - 1
                Students.Rows(n).DefaultCellStyle.ForeColor = Color.LightGray
            Next
        End If
    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        ' Value1 selects the tab and the toolbar layout; values other than 0 and 1 change the tab
        ' but leave the toolbar as it was.
        Dim selectedData As ItemData = Item_list.SelectedItem


        Dim m As Integer = selectedData.Value1
        TabControl.SelectedIndex = m
        Select Case m
            Case 0
                ' Tag holds the help topic number that the help key, the help button and the
                ' ToolBox_Help menu items all pass on, so each tab gets its own help page.
                Me.Tag = 322
                ' Entering the management tab clears both individual-surname flags, enables the
                ' people tools and disables the report Process and format buttons.
                Class_Room_Individual_Surname = 0
                Class_Room_Individual_Surname_Hidden = 0
                ToolStripButton_Load.Enabled = True
                ToolStripDropDownButton_New.Enabled = True
                ToolStripButton_Sign_In_Out.Enabled = True
                ToolStripDropDown_Manage.Enabled = True
                ToolStripButton_Process.Enabled = False
                ToolStripButton_format.Enabled = False
                ToolStripDrop_Contact.Enabled = True
            Case 1
                ' The Reports tab reverses the layout: only Process and format are enabled.
                Me.Tag = 405
                ToolStripButton_Load.Enabled = False
                ToolStripDropDownButton_New.Enabled = False
                ToolStripButton_Sign_In_Out.Enabled = False
                ToolStripDropDown_Manage.Enabled = False
                ToolStripDrop_Contact.Enabled = False
                ToolStripButton_Process.Enabled = True
                ToolStripButton_format.Enabled = True
                ToolStripDrop_Contact.Enabled = False
        End Select


    End Sub


    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(26)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 29)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Toolbox_Close(0)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    ''' <summary>
    ''' A double-click in column 0 is routed to the properties button. Column 1 holds the portrait
    ''' thumbnail and reacts only while visible and not on the header row (RowIndex -1).
    ''' </summary>
    Private Sub Students_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellDoubleClick
        Try
            If e.ColumnIndex = 0 Then
                btn_Student_Properties.PerformClick()
            Else
                If Students.Columns(1).Visible = True Then
                    If e.ColumnIndex = 1 Then

                        Dim Student_Id As Integer
                        Dim Portrait_Id As Integer
                        Dim Staff_type As Integer
                        If e.RowIndex > -1 Then
                            ' Staff type 1 names the file by portrait id, and type 2 names it
                            ' "SnS_" plus the student id; for example, Student_Id 57 with type 2
                            ' gives Portrait_Path & "SnS_57.jpg". Any other type leaves PassB as
                            ' it was.
                            Find_Grid_Values(Student_Id, Portrait_Id, Staff_type)
                            ' pass15 is cleared before the dialog opens; a value of -1 afterwards
                            ' means the thumbnail must be refreshed.
                            pass15 = 0
                            If Staff_type = 1 Then
                                PassB = Portrait_Path & Portrait_Id & ".jpg"
                            End If
                            If Staff_type = 2 Then
                                PassB = Portrait_Path & "SnS_" & Student_Id & ".jpg"
                            End If
                            pass1 = Student_Id
                            pass2 = Portrait_Id
                            pass3 = Staff_type
                            Sign_In_Out_Student_Preview.ShowDialog()
                            If pass15 = -1 Then
                                If Students.Columns(1).Visible = True Then
                                    ' In the refresh, every type other than 1 uses the "SnS_" file
                                    ' name. A missing file shows the blank image and shrinks the
                                    ' row back to the header height.
                                    If Staff_type = 1 Then
                                        If System.IO.File.Exists(Portrait_Path & Portrait_Id & ".jpg") Then
                                            Load_Asset_Image(Preview_image, Portrait_Path & Portrait_Id & ".jpg")
                                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                                        Else
                                            Preview_image.Image = My.Resources.Assets_Blank_Image
                                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                                        End If
                                    Else
                                        If System.IO.File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") Then
                                            Load_Asset_Image(Preview_image, Portrait_Path & "SnS_" & Student_Id & ".jpg")
                                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                                        Else
                                            Preview_image.Image = My.Resources.Assets_Blank_Image
                                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                                        End If
                                    End If
                                    ' Updates the large preview after the thumbnail, using the
                                    ' same id and type values.
                                    load_large_Preview(Staff_type, Portrait_Id, Student_Id)
                                End If
                            End If
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            Dim message As String
            message = ""
            err("Class room portrait preview", ex, message, 0)
        End Try


    End Sub


    Private Sub Students_SelectionChanged(sender As Object, e As EventArgs) Handles Students.SelectionChanged
        Try
            If Students.Rows.Count > 0 Then
                If Students.CurrentRow.Index > -1 Then


                    ' Cells 2, 3 and 4 hold the student id, portrait id and staff type. Each is
                    ' converted to Integer, so a DBNull there throws an error, which the Catch
                    ' block logs.
                    Dim Student_Id As Integer = Students.Rows(Students.CurrentRow.Index).Cells(2).Value
                    Dim Portrait_Id As Integer = Students.Rows(Students.CurrentRow.Index).Cells(3).Value
                    Dim Staff_type As Integer = Students.Rows(Students.CurrentRow.Index).Cells(4).Value
                    ' A DBNull note, or one Mono's Rows.Add has yet to set (it raises this first),
                    ' becomes an empty string. Any error here goes to the error log instead of stopping the grid.
                    Student_Notes.Text = Students.Rows(Students.CurrentRow.Index).Cells(12).Value?.ToString
                    ' The notes are filled before alerts are handled and the large preview is
                    ' redrawn.
                    Handle_Alerts()
                    load_large_Preview(Staff_type, Portrait_Id, Student_Id)

                End If

            End If
        Catch ex As Exception
            Dim message As String
            message = ""
            err("Main menu preview image", ex, message, 0)

        End Try
    End Sub

    Private Sub Students_GotFocus(sender As Object, e As EventArgs) Handles Students.GotFocus

    End Sub

    Private Sub Students_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellMouseEnter
        Try
            ' A hand cursor marks the clickable portrait column; other cells reset the cursor. The
            ' cursor is left unchanged on the header row or while column 1 is hidden.
            If Students.Columns(1).Visible = True Then
                If e.RowIndex > -1 Then
                    If e.ColumnIndex = 1 Then
                        If e.RowIndex > -1 Then
                            Students.Cursor = Cursors.Hand
                        End If
                    Else
                        Students.Cursor = Cursors.Default
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure falls back to the default cursor.
            Students.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ManageClassByStudentClassToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageClassByStudentClassToolStripMenuItem.Click
        Manage_Class_By_Class.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Link_B_Student_Class_Pickup.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Link_A_Create_New_Student.ShowDialog()

    End Sub

    ''' <summary>
    ''' The Load button uses the same filter-then-load sequence as Load_People.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click
        Load_People()

    End Sub

    Private Sub ManageClassRoomPortraitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageClassRoomPortraitsToolStripMenuItem.Click
        Manage_Student.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' pass1 is set to -1 before Manage_Teacher opens; the other dialogs opened from this menu
        ' leave pass1 as it is.
        pass1 = -1
        Manage_Teacher.ShowDialog()
    End Sub

    Private Sub ManageParentsPortraitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManageParentsPortraitsToolStripMenuItem.Click
        Manage_Pickup.ShowDialog()
    End Sub
    Public Sub Load_People()
        ' pass1 is cleared before the filter dialog opens; if it comes back as -1, nothing is
        ' loaded.
        pass1 = 0
        Main_Menu_Load_Filters.ShowDialog()
        If pass1 <> -1 Then
            ' The filter results in pass2 to pass9 and PassB are copied into Memory_1 to Memory_8
            ' and Memory_B before Main_Menu_Load_Now opens, which keeps them apart from later
            ' changes to the shared pass variables.
            Memory_1 = pass2
            Memory_2 = pass3
            Memory_3 = pass4
            Memory_4 = pass5
            Memory_5 = pass6
            Memory_6 = pass7
            Memory_7 = pass8
            Memory_8 = pass9
            Memory_B = PassB

            ' The load dialog is shown modally with this form as its owner.
            Main_Menu_Load_Now.ShowDialog(Me)
        End If
    End Sub

End Class
