Imports System.IO
Public Class Manage_Remove_Class
    Private loaded As Integer
    Private Department_Choice_memory As Integer = -1 'is the saved postion of item that links students to department
    Private Update_Cloud_Writer As StreamWriter

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Manage_Remove_Class_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
        Exit Sub
    End Sub

    Private Sub Manage_Remove_Class_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
        Exit Sub
    End Sub

    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Remove_Class_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '------------------
        pass15 = 0 ' do not allow deleting a student
        '-----------------set studnt listbox to arial it has a weird font
        Call Common_Scaling.Change_To_Arial_10_Font(Student)
        Call Help_Setup.LoadHelp(Me)
        load_Department(Department)
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag) 'load this screens name
        Exit Sub
    End Sub

    Private Sub Manage_Remove_Class_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Leaving 0 behind once the form is shown stops the class list and department handlers
        ' from treating the first fill during Load as a user choice.
        If loaded <> -1 Then loaded = -1
    End Sub

    Private Sub Class_Active_DoubleClick(sender As Object, e As EventArgs) Handles Class_Active.DoubleClick
        Call btn_Class_property.PerformClick()
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged
        ' While the form is still loading the class list is being filled, so students are not
        ' loaded for each class added.
        If loaded = 0 Then Exit Sub
        '---------------------------------------setup SQL database to extract from      
        Call Load_Students()
        btn_Class_property.Enabled = True ' only enable class proerty button when data is valid
        Exit Sub
    End Sub

    Public Sub Load_Students()
        Try
            If Class_Active.SelectedIndex = -1 Then
                MsgBox("Please select which Class you wish to view first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim Class_pos As Integer = ListItemD(Class_Active, -1)
            ' The filter is assigned before the load call, which is given no class of its own.
            Sign_Class_Filter = " Class_Id = " & Class_pos 'stop students swapping when students are being moved between classes (we need the ID so we use this hidden column
            Call Class_load_In_Pickup.Sign_load_Class_Students(Student, Missing_pickup.Checked)
        Catch ex As Exception
            Call err("Manage Deleting Class Students", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Try
            ' A result above zero ends the removal before any prompt or change.
            If Class_Secure_Test(82) > 0 Then Exit Sub
            If Class_Active.SelectedIndex = -1 Then
                MsgBox("Please select which class you would like to remove students from first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Student.CheckedItems.Count = 0 Then
                MsgBox("Please select which Student(s) you wish to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim Answer As Integer
            PassA = ListDesc(Class_Active, -1)
            pass1 = 2 'tell next window that it came from class secton, we need confermed if this window has been closed
            Manage_Delete_Student_Option.ShowDialog()
            ' pass1 is shared with the option window and comes back as the choice: -1 cancel, 1
            ' remove from this class only, anything else remove all classroom data.
            If pass1 = -1 Then Exit Sub 'cancel pressed
            Answer = pass1

            If Answer = 1 Then
                If MsgBox("Please confirm that you wish to remove all tagged students from '" & ListDesc(Class_Active, -1) & "' class", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the tagged students" & Carriage_R_D & "This will mean these students will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove these people?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim Cloud_File_Path_Class_People As String
            ' The cloud file is opened in append mode once for the whole batch, and only when
            ' cloud sync is on (-1).
            If Cloud_Active = -1 Then
                Cloud_File_Path_Class_People = Cloud_File_Class_People()
                Update_Cloud_Writer = New StreamWriter(Cloud_File_Path_Class_People, True)
            End If

            Dim Student_Id As Integer
            Dim List_Pos As Integer
            Dim is_visitor As Integer
            ' Each tagged student is handled separately; the Answer chosen once applies to all of
            ' them.
            For Each Item In Student.CheckedItems
                List_Pos = Student.Items.IndexOf(Item) ' get the position from list box
                Student_Id = ListitemD15(Student, 1, List_Pos) ' get the student ID
                is_visitor = ListitemD15(Student, 3, List_Pos) ' get the visitor flag
                ' A visitor flag of 1 uses the Class1 and Online tables; any other flag uses the
                ' Class2 and Offline tables.
                If is_visitor = 1 Then

                    ' Answer 1 deletes only the link rows for the selected class; otherwise every
                    ' sign-in row for the student is deleted whatever the class.
                    If Answer = 1 Then
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & Student_Id & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                    Else
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & Student_Id & ";")
                    End If
                    Call DeleteAllRowsSE()
                    'save, of the data file does not exist
                    Try
                        Call SaveSE()
                    Catch ex As Exception
                        'do nothing it has alreay been deleted
                    End Try
                Else

                    If Answer = 1 Then
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & Student_Id & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                    Else
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Student_Id & ";")
                    End If
                    Call DeleteAllRowsSE()
                    'save, of the data file does not exist
                    Try
                        Call SaveSE()
                    Catch ex As Exception
                        'do nothing it has alreay been deleted
                    End Try

                End If
                ' Portraits are only removed for flag 2 on a full removal; removing from one class
                ' keeps the portrait.
                If is_visitor = 2 AndAlso Answer = 2 Then 'delete Student portrait if option was chosen
                    If File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") = True Then File.Delete(Portrait_Path & "SnS_" & Student_Id & ".jpg")
                End If

                ' One line per student, for example student 57, flag 1, Answer 1, class 12 gives
                ' "23☺57☺1☺1☺12".
                If Cloud_Active = -1 Then
                    Dim Cloud_Write As String
                    Cloud_Write = "23"
                    Cloud_Write = Cloud_Write & "☺" & Student_Id
                    Cloud_Write = Cloud_Write & "☺" & is_visitor
                    Cloud_Write = Cloud_Write & "☺" & Answer
                    Cloud_Write = Cloud_Write & "☺" & ListItemD(Class_Active, -1)
                    Update_Cloud_Writer.WriteLine(Cloud_Write)
                End If

            Next
            ' Closed under the same flag it was opened with, so the writer is only touched when it
            ' exists.
            If Cloud_Active = -1 Then
                Update_Cloud_Writer.Close()
                Update_Cloud_Writer.Dispose()
            End If
            pass15 = -1
            ' Reloading drops the removed students from the list and clears the tags.
            Load_Students()
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            If Cloud_Active = -1 AndAlso Update_Cloud_Writer IsNot Nothing Then Update_Cloud_Writer.Dispose()
            err("Manage delete class data", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Class_property_Click(sender As Object, e As EventArgs) Handles btn_Class_property.Click
        If Class_Active.SelectedIndex > -1 Then
            pass1 = ListItemD(Class_Active, -1) 'PassA contains all various infromation passed to next windoew
        Else
            ' -1 tells the next window that no class is selected.
            pass1 = -1
        End If
        Manage_Teacher.ShowDialog()
    End Sub

    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        pass20 = 0 'is this for the visitors
        CRM_Student_Delete_Change = 0
        CRM_Student_Class_Change = 0
        Call Student_properties(Student)
        ' The list is only reloaded when the properties window reports a change; the position is
        ' saved before the reload and restored after it.
        If pass20 = -1 Or CRM_Student_Class_Change = -1 Or CRM_Student_Delete_Change = -1 Then
            Call Find_Student_File_Position(Student)
            Load_Students()
            Call Return_Student_Student_Position(Student, Nothing)
            ' If the restored position is lost, the buttons that need a selected student are
            ' disabled.
            If Student.SelectedIndex = -1 Then
                Btn_Student_Properties.Enabled = False
                btn_Delete.Enabled = False
            End If
        End If
    End Sub

    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        Btn_Student_Properties.Enabled = True ' only enable Student peoperty button when data is valid
        btn_Delete.Enabled = True
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For I = 0 To Student.Items.Count - 1
            Student.SetItemChecked(I, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For I = 0 To Student.Items.Count - 1
            Student.SetItemChecked(I, False)
        Next
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        'user has changed value of department option
        'use this to produce a project name to load child items and dataset for listbox
        If Department_Choice_memory = Department.SelectedIndex Then Exit Sub 'we have already changed department chouce so do nothing
        Department_Choice_memory = Department.SelectedIndex 'set The postion of the Department chouce that has been made
        '--------------------- to save the position reload this chouse into the compo box
        sign_Department_Id = ComboItemD10(Department, 1, -1)
        Call load_Department_Class(Class_Active, Nothing)
        '---------------------------
        If loaded = 0 Then Exit Sub 'first time, do not save postion and set project name 
        Call Save_Project_Position(9, Department)
    End Sub
End Class
