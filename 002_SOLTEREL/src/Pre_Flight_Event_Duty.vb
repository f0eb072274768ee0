''' <summary>
''' A dialog for choosing one or more events and then duties within them, which turns the checked
''' items into SQL WHERE-clause fragments for a roster report. On load it fills the event list from
''' a query. Each event check rebuilds two OR-joined event filters and reloads the duty list for the
''' checked events, with every duty checked. Each duty check rebuilds an AND-prefixed duty filter.
''' Process checks that both lists have a selection, then copies the filters into shared output
''' variables, while Cancel sets pass1 to -1.
''' </summary>
Public Class Pre_Flight_Event_Duty
    ''' <summary>
    ''' Set to -1 once the form has been shown, after which the load handler exits at once.
    ''' </summary>
    Dim loaded As Integer
    Dim project_id As String
    Dim project_id2 As String
    Dim Duty_build As String
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

#Region "stuff"
    Private Sub Pre_Flight_Event_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            If loaded = -1 Then Exit Sub
            ' Report 1109 is the only case that shows the team option, and the form is made 26
            ' pixels taller to fit it.
            If Selected_report_To_run = 1109 Then
                Team_check.Visible = True
                Me.Height = 394
            Else
                Team_check.Visible = False
                Me.Height = 368
            End If
            Change_To_Arial_10_Font(Project)
            OpenSV("Qry_roster_load_project")
            For a = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", a), ViewSV("roster_project_id", a))
            Next
        Catch ex As Exception
            Dim crname As String = ""
            err("Pre Flight Event Setup", ex, crname, 0)
        End Try
    End Sub
    Private Sub Pre_Flight_Event_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub
    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Process_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Process.Click
        If Project.CheckedItems.Count = 0 Then
            MsgBox("Please select an Event before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Duty.CheckedItems.Count = 0 Then
            MsgBox("Please choose a Duty before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' When every duty is checked, the duty filter is left off and only the event filter is
        ' output. Otherwise the " AND (...)" duty clause is appended to it.
        If Duty.CheckedItems.Count = Duty.Items.Count Then
            Roster_Output_Project = project_id
        Else
            Roster_Output_Project = project_id & Duty_build
        End If
        Roster_Output_Association_Project = project_id2
        ' CInt of a Boolean gives -1 for checked and 0 for unchecked.
        pass10 = CInt(Team_check.Checked)
        Include_Event_Roster_Report = CInt(Include_Event.Checked)
        Me.Close()
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the item's state changes, so the item at e.Index is read from
    ''' e.NewValue and the rest from GetItemChecked. For example, with items 0 and 2 checked and
    ''' item 1 being checked, the filter becomes " ([roster_project_id]=id0 OR
    ''' [roster_project_id]=id1 OR [roster_project_id]=id2)".
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles Project.ItemCheck

        Try
            project_id = ""
            project_id2 = ""
            Dim aCheck As Integer = 0
            For X = 0 To Project.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        aCheck = aCheck + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(X) = True Then
                        aCheck = aCheck + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                End If
            Next
            If Len(project_id) > 0 Then
                btn_Process.Enabled = True
                ' Drops the trailing " OR ", which is 4 characters.
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" & project_id & ")"
            Else
                btn_Process.Enabled = False
            End If
            ' Builds the same id list against the table-qualified column, for the association
            ' filter.
            For X = 0 To Project.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        aCheck = aCheck + 1
                        project_id2 = project_id2 & "[tbl_roster_project_1.roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(X) = True Then
                        aCheck = aCheck + 1
                        project_id2 = project_id2 & "[tbl_roster_project_1.roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                End If
            Next
            If Len(project_id2) > 0 Then
                project_id2 = Left1(project_id2, Len(project_id2) - 4)
                project_id2 = " (" & project_id2 & ")"
            End If

            ' The duty list is cleared and rebuilt on every event check, so any duty choices made
            ' earlier are lost.
            Duty.Items.Clear()
            If Len(project_id) > 0 Then
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & project_id & ";")
                OpenSV2("tbl_roster_project")
                Dim test As Integer
                Dim test2 As String
                For a = 0 To MaxRowSV
                    test = ViewSV("roster_project_id", a)
                    ' Looks up the duty's event in the event table to get its name for the "event
                    ' \ duty" label. A duty is added only when a matching event row is found.
                    Dim se As Object = LRow2("Roster_project_id =" & test)
                    If se.length > 0 Then
                        test2 = Vrow(se(0)("roster_project"))
                        ListBuild(Duty, test2 & " \ " & Duty_Fix(ViewSV("duty", a)), ViewSV("duty_id", a))
                    End If
                    ' This loop sits inside the row loop, so all duties are re-checked after each
                    ' row. Each SetItemChecked raises Duty_ItemCheck, which rebuilds Duty_build.
                    For X = 0 To Duty.Items.Count - 1
                        Duty.SetItemChecked(X, True)
                    Next
                Next
            End If
            If Duty.Items.Count > 0 Then
                Btn_Tag.Enabled = True
                btn_untag.Enabled = True
            Else
                Btn_Tag.Enabled = False
                btn_untag.Enabled = False
            End If
        Catch ex As Exception
            Dim crname As String = ""
            err("Pre Flight Event Project Select", ex, crname, 0)
        End Try
        
    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Project.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Uses the same NewValue rule as the event handler. When no duty is checked, Duty_build stays
    ''' empty.
    ''' </summary>
    Private Sub Duty_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles Duty.ItemCheck
        Try
            Duty_build = ""
            Dim aCheck As Integer
            For X = 0 To Duty.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        aCheck = aCheck + 1
                        Duty_build = Duty_build & "[Duty_id]=" & ListItemD(Duty, X) & " OR "
                    End If
                Else
                    If Duty.GetItemChecked(X) = True Then
                        aCheck = aCheck + 1
                        Duty_build = Duty_build & "[Duty_id]=" & ListItemD(Duty, X) & " OR "
                    End If
                End If
            Next
            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)
                ' The " AND (" prefix lets this clause be appended straight after the event filter
                ' in btn_Process_Click.
                Duty_build = " AND (" & Duty_build & ")"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Duty_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Duty.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each SetItemChecked here and in Unselect_Click raises Duty_ItemCheck, so Duty_build keeps up
    ''' with the checked duties.
    ''' </summary>
    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        For X = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(X, True)
        Next
    End Sub
    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For X = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(X, False)
        Next
    End Sub
#End Region


End Class
