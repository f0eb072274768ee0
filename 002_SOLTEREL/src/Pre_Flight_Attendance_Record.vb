''' <summary>
''' Collects the choices for an attendance report (project, start date, look-back period in weeks
''' and which attendance services to include) and passes them on through shared variables before
''' closing. On load it fills the project list, restores a saved project position, then rebuilds the
''' date list and the service checklist for that project. Changing the project saves the new
''' position and rebuilds both lists. The loaded field keeps the project-change handler quiet until
''' the form has been shown. Process sets pass1 to 0 and Cancel sets it to -1, so the caller can
''' tell how the form ended.
''' </summary>
Public Class Pre_Flight_Attendance_Record
    ''' <summary>
    ''' Stays 0 through Load and becomes -1 once the form is shown; while it is 0, project changes
    ''' are ignored.
    ''' </summary>
    Dim loaded As Integer
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        If Project.SelectedIndex = -1 Then
            MsgBox("Unable to run the report a project has been chosen", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Val(lookback.Text) < 1 Then
            MsgBox("Please enter a look back period greater than zero", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If attendance.CheckedItems.Count = 0 Then
            MsgBox("Before this report can be run you need to select at least one Attendance", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim date_from As String = a_From.SelectedItem.ToString()
        Dim Look_back As Integer = Val(lookback.Text)
        ' The look-back must lie between 1 and 41 weeks, and both limits are checked before any
        ' shared value is written.
        If Look_back > 41 Then
            MsgBox("This report can only look back to a maximum of 41 weeks, please change the look back period", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' The upper date is the item Look_back - 1 places after the chosen start, clamped to the
        ' last item. With start index 2 and a look-back of 4 it is item 5, but if the list holds
        ' only 4 items it is item 3.
        If a_From.SelectedIndex + Look_back - 1 > a_From.Items.Count - 1 Then
            Report_Upper_Date = a_From.Items(a_From.Items.Count - 1).ToString()
        Else
            Report_Upper_Date = a_From.Items(a_From.SelectedIndex + Look_back - 1).ToString()
        End If
        If Len(date_from) = 0 Then
            MsgBox("Unable to load report until the appropriate dates are selected", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        CursorBusy()
        Report_lower_Date = date_from
        pass3 = ComboItemD(a_From, a_From.SelectedIndex)
        pass2 = ComboItemD(Project, Project.SelectedIndex)
        PassB = Project.SelectedItem.ToString()
        pass5 = Look_back
        ' Slots 1 to 7 match the service numbers stored with the checklist items. All slots are
        ' cleared to 0, so that services unchecked since a previous run are not carried over, and
        ' then each checked service's slot is set to -1.
        For ctr = 1 To 7
            Analysis_Service(ctr) = 0
        Next
        Dim tempPos As Integer
        For ctr = 0 To attendance.Items.Count - 1
            If attendance.GetItemChecked(ctr) = True Then
                tempPos = ListItemD(attendance, ctr)
                Analysis_Service(tempPos) = -1
            End If
        Next
        ' 0 tells the caller to run the report; Cancel sets -1 instead.
        pass1 = 0
        Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Public Sub New()

        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Pre_Flight_Attendance_Record_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Character 26 is what Ctrl+Z produces, so that key toggles Gallanex_baptist_option
        ' between 0 and -1 and announces the new mode.
        If Asc(e.KeyChar) = 26 Then
            If Gallanex_baptist_option = 0 Then
                Gallanex_baptist_option = -1
                MsgBox("This report is now in a special mode in which all absence codes will be ignored so that only attendances will be shown on the report", MsgBoxStyle.Information, Pc)

            Else
                MsgBox("This report is now in normal mode in which attendances and absences will be shown", MsgBoxStyle.Information, Pc)
                Gallanex_baptist_option = 0
            End If
        End If
    End Sub

    Private Sub Pre_Flight_Record_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(attendance)
        If pass2 = 1 Then Label8.Text = "Date" Else Label8.Text = "Search period"
        ' Runs only before the form is first shown. Selection changes raised while the project
        ' list is filled return early because loaded is still 0.
        If loaded <> -1 Then
            OpenSV("Qry_Roll_load_project")
            For i2 = 0 To MaxRowSV
                ComboBuild(Project, ViewSV("Roll_project", i2), ViewSV("Roll_project_id", i2))
            Next
            If Project.Items.Count > 0 Then Retrieve_Project_Position(6, Project)
            load_dates()
            attendance_setup()
        End If
    End Sub
    Public Sub attendance_setup()
        attendance.Items.Clear()
        ' Only the first row of the selected project's setup is read.
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
        If MaxRowSV > -1 Then
            Dim tstr(10) As String
            Dim tint(10) As Integer
            tstr(0) = ViewSV("service1", 0)
            tstr(1) = ViewSV("service2", 0)
            tstr(2) = ViewSV("service3", 0)
            tstr(3) = ViewSV("service4", 0)
            tstr(4) = ViewSV("service5", 0)
            tstr(5) = ViewSV("service6", 0)
            tstr(6) = ViewSV("service7", 0)
            tint(0) = ViewSV("Location1", 0)
            tint(1) = ViewSV("Location2", 0)
            tint(2) = ViewSV("Location3", 0)
            tint(3) = ViewSV("Location4", 0)
            tint(4) = ViewSV("Location5", 0)
            tint(5) = ViewSV("Location6", 0)
            tint(6) = ViewSV("Location7", 0)
            ' Services are listed in ascending order of their Location value from 1 to 11, and
            ' those with Location 0 are appended afterwards. For example, service3 at 1, service1
            ' at 2 and service2 at 0 give the order service3, service1, service2. Empty names and
            ' Locations outside 0 to 11 are left out. Each item keeps the number b + 1, which
            ' Process uses as its Analysis_Service slot.
            For a = 1 To 11
                For b = 0 To 6
                    If tint(b) = a AndAlso Len(tstr(b)) > 0 Then
                        ListBuild(attendance, tstr(b), b + 1)
                    End If
                Next
            Next
            For b = 0 To 6
                If tint(b) = 0 AndAlso Len(tstr(b)) > 0 Then
                    ListBuild(attendance, tstr(b), b + 1)
                End If
            Next
        End If
    End Sub
    Public Sub load_dates()
        Try
            a_From.Items.Clear()
            OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
            Dim Datey As String
            Dim Datey_id As Integer
            For i2 = 0 To MaxRowSV
                Datey = Date_Short_Time(ViewSV("roll_date", i2))
                Datey_id = ViewSV("roll_date_id", i2)
                ComboBuild(a_From, Datey, Datey_id)
            Next
            ' With no dates Process is disabled; otherwise the first date is preselected so a_From
            ' has a selection when Process is clicked.
            If a_From.Items.Count = 0 Then
                MsgBox("This report is unable to be run because no records have been entered", MsgBoxStyle.Information, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                a_From.SelectedIndex = 0
            End If
        Catch ex As Exception
            err("Pre Light Roll Records last entry Load Dates", ex, "", 0)
        End Try
    End Sub

    Private Sub Pre_Flight_Record_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        loaded = -1
    End Sub
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Try
            If loaded = 0 Then Exit Sub
            ' Stores the choice under slot 6, the same slot that Load restores from, so the
            ' project is remembered next time.
            Save_Project_Position(6, Project)
            load_dates()
            attendance_setup()
        Catch ex As Exception
            err("Pre Light Roll last entry Records Project", ex, "", 0)
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lookback.KeyPress
        Numbers_Only(e, 0)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookback.TextChanged
    End Sub

    Private Sub Btn_Tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Tag.Click
        For ctr = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(ctr, True)
        Next
    End Sub

    Private Sub btn_untag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        For ctr = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(ctr, False)
        Next
    End Sub
End Class
