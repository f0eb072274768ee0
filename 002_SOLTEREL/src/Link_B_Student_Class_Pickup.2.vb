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
        Dispose()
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

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs)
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

    Private Sub btn_filters_Parent_Click(sender As Object, e As EventArgs)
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

    Private Sub btn_Filter_Student_Click(sender As Object, e As EventArgs)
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
    Private Sub Student_DB_DoubleClick(sender As Object, e As EventArgs)
        btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_Visitor_DoubleClick(sender As Object, e As EventArgs)
        btn_Student_Visitor_Properties.PerformClick()
    End Sub
End Class
