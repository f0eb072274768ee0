''' <summary>
''' Lets the user tick one or more roster events and the duties under them, pick a date range, and
''' then hands those choices to Roster_Clearance_Progress through shared variables so it can clear
''' the matching duties.
''' </summary>
Public Class Roster_Clearance
    ''' <summary>
    ''' Stays 0 until the Shown handler sets it to -1. A later Load on the same instance then
    ''' returns early instead of adding every project to Project_output a second time.
    ''' </summary>
    Dim loaded As Integer

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Roster_Auto_Build_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the controls are created and Scale_Mode_Rescale_Set runs
        ' after, so this order around InitializeComponent has to stay as it is.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    '------------------------------------------------------------------------------LOAD------------------------------------------------------------------------------------------

    Private Sub Roster_Auto_Build_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim vbstest As String
        Try
            If loaded = -1 Then
                Exit Sub
            End If
            LoadHelp(Me)
            Change_To_Arial_10_Font(Project_output)
            Change_To_Arial_10_Font(Order)
            OpenSV("Qry_roster_load_project")
            ' MaxRowSV is treated as the last row index, inclusive. Each project is added with its
            ' id as item data, which ListItemD reads back later.
            For loop1 As Integer = 0 To MaxRowSV
                ListBuild(Project_output, ViewSV("roster_project", loop1), ViewSV("roster_project_id", loop1))
            Next
            ' That form's Load and Shown handlers run here, without showing it.
            Roster_Auto_Build_Options.Roster_Auto_Build_Options_Load(Me, Dummy)
            Roster_Auto_Build_Options.Roster_Auto_Build_Options_Shown(Me, Dummy)
        Catch ex As Exception
            vbstest = ""
            err("Roster Auto Build Load", ex, vbstest, 0)
        End Try
    End Sub

    '------------------------------------------------------------------------------CLEAR------------------------------------------------------------------------------------------

    Private Sub btn_Remove_Click(sender As Object, e As EventArgs) Handles btn_Build.Click
        Try
            Dim rval As String = ""
            Dim val As String = ""
            Dim j As Integer
            Dim loop1 As Integer
            Dim order_check As Integer
            Dim duty_check As Integer

            '----------------
            'Checks
            '----------------
            For loop1 = 0 To Order.Items.Count - 1
                ' order_check is set to -1 at the first ticked duty. If no duty is ticked it stays
                ' 0 and the clear stops below.
                If Order.GetItemChecked(loop1) Then
                    order_check = -1
                    Exit For
                End If
            Next
            If order_check = 0 Then
                MsgBox("Please select a duty to clear first", vbInformation, Pc)
                Exit Sub
            End If
            ' start and finish are always filled together from the same date list, so testing
            ' start alone covers both being empty.
            If start.Items.Count = 0 Then
                MsgBox("Unable to clear any duties as no dates exist for this Event yet.", vbInformation, Pc)
                Exit Sub
            End If
            If start.SelectedIndex = -1 Then
                MsgBox("Please select a start date to clear the roster from", vbInformation, Pc)
                Exit Sub
            End If
            If finish.SelectedIndex = -1 Then
                MsgBox("Please select a finish date to clear the roster from", vbInformation, Pc)
                Exit Sub
            End If

            '-------------------------------SET VARIABLES---------------------------------------------

            'PROJECT 
            roster_build_project = ""
            roster_build_duty = ""

            'SELECTED PROJECT
            For loop1 = 0 To Project_output.Items.Count - 1
                If Project_output.GetItemChecked(loop1) Then
                    If j = 0 Then
                        j = 1
                        ' Builds an OR filter from the ticked events, e.g. ids 4 and 9 give
                        ' "[Roster_project_id]=4 OR [Roster_project_id]=9". j records whether the
                        ' first term has been written yet.
                        roster_build_project = "[Roster_project_id]=" & ListItemD(Project_output, loop1)
                    Else
                        roster_build_project = roster_build_project & " OR [Roster_project_id]=" & ListItemD(Project_output, loop1)
                    End If
                End If
            Next

            'SELECTED DUTY
            For loop1 = 0 To Order.Items.Count - 1
                If Order.GetItemChecked(loop1) Then
                    If duty_check = 0 Then
                        duty_check = 1
                        ' Same pattern for duty ids. At least one duty is ticked by now, so
                        ' roster_build_duty is never left empty.
                        roster_build_duty = "[Duty_id]=" & ListItemD(Order, loop1)
                    Else
                        roster_build_duty = roster_build_duty & " OR [Duty_id]=" & ListItemD(Order, loop1)
                    End If
                End If
            Next

            'OTHERS
            rval = ListDesc(start, -1)
            val = ListDesc(finish, -1)
            ' The date text from start and finish goes through Correct_Date_Order before being
            ' handed on as PassA and PassB.
            Correct_Date_Order(rval, val)

            PassA = rval
            PassB = val

            '----------------

            pass1 = -1 'used so that it can clear
            ' The progress dialog is modal, and roster_build_project, roster_build_duty, PassA,
            ' PassB and pass1 are all set before it opens, so it reads them while it runs.
            Roster_Clearance_Progress.ShowDialog(Me)

        Catch ex As Exception
            Dim result As String = ""
            err("Roster Clearance - Clear Button", ex, result, 0)
        End Try
    End Sub

    '------------------------------------------------------------------------------PROJECT OUTPUT AFTER CLICK------------------------------------------------------------------------------------------

    Private Sub Project_output_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project_output.ItemCheck
        Try
            Dim loop1 As Integer
            Dim j As Integer
            Dim rval As String
            Dim value As Integer
            Dim project_id As Integer
            Dim rows As Object
            Dim val As String
            Dim val3 As String

            '-----------------------------------------------------GET EVENT -----------------------------------------------------
            start.Items.Clear()
            finish.Items.Clear()
            Order.Items.Clear()

            rval = ""
            j = 0 'counts selected events
            For loop1 = 0 To Project_output.Items.Count - 1
                ' ItemCheck fires before the item's state changes. For e.Index the new state
                ' therefore comes from e.NewValue, while every other item is read with
                ' GetItemChecked.
                If loop1 = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        j = j + 1
                        rval = rval & "[roster_project_id]=" & ListItemD(Project_output, loop1) & " OR "
                    End If
                Else
                    If Project_output.GetItemChecked(loop1) Then
                        j = j + 1
                        rval = rval & "[roster_project_id]=" & ListItemD(Project_output, loop1) & " OR "
                    End If
                End If
            Next
            If j > 1 Then
                ' value is -1 when more than one event is checked. Each duty is then prefixed with
                ' its event name so duties with the same name can be told apart.
                value = -1
            Else
                value = 0
            End If

            If Len(rval) > 0 Then
                ' Len - 4 is the length of the trailing " OR ". For example "[roster_project_id]=3
                ' OR [roster_project_id]=8 OR " becomes " ([roster_project_id]=3 OR
                ' [roster_project_id]=8)".
                rval = Left1(rval, Len(rval) - 4)
                rval = " (" & rval & ")"
            End If

            '-------------------------------------------------GET DUTIES AND USE AS CHECKBOX TO CLEAR ONE DUTY FROM PEOPLE ROLES AT ALL DATES-------------------------------------------------------------------

            If Len(rval) > 0 Then
                '-------------DUTIES-------------
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & rval & ";")
                OpenSV2("tbl_roster_project")
                For loop1 = 0 To MaxRowSV
                    If value = -1 Then
                        project_id = ViewSV("roster_project_id", loop1)
                        ' The duty's roster_project_id is looked up in tbl_roster_project, opened
                        ' by OpenSV2. A duty with no matching event row is left out of Order.
                        rows = LRow2("Roster_project_id =" & project_id)
                        If rows.length > 0 Then
                            val = Vrow(rows(0)("roster_project"))
                            ListBuild(Order, val & " / " & Duty_Fix(ViewSV("duty", loop1)), ViewSV("duty_id", loop1))
                        End If
                    Else
                        ListBuild(Order, Duty_Fix(ViewSV("duty", loop1)), ViewSV("duty_id", loop1))
                    End If
                Next

                '-------------DATES-------------
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & rval & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For loop1 = 0 To MaxRowSV
                    val3 = Date_Short_Time(ViewSV("Date1", loop1))
                    ' Empty formatted dates are skipped in both lists together, so start and
                    ' finish keep the same items at the same indexes.
                    If Len(val3) > 0 Then
                        start.Items.Add(val3)
                        finish.Items.Add(val3)
                    End If
                Next
                If Order.Items.Count > 0 Then
                    Panel1.Enabled = True
                    Button1.Enabled = True
                    Button2.Enabled = True
                    If start.Items.Count > 0 Then
                        ' Index 0 is the newest date, so both boxes default to it, giving a
                        ' one-date range until the user changes either box.
                        start.SelectedIndex = 0
                        finish.SelectedIndex = 0
                        Panel2.Enabled = True
                        btn_Build.Enabled = True
                    Else
                        ' Duties exist but there are no dates, so duties can still be ticked while
                        ' the date panel and clear button stay disabled.
                        Panel2.Enabled = False
                        btn_Build.Enabled = False
                    End If
                Else
                    Button1.Enabled = False
                    Button2.Enabled = False
                    Panel1.Enabled = False
                    Panel2.Enabled = False
                    btn_Build.Enabled = False
                End If


            Else
                ' Reached when no event is checked, which happens after the last tick is removed.
                Button1.Enabled = False
                Button2.Enabled = False
                Panel1.Enabled = False
                Panel2.Enabled = False
                btn_Build.Enabled = False
            End If

        Catch ex As Exception
            Dim val1 As String = ""
            err("Roster Clearance - Load Dates In", ex, val1, 0)
        End Try
    End Sub


    Private Sub Project_output_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project_output.SelectedIndexChanged
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Roster_Auto_Build_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Marks the form as shown so a repeat Load exits early.
            loaded = -1

            ' pass1 holds the index of the event to preselect and is set before the form opens.
            ' Ticking it raises ItemCheck, which fills duties and dates. Any exception in this
            ' handler is ignored with no message.
            Project_output.SelectedIndex = pass1 'Set First Option
            Project_output.SetItemChecked(Project_output.SelectedIndex, True)

            ' pass1 is shared; it is reset to 0 here and set to -1 by the clear button before the
            ' progress dialog opens.
            pass1 = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For loop1 = 0 To Order.Items.Count - 1
            ' Ticks every duty. Button1 below unticks them all. Neither button touches the events
            ' or the dates.
            Order.SetItemChecked(loop1, True)
        Next
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        For loop1 = 0 To Order.Items.Count - 1
            Order.SetItemChecked(loop1, False)
        Next
    End Sub
End Class
