''' <summary>
''' Collects the settings for a look-back attendance analysis and hands them on through shared Pass
''' variables and the Analysis_service array instead of returning them. On load it fills the project
''' list, restores the saved project position, and then fills that project's start dates and
''' attendance services. Changing the project saves its position and refills both lists. Process
''' checks the choices, clamps the look-back count to the dates that exist, writes the ids, dates,
''' count and checked services, sets Pass1 to 0 and closes, while Cancel sets Pass1 to -1.
''' </summary>
Public Class Pre_Flight_LookBack_Analysis
    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1. While it is 0, the project and graph-checkbox
    ''' handlers do nothing, so filling controls during Load neither saves the position nor reloads
    ''' the lists twice. Once it is -1, Load exits at once if the form is loaded again.
    ''' </summary>
    Dim loaded As Integer
#Region "Bottom buttons"
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        If Project.SelectedIndex = -1 Then
            MsgBox("Unable to run the report a project has been chosen", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If a_From.SelectedIndex = -1 Then
            MsgBox("Please select a date to begin the analysis from", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If attendance.CheckedItems.Count = 0 Then
            MsgBox("Before this report can be run you need to select at least one Attendance", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Val(lookback.Text) < 1 Then
            MsgBox("Please enter a look back period greater than zero", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim Desc As String = a_From.SelectedItem.ToString()
        Dim Count As Integer
        Count = Val(lookback.Text)
        ' Clamps the window to the last date. With 10 dates, index 7 and a look-back of 5,
        ' 7+5-1=11 passes 9, so the upper date is item 9 and Count becomes 10-7=3. With index 2
        ' and a look-back of 3, the upper date is item 4.
        If a_From.SelectedIndex + Count - 1 > a_From.Items.Count - 1 Then
            Report_Upper_Date = a_From.Items(a_From.Items.Count - 1).ToString()
            Count = a_From.Items.Count - a_From.SelectedIndex
        Else
            Report_Upper_Date = a_From.Items(a_From.SelectedIndex + Count - 1).ToString()
        End If
        ' A blank date text stops the report before any Pass value or Analysis_service entry is
        ' written.
        If Len(Desc) = 0 Then
            MsgBox("Unable to load report until the appropriate dates are selected", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        CursorBusy()

        Report_lower_Date = Desc
        ' Pass3 and Pass4 both receive the id of the start date.
        Pass3 = CInt(ComboItemD(a_From, a_From.SelectedIndex))
        ' Finds the upper date's id by its index, which is the chosen index plus the clamped
        ' Count less one.
        For X = 0 To a_From.Items.Count - 1
            If X = a_From.SelectedIndex + Count - 1 Then
                Pass7 = CInt(ComboItemD(a_From, X))
                Exit For
            End If
        Next
        Pass4 = CInt(ComboItemD(a_From, a_From.SelectedIndex))
        Pass2 = CInt(ComboItemD(Project, Project.SelectedIndex))
        PassB = Project.SelectedItem.ToString()
        ' Pass5 holds the clamped count, so it can be smaller than the typed look-back.
        Pass5 = Count
        Pass6 = Graph_in.Checked
        'Ensures the array is zeroed
        For i = 1 To 7
            Analysis_service(i) = 0
        Next
        Dim idx As Integer
        For X = 0 To attendance.Items.Count - 1
            If attendance.GetItemChecked(X) Then
                idx = ListItemD(attendance, X)
                Analysis_service(idx) = CInt(-1)
            End If
        Next
        ' Pass1 is 0 after Process and -1 after Cancel.
        Pass1 = 0
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Pass1 = -1
        Me.Close()
    End Sub

#End Region

#Region "Form"
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub Pre_Flight_Record_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If loaded = -1 Then Exit Sub
        Common_Scaling.Change_To_Arial_10_Font(attendance)
        'loads project id
        OpenSV("Qry_Roll_load_project")
        For X = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("Roll_project", X), ViewSV("Roll_project_id", X))
        Next
        ' Slot 6 is the same slot that Project_SelectedIndexChanged saves to. The restored
        ' selection decides which dates and services the next two calls load, because both read
        ' Project.SelectedIndex.
        If Project.Items.Count > 0 Then Retrieve_Project_Position(6, Project)
        load_dates()
        attendance_setup()

    End Sub


    Sub attendance_setup()
        attendance.Items.Clear()
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
        If MaxRowSV > -1 Then
            Dim Roll(10) As String
            Dim Roll_num(10) As Integer
            Roll(0) = ViewSV("service1", 0)
            Roll(1) = ViewSV("service2", 0)
            Roll(2) = ViewSV("service3", 0)
            Roll(3) = ViewSV("service4", 0)
            Roll(4) = ViewSV("service5", 0)
            Roll(5) = ViewSV("service6", 0)
            Roll(6) = ViewSV("service7", 0)
            Roll_num(0) = ViewSV("Location1", 0)
            Roll_num(1) = ViewSV("Location2", 0)
            Roll_num(2) = ViewSV("Location3", 0)
            Roll_num(3) = ViewSV("Location4", 0)
            Roll_num(4) = ViewSV("Location5", 0)
            Roll_num(5) = ViewSV("Location6", 0)
            Roll_num(6) = ViewSV("Location7", 0)
            ' Lists the services in order of their Location value from 1 to 11, then appends those
            ' with Location 0. Services with a blank name are skipped, and so is any Location
            ' outside 0 to 11. For example, service3 at location 1 is listed before service1 at
            ' location 2. Each item's data is its service number y+1.
            For X = 1 To 11
                For y = 0 To 6
                    If Roll_num(y) = X AndAlso Len(Roll(y)) > 0 Then
                        ListBuild(attendance, Roll(y), y + 1)
                    End If
                Next
            Next
            For y = 0 To 6
                If Roll_num(y) = 0 AndAlso Len(Roll(y)) > 0 Then
                    ListBuild(attendance, Roll(y), y + 1)
                End If
            Next
        End If

    End Sub
    Sub load_dates()
        Try
            a_From.Items.Clear()
            OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
            For x = 0 To MaxRowSV
                Dim Date_Desc As String = Date_Short_Time(ViewSV("roll_date", x))
                Dim Date_Id As Integer = ViewSV("roll_date_id", x)
                ComboBuild(a_From, Date_Desc, Date_Id)
            Next
            ' With no dates, Process is disabled, so its checks never run against an empty date
            ' list. Otherwise the first date is preselected.
            If a_From.Items.Count = 0 Then
                MsgBox("This report is unable to be run because no records have been entered", MsgBoxStyle.Information, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                a_From.SelectedIndex = 0
            End If
        Catch ex As Exception
            Dim sErr As String = ""
            err("Pre Light Roll Records last entry Load Dates", ex, sErr, 0)
        End Try
    End Sub
#End Region

#Region "Other"
    Private Sub Pre_Flight_Record_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try
            ' Ignored until the form is shown, because filling and restoring the project list
            ' during Load raises this event.
            If loaded = 0 Then Exit Sub
            Save_Project_Position(6, Project)
            load_dates()
            attendance_setup()
        Catch ex As Exception
            Dim sErr As String = ""
            err("Pre Light Roll last entry Records Project", ex, sErr, 0)
        End Try
    End Sub


    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lookback.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles lookback.TextChanged
    End Sub

    Private Sub btn_Graph_Click(sender As Object, e As EventArgs) Handles btn_Graph.Click
        Weekly_Graph_Setup.ShowDialog()
    End Sub

    Private Sub Graph_in_CheckedChanged(sender As Object, e As EventArgs) Handles Graph_in.CheckedChanged
        ' Changes during Load are ignored, so btn_Graph only follows the checkbox after the form
        ' has been shown.
        If loaded = 0 Then Exit Sub
        If Graph_in.Checked Then
            btn_Graph.Enabled = True
        Else
            btn_Graph.Enabled = False
        End If
    End Sub
    Private Sub attendance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles attendance.SelectedIndexChanged

    End Sub

    Private Sub a_From_SelectedIndexChanged(sender As Object, e As EventArgs) Handles a_From.SelectedIndexChanged
    End Sub

    Private Sub Btn_Tag_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        ' Checks every attendance service, and btn_untag below clears every one. This lets the
        ' user meet the Process rule that at least one service is checked without clicking each
        ' item.
        For x = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(x, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(x, False)
        Next
    End Sub


#End Region
End Class
