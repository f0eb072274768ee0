Partial Public Class Link_B_Student_Class_Pickup
    Inherits System.Windows.Forms.Form

    Dim Department_Choice_memory As Integer = -1
    Dim Current_loaded_Student1_index As Integer = -1
    Dim Current_loaded_Student2_index As Integer = -1
    Dim Current_loaded_Student3_index As Integer = -1
    Dim Current_loaded_Class1_index As Integer = -1
    Dim Current_loaded_Class2_index As Integer = -1

    Dim Current_loaded_Pickup1_index As Integer = -1
    Dim Current_loaded_Pickup2_index As Integer = -1
    Dim Current_loaded_Pickup3_index As Integer = -1

    Public Sub New()
        ' Auto scaling is set before the controls are created, and rescaling is applied once they
        ' exist.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so every later Dispose and flag reset still runs when one of the
        ' filter forms fails to dispose.
        On Error Resume Next
        Link_G_Student_Class_Pickup_Filters.Dispose()
        ' Filter flags are shared, so they are cleared on close and the next screen starts with no
        ' filters active.
        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        If Format_data_on = True Then
            Format_Filters_Data.Dispose()
        End If
        If Format_more_on = True Then
            Format_Filters_More.Dispose()
        End If
        If Format_filters_on = True Then
            Format_Filters.Dispose()
        End If
        If Format_tagging_on = True Then
            Format_Filters_Tagging.Dispose()
        End If
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono's ShowDialog fails on a dialog disposed while it closes
    End Sub

    Private Sub Sign_Add_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Change_To_Arial_10_Font(Student_DB)
            Change_To_Arial_10_Font(Student_Visitor)
            Change_To_Arial_10_Font(Class_Attach)
            Change_To_Arial_10_Font(Pickup_Family_File)
            Change_To_Arial_10_Font(Pickup_Visitor)
            Change_To_Arial_10_Font(Pickup_PC)

            LoadHelp(Me)
            load_Department(Department)


            pass17 = 0
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Load",
                ex, Variables, False)
        End Try
    End Sub
    Sub load_Create_Class_List()
        Try
            load_Department_Class2(Class_Attach, Class_List)
            ' With no classes in the department, the class list and its buttons are disabled, not
            ' left showing empty.
            If Class_Attach.Items.Count = 0 Then
                Label2.Enabled = False
                Class_List.Enabled = False
                Btn_Class_Properties2.Enabled = False
                Panel1.Enabled = False

                Class_Attach.Enabled = False
                Btn_Class_Properties.Enabled = False
                Panel1.Enabled = False

            End If

        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Load Class",
                ex, Variables, False)
        End Try
    End Sub
    Private Sub Sign_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Change is an Integer and True converts to -1 here, so only a Change of -1 counts as
        ' unsaved.
        If Change = True Then
            If MsgBox("Do you wish to save the changes you have made to the current Student?", vbQuestion + vbYesNo, Pc) = vbYes Then
                ' Dont_leave is -1 only while the save click runs and goes back to 0 afterwards,
                ' so a direct click on Btn_Create_Link always sees 0.
                Dont_leave = -1
                Btn_Create_Link.PerformClick()
                Dont_leave = 0
            End If
        End If
        Close()
    End Sub

    Private Sub Sign_Add_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Shown can fire again, so loaded makes the list loading run only once per form.
            If loaded = True Then
                Exit Sub
            End If
            loaded = True
            CursorBusy()
            Student_DB.Items.Clear()
            Pickup_PC.Items.Clear()

            Format_Progress_Run = 1
            ' The individual family order applies only to this build and is switched off straight
            ' after, so later builds sort normally.
            Sort_Force_Indiviudal_Family_Order = True
            ' ShowDialog blocks until the build finishes, so Master_Table is complete before it is
            ' read below.
            Build_Master_Table_Progress.ShowDialog()


            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                For I = 0 To Master_Table.Rows.Count - 1
                    ' Both lists get the same names and ids from the same row, so their entries
                    ' line up one to one.
                    ListBuild2(Student_DB, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                    ListBuild2(Pickup_PC, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If
            Pickup_Visitor.Items.Clear()
            DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
            ' The loop runs up to and including MaxRowSV.
            For I = 0 To MaxRowSV
                ListBuild(Pickup_Visitor, DB_Family_View_Single.ViewSV("Surname", I) & " " & DB_Family_View_Single.ViewSV("Given", I), DB_Family_View_Single.ViewSV("Adult_id", I))
            Next
            Student_Visitor.Items.Clear()
            DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Student_Load_Names")
            For I = 0 To MaxRowSV
                ListBuild(Student_Visitor, DB_Family_View_Single.ViewSV("Surname", I) & " " & DB_Family_View_Single.ViewSV("Given", I), DB_Family_View_Single.ViewSV("Student_id", I))
            Next
            Student_load_Option = 4
            Student_load_Class_Filter = 0
            Student_load_No_pickups = 0
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Changing_Select_Index = 0
            CursorFree()
            ' With no saved links, the student tab opens instead of an empty link list.
            If Link_files.Items.Count = 0 Then
                Student_Tab.SelectedIndex = 1
            End If
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Shown",
                ex, Variables, False)
        End Try
    End Sub

    Sub load_Pickup_Visitors()


    End Sub

    Private Sub btn_filters_Parent_Click(sender As Object, e As EventArgs) Handles btn_filters_Parent.Click
        Try

            Hide_Format_Filters_process = 55

            Format_Filters.ShowDialog()
            Hide_Format_Filters_process = 0
            ' The icon shows active when any one of the three filter flags is nonzero.
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_filters_Parent.Image = My.Resources.filters_Small
            Else
                btn_filters_Parent.Image = My.Resources.filters_Small_Active
            End If

            ' Only the pickup list is rebuilt; the student list keeps its current filter.
            Pickup_PC.Items.Clear()

            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()

            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                For I = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Pickup_PC, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If
            ' Setting -1 means no pickup row counts as loaded, so the refresh below reloads the
            ' pickups for the current tab.
            Current_loaded_Pickup2_index = -1
            ' Tab 0 is the link list, 1 the student list and 2 the visitor students; any other
            ' index is not refreshed.
            Select Case Student_Tab.SelectedIndex
                Case 0
                    Link_Files_Change()
                Case 1
                    Student_DB_Change()
                Case 2
                    Student_Visitor_Change()

            End Select
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Pickup Filters",
                ex, Variables, False)
        End Try
    End Sub

    Private Sub btn_Filter_Student_Click(sender As Object, e As EventArgs) Handles btn_Filter_Student.Click
        Try
            If Change = True Then
                If MsgBox("Do you wish to save the changes to the previous Student?", vbQuestion + vbYesNo, Pc) = vbYes Then
                    ' The student with the pending edits is selected again first, so the save goes
                    ' to that student and not to the one now selected.
                    Student_DB.SelectedIndex = Current_loaded_Student2_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            Hide_Format_Filters_process = 55

            Format_Filters.ShowDialog()
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_Filter_Student.Image = My.Resources.filters_Small
            Else
                btn_Filter_Student.Image = My.Resources.filters_Small_Active
            End If
            Student_DB.Items.Clear()

            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()

            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                For I = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Student_DB, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If

            ' The family pickups belonged to the previous student and are cleared until a new
            ' student is loaded.
            Pickup_Family_File.Items.Clear()

            If Student_DB.Items.Count > 0 Then
                ' An empty list after filtering leaves nothing selected.
                Student_DB.SelectedIndex = 0

            End If
            ' This is reset after row 0 is selected, so no student counts as loaded when the next
            ' selection is handled.
            Current_loaded_Student2_index = -1
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Filter Student",
                ex, Variables, False)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking does the same as the properties button, so both go through one handler.
    ''' </summary>
    Private Sub Student_DB_DoubleClick(sender As Object, e As EventArgs) Handles Student_DB.DoubleClick
        btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_Visitor_DoubleClick(sender As Object, e As EventArgs) Handles Student_Visitor.DoubleClick
        btn_Student_Visitor_Properties.PerformClick()
    End Sub

    ''' <summary>
    ''' A new department reloads the class list for it. Repeated events for the same department do
    ''' nothing.
    ''' </summary>
    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        If Department_Choice_memory <> Department.SelectedIndex Then
            Department_Choice_memory = Department.SelectedIndex
            Sign_Department_Id = ComboItemD10(Department, 1, -1)
            load_Create_Class_List()
        End If
    End Sub

    ''' <summary>
    ''' Filters for the student list: pass4 = -1 from the dialog keeps the current filters,
    ''' otherwise pass1, pass2 and pass3 are the option, class and no-pickup filters.
    ''' </summary>
    Private Sub Btn_All_link_filter_Click(sender As Object, e As EventArgs) Handles Btn_All_link_filter.Click
        pass3 = 0
        pass4 = 0
        Link_G_Student_Class_Pickup_Filters.ShowDialog()
        If pass4 <> -1 Then
            Student_load_Option = pass1
            Student_load_Class_Filter = pass2
            Student_load_No_pickups = pass3
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Current_loaded_Student1_index = -1
            Select Case Student_load_Option
                Case 1
                    Label_All_Student.Text = "Students in all Classes"
                Case 2
                    Label_All_Student.Text = "Students in a specific Class"
                Case 3
                    Label_All_Student.Text = "Students not in a Class"
                Case 4
                    Label_All_Student.Text = "All Students"
            End Select
            If Student_load_No_pickups = -1 Then
                Label_no_pickup.Text = "No Pickup Person"
            Else
                Label_no_pickup.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Properties of the student highlighted in Link_files: column 3 = 1 is an online student,
    ''' whose person id is looked up; any other value is a visiting student.
    ''' </summary>
    Private Sub Btn_All_Link_Filters_Click(sender As Object, e As EventArgs) Handles Btn_All_Link_Filters.Click
        Try
            If Link_files.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim SelectID2 As Integer = ListitemD15(Link_files, 3, -1)
            Dim SelectID As Integer = ListitemD15(Link_files, 1, -1)
            If SelectID2 = 1 Then
                pass1 = Find_Student_Person_Id(SelectID)
                PassA = Find_Person_Name_Online(pass1)
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OnLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
            Else
                pass1 = SelectID
                PassA = Find_Person_Name_Offline(SelectID)
                pass2 = 0
                pass3 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
            End If
            If CRM_Student_Delete_Change = -1 Or CRM_Student_Offline_Name_Change = -1 Then
                Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link All link filters", ex, Frm, 0)
        End Try
    End Sub

    ' The teacher and student lists of the selected class open the shared properties dialogs.
    Private Sub Btn_Teachers_properties_Click(sender As Object, e As EventArgs) Handles Btn_Teachers_properties.Click
        Teacher_properties(Class_Teacher)
    End Sub

    Private Sub Class_Teacher_DoubleClick(sender As Object, e As EventArgs) Handles Class_Teacher.DoubleClick
        Teacher_properties(Class_Teacher)
    End Sub

    Private Sub Class_Teacher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Teacher.SelectedIndexChanged
        Btn_Teachers_properties.Enabled = Class_Teacher.SelectedIndex > -1
    End Sub

    Private Sub Btn_Class_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Class_Student_Properties.Click
        Student_properties(Class_Students)
    End Sub

End Class
