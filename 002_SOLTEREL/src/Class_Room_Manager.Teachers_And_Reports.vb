' Event handlers for the classroom manager's main form, covering the student grid buttons, the
' report tree, and menu items that open other dialogs. Forms exchange data through shared
' variables rather than parameters. The code sets pass1, PassA and similar values before a modal
' dialog opens, and reads them back once it closes; a pass1 of -1 means the user cancelled.
' Selecting a report tree node stores the choice in Selected_report_To_run, Custom_Report_type,
' Class_Room_Custom_Letter and Full_view. The double-click, Enter, format and Process handlers
' then act on those values, so a node must be selected before they run.
Imports System.ComponentModel.CategoryAttribute
Imports TXSpell
Imports TXTextControl
Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Text
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Tiff
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.SectionReportModel
Imports CoreAudioApi
Imports WMPLib

Partial Public Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the selected row's cells: 5 is the class id, 9 and 10 are the surname and given name,
    ''' and 11 is copied into PassA. A class id of 0 stops the handler before any dialog opens. The
    ''' rest follows Cell_Colour: a value of 1 takes the on-line path with mode 1, and any other
    ''' value takes the off-line path with mode 2.
    ''' </summary>
    Private Sub btn_Teachers_Click(sender As Object, e As EventArgs) Handles btn_Teachers.Click
        'pass1 - id of the currently seleced student from student grid
        'Show the teachers of a student that has been selected from the student grid

        Try

            Dim Row As Integer
            Dim Cell_Colour As Integer
            Dim ID_Num As Integer

            pass1 = Students.Rows(Students.CurrentRow.Index).Cells(5).Value  'Get the id value for the student
            PassA = Students.Rows(Students.CurrentRow.Index).Cells(11).Value
            PassB = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            PassC = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            If pass1 = 0 Then
                MsgBox("Currently " & PassB & " " & PassC & " is not in a class." & Carriage_R_D & "Unable to display the teachers of a class until the Student is attached to a class", 64 + 0, PC)
                Exit Sub
            End If

            ' ID_Num, Row and Cell_Colour start at 0, and the code below relies on their values
            ' after this call.
            Find_Grid_Values(ID_Num, Row, Cell_Colour)

            If Cell_Colour = 1 Then
                ' A return of 0 ends the handler before the teacher dialog opens, so no refresh
                ' step below runs.
                If Check_Student_id(ID_Num, 1) = 0 Then
                    Exit Sub
                End If
                ' CRN_Activate_Change and CRN_Deactivate_Change bracket the modal dialog, with the
                ' deactivate call running only after the dialog closes.
                CRN_Activate_Change(0)
                Manage_Teacher_In_Class.ShowDialog()
                CRN_Deactivate_Change(0)
                ' After the dialog closes, the row's alerts, preview image and class are refreshed
                ' in that order. Each step reloads only when its check reports a change.
                If Update_Main_Menu_Alerts(Students, ID_Num, 1) = True Then 'Update on line students
                    Handle_Alerts()                        'Check if there is an alert change.
                End If

                ' On-line rows pass the grid Row here, whereas the off-line branch passes ID_Num
                ' to its image check.
                If Update_Main_Menu_Images_OnLine(Students, Row, Preview_image) = True Then
                    load_large_Preview(Cell_Colour, Row, ID_Num)  'reload the student details with a new preview image if there is one.
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                End If

            Else
                If Check_Student_id(ID_Num, 2) = 0 Then
                    Exit Sub
                End If

                CRN_Activate_Change(0)
                Manage_Teacher_In_Class.ShowDialog()
                CRN_Deactivate_Change(0)

                If Update_Main_Menu_Alerts(Students, ID_Num, 2) = True Then 'Update off line students
                    Handle_Alerts()
                End If

                If Update_Main_Menu_Images_OffLine(Students, ID_Num, Preview_image) = True Then
                    load_large_Preview(Cell_Colour, Row, ID_Num)  'reload the student details with a new preview image if there is one.
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                Else
                    ' The name-change check runs only when the class did not change, so
                    ' ReLoad_Student_Details runs at most once per click.
                    If Update_Main_Menu_Offline_Name_Change() = -1 Then
                        ReLoad_Student_Details()
                    End If
                End If
            End If

        Catch ex As Exception
            Dim emsg As String = ""
            ' Any exception in the handler goes to err with a label naming this action.
            err("Main Menu Student Teacher", ex, emsg, 0)
        End Try

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Sign_In_Out.Click
        A_Sign_In.ShowDialog()  'An entry point to either the signin or signout form
    End Sub

    Private Sub Students_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellContentClick

    End Sub

    ''' <summary>
    ''' Unlike btn_Teachers_Click, this handler passes Cell_Colour straight through as the
    ''' Check_Student_id mode instead of mapping it to 1 or 2. PassA, pass1 and pass3 are assigned
    ''' before the check, so they change even when the check ends the handler. For example, a given
    ''' name of "Ann" and a surname of "Lee" give a PassA of "Ann Lee".
    ''' </summary>
    Private Sub btn_History_Click(sender As Object, e As EventArgs) Handles btn_History.Click

        Dim Row As Integer
        Dim Cell_Colour As Integer
        Dim ID_Num As Integer

        Try

            Find_Grid_Values(ID_Num, Row, Cell_Colour)

            CRM_Given = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            CRM_Surname = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            PassA = CRM_Given & " " & CRM_Surname
            pass1 = ID_Num
            pass3 = Cell_Colour

            If Check_Student_id(ID_Num, Cell_Colour) = 0 Then
                Exit Sub
            End If
            Student_Records.ShowDialog()

        Catch ex As Exception
            Dim emsg As String = ""
            err("Student Records Display at Main Menu", ex, emsg, 0)
        End Try

    End Sub

    Private Sub RemoveStudentsSignInOutRecordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveStudentsSignInOutRecordsToolStripMenuItem.Click
        'Clear all of the records within the sign in and sign out database
        Manage_Delete_Sign_In_Out_Records.ShowDialog()

    End Sub

    ''' <summary>
    ''' The first letter of the node name chooses the report kind. S, T and U nodes set type 5 and
    ''' custom letters 1, 2 and 3, taking the report name from the node text. R nodes carry a report
    ''' number in their name.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect

        Dim fnd As Integer

        ' With Resume Next, a failing statement is skipped and the rest of the handler still runs.
        On Error Resume Next  'leave for a catch all

        ' Both values are reset on every selection, so moving from an S node to an R node clears
        ' the custom report type.
        Custom_Report_type = 0
        Class_Room_Custom_Letter = 0 'Default only to use if it is a classroom report.

        Select Case Left1(e.Node.Name, 1)
            Case "S"  'Student report

                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Class_Room_Custom_Letter = 1
                fnd = -1

            Case "T"

                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Class_Room_Custom_Letter = 2
                fnd = -1

            Case "U"

                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Class_Room_Custom_Letter = 3
                fnd = -1

        End Select

        ' Full_view is also reset each time, so only X5, X6 or X7 leave it at 5. Those nodes do
        ' not set fnd, which stays 0.
        Full_view = 0
        Select Case e.Node.Name
            Case "X5"
                Class_Room_Custom_Letter = 1
                Full_view = 5
            Case "X6"
                Class_Room_Custom_Letter = 2
                Full_view = 5
            Case "X7"
                Class_Room_Custom_Letter = 3
                Full_view = 5
        End Select

        If Left1(e.Node.Name, 1) = "R" Then 'Normal Report

            ' Everything after the first character is converted to a number. For example, "R12"
            ' becomes "12" and then 12.
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            fnd = -1
        End If

        ' Only R, S, T and U nodes set fnd to -1. Every other node passes 0, which hides the
        ' preview and disables Process.
        Load_Class_Room_Preview(fnd)

    End Sub

    ''' <summary>
    ''' A zero fnd hides the preview and clears Selected_report_To_run, so the Process and
    ''' double-click guards refuse to run. Any other value enables Process and looks for a preview
    ''' file. The local Preview_image hides the form-level variable of the same name used in
    ''' btn_Teachers_Click, so that variable is left unchanged.
    ''' </summary>
    Sub Load_Class_Room_Preview(fnd As Integer)
        Dim Preview_image As String = ""

        If fnd = 0 Then  'no file selected
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
        Else
            ToolStripButton_Process.Enabled = True
            If Custom_Report_type > 0 Then
                Select Case Custom_Report_type
                    Case 5 ' Class Room 

                        ' Classroom previews are looked up only in the user folder.
                        Preview_image = Preview_Path_User & Custom_Report_to_run & ".CLt" ' full path
                End Select
            Else
                ' Numbered reports look in the user folder first and fall back to Preview_Path
                ' when no user copy exists.
                Preview_image = Preview_Path_User & Selected_report_To_run & ".Rjg" ' full path
                If File.Exists(Preview_image) = False Then
                    Preview_image = Preview_Path & Selected_report_To_run & ".Rjg" ' full path
                End If
            End If
            If File.Exists(Preview_image) = True Then

                ' The image is copied into a new Bitmap so the stream can be closed at once.
                ' Image.FromStream otherwise needs its stream kept open for the image's lifetime,
                ' which would keep the file locked.
                Dim fs As New FileStream(Preview_image, FileMode.Open, FileAccess.Read)

                Preview_Report.Image = New Bitmap(System.Drawing.Image.FromStream(fs))

                fs.Close()
                fs.Dispose()
                Preview_cover.Visible = False
                Preview_Report.Visible = True
                Preview_Background.Visible = True
            Else
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Folder nodes ("F" prefix) show image 0 when collapsed and image 1 when expanded.
    ''' SelectedImageIndex is set as well, so the icon stays the same when the node is selected.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse

        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        ' folder icon if expanded.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Full_view is above zero only after an X5, X6 or X7 selection. pass1 sends that value into
    ''' Custom_Full_Display. On return, -1 cancels; otherwise PassA becomes the report name and
    ''' pass1 becomes the report type.
    ''' </summary>
    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        'Only allow double click if the option is a report, not a folder.

        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then  ' user selected not to print the Full filled page

                Exit Sub
            End If
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If


        ' S, T and U nodes get through here because their report type is 5.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then 'Not allowed to run if no report selected.

            Exit Sub
        End If


        ' Dummy stands in for the EventArgs, which the Process handler does not read.
        ToolStripButton_Process_Click(sender, Dummy)  'Process a report typ option

    End Sub

    Private Sub ToolStripButton_Process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Process.Click

        Try

            ' This guard repeats the double-click check because the toolbar button and the format
            ' handler reach this method directly.
            If Selected_report_To_run = 0 And Custom_Report_type = 0 Then 'Not allowed to run if no report selected.
                MsgBox("Please select a report to run before continuing", 64 + 0, PC)
                Exit Sub
            End If


            ' A return of -1 from the pre-flight test aborts before any report setup.
            If Pre_Flight_Class_Room_Test_Test() = -1 Then
                Exit Sub
            End If

            Report_Preview_button_show = -1 'Allow the preview to work.
            Report_Pre_Setup()
            ' The preview flag and mode 13 are set before the viewer opens.
            Report_Mode_Operation = 13
            ' A new Report_Viewer is created on every run and disposed after it closes, because
            ' closing a modal dialog only hides the form.
            Dim viewer As New Report_Viewer
            viewer.ShowDialog()
            viewer.Dispose()

        Catch ex As Exception
            Dim emsg As String = ""
            err("Classroom Main Report Area Process", ex, emsg, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Enter goes through the same path as a double-click, including the Full_view dialog and the
    ''' no-selection guard.
    ''' </summary>
    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode = Keys.Enter Then
            Report_tree_DoubleClick(sender, Dummy)
        End If
    End Sub

    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress
        ' Keys.Enter is 13, so ChrW gives a carriage return, which ToUpper leaves unchanged.
        If Char.ToUpper(e.KeyChar) = ChrW(Keys.Enter) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded Then
                Report_tree.SelectedNode.Collapse()
            Else
                ' Expanding first collapses the whole tree so only the chosen branch stays open.
                ' The node is kept in a variable and reselected because collapsing a parent can
                ' move the selection. Each collapse also raises BeforeCollapse, which resets the
                ' folder icons.
                Dim node As Object = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = node
                Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub

    Private Sub Student_Button_Panel_Paint(sender As Object, e As PaintEventArgs) Handles Student_Button_Panel.Paint

    End Sub

    Private Sub RemoveTeacherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveTeacherToolStripMenuItem.Click
        Manage_Remove_Teachers.ShowDialog()
    End Sub

    ''' <summary>
    ''' This and the following bulk SMS and email handlers only open their form modally, without
    ''' setting any shared value first.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click

        Bulk_Pickup_Sms.ShowDialog()
    End Sub

    Private Sub EmailPickupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailPickupsToolStripMenuItem.Click
        Bulk_Pickup_Email.ShowDialog()
    End Sub

    Private Sub SMSTeachersToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SMSTeachersToolStripMenuItem1.Click
        Bulk_Teacher_Sms.ShowDialog()
    End Sub

    Private Sub EmailTeachersToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EmailTeachersToolStripMenuItem1.Click
        Bulk_Teacher_Email.ShowDialog()
    End Sub

    Private Sub SMSStudentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSStudentsToolStripMenuItem.Click
        Bulk_Student_Sms.ShowDialog()
    End Sub

    Private Sub EmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailToolStripMenuItem.Click
        Bulk_Student_Email.ShowDialog()
    End Sub

    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click

        ' Format_Page opens in mode 3. Format_Load_Now is reset to 0 before the report reruns, so
        ' a later format session does not trigger a rerun unless the flag is set again.
        Format_Window_Mode = 3
        Format_Page.ShowDialog()
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub

    Private Sub CtreateATeacherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CtreateATeacherToolStripMenuItem.Click
        pass2 = 0 'dont display teacher properties
        ' The change flag is cleared before the add-teacher dialog opens.
        CRM_Teacher_Properties_Change = 0
        Property_Teacher_Add.ShowDialog()

    End Sub

    Private Sub CreateAPickupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAPickupToolStripMenuItem.Click
        Link_C_Pickup_Student.ShowDialog()

    End Sub

    ''' <summary>
    ''' The admin password prompt appears only while Sign_Pin_Admin_Active is 0. After that, three
    ''' dialogs run in order: common pre-flight, the run step, then the PIN records. pass1 is given
    ''' a new value before each dialog that reads it, and a -1 after the password or pre-flight
    ''' dialog stops the chain.
    ''' </summary>
    Private Sub PickupPINToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PickupPINToolStripMenuItem.Click

        If Sign_Pin_Admin_Active = 0 Then 'Have not entered the password yet
            MsgBox("To enter this P.I.N. area you need to enter the Admin Password for Class Management." & Carriage_R_D & "This password is setup in the Classroom Manager Setup area which is accessed from the Main Menu." & Carriage_R_D & "The next window will allow you to enter the password.", 64 + 0, PC)
            pass1 = 987
            Sign_Admin_Password.ShowDialog()
            If pass1 = -1 Then  'Did not enter the correct password or hit cancel
                Exit Sub
            End If
        End If

        pass1 = 612
        Pre_Flight_Pickups_Common.ShowDialog()
        If pass1 = -1 Then
            Exit Sub
        End If

        Pre_Flight_Pickups_1_Run.ShowDialog()

        Manage_Pin_Records.ShowDialog()

    End Sub

    ''' <summary>
    ''' This is the same pre-flight chain as the PIN menu with 613 instead of 612, but without the
    ''' admin password gate.
    ''' </summary>
    Private Sub PickupProjectorIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PickupProjectorIDToolStripMenuItem.Click
        pass1 = 613
        Pre_Flight_Pickups_Common.ShowDialog()
        If pass1 = -1 Then
            Exit Sub
        End If

        Pre_Flight_Pickups_1_Run.ShowDialog()
        Manage_PickupID_Records.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem_Find_Barcode_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Find_Barcode.Click

        Barcode_Quick_Find.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click

        Find_Via_Pickup_ID.ShowDialog()

    End Sub

    ''' <summary>
    ''' Full_Preview opens only when a numbered report's preview file exists in either folder. The
    ''' path is built from Selected_report_To_run, whatever custom report is selected.
    ''' </summary>
    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click

        Dim Preview_image As String = ""

        On Error Resume Next

        Preview_image = Preview_Path_User & Selected_report_To_run & ".Rjg" ' full path
        If File.Exists(Preview_image) = False Then
            Preview_image = Preview_Path & Selected_report_To_run & ".Rjg" ' full path
        End If
        If File.Exists(Preview_image) = True Then 'check to see if already exists
            Full_Preview.ShowDialog()

        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with this form's Tag.
        Tutor_Location(0) = 13
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)

    End Sub
End Class
