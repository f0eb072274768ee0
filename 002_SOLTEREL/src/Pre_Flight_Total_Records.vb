''' <summary>
''' A modal options form for a roll total-records report. On load it fills the project combo, builds
''' the attendance and absence checklist for the chosen project, and lists that project's roll
''' dates; changing the project rebuilds both lists. Clicking Process checks the inputs and writes
''' the start date, a look-back window clamped to the dates that exist, the project and the checked
''' categories into shared variables, sets pass1 to 0 and closes. Closing through Button1 sets pass1
''' to -1 instead, so the caller can tell a cancel from a run by that value.
''' </summary>
Public Class Pre_Flight_Total_Records
    ''' <summary>
    ''' Stays 0 until the form is first shown, so selection changes made while filling the project
    ''' combo during Load do not trigger a rebuild; Shown sets it to -1.
    ''' </summary>
    Private loaded As Integer

    Private Sub Pre_Flight_Attendance_Percentage_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Call LoadHelpKey(e, Tag)

    End Sub
    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Pre_Flight_Attendance_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            If loaded = -1 Then Exit Sub

            Call Setup_values()
            Call load_dates()


        Catch ex As Exception

            Call err("Attendance Find Pre Flight load", ex, "", 0)

        End Try
    End Sub
    Public Sub Setup_values()
        Dim x As Integer
        Call Change_To_Arial_10_Font(attendance)
        Call OpenSV("Qry_Roll_load_project")

        For x = 0 To MaxRowSV
            Call ComboBuild(Project, ViewSV("Roll_project", x), ViewSV("Roll_project_id", x))
        Next x

        If Project.Items.Count > 0 Then
            ' The same first argument, 6, is passed to Save_Project_Position when the project
            ' changes, so the two calls must keep using the same value.
            Call Retrieve_Project_Position(6, Project)
        End If

        Call attendance_setup()

    End Sub
    ''' <summary>
    ''' Builds the checklist from the first row of the project's setup record. Each list item's data
    ''' is the column index plus one (1 to 11), which Process uses directly as the index into
    ''' Roll_Total_Analysis_Report.
    ''' </summary>
    Public Sub attendance_setup()
        attendance.Items.Clear()

        Call OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

        If MaxRowSV > -1 Then

            Dim y As Integer
            Dim att(10) As String
            Dim loc(10) As Integer

            att(0) = ViewSV("service1", 0)
            att(1) = ViewSV("service2", 0)
            att(2) = ViewSV("service3", 0)
            att(3) = ViewSV("service4", 0)
            att(4) = ViewSV("service5", 0)
            att(5) = ViewSV("service6", 0)
            att(6) = ViewSV("service7", 0)
            att(7) = ViewSV("absent1", 0)
            att(8) = ViewSV("absent2", 0)
            att(9) = ViewSV("absent3", 0)
            att(10) = ViewSV("absent4", 0)
            loc(0) = ViewSV("Location1", 0)
            loc(1) = ViewSV("Location2", 0)
            loc(2) = ViewSV("Location3", 0)
            loc(3) = ViewSV("Location4", 0)
            loc(4) = ViewSV("Location5", 0)
            loc(5) = ViewSV("Location6", 0)
            loc(6) = ViewSV("Location7", 0)
            loc(7) = ViewSV("Location8", 0)
            loc(8) = ViewSV("Location9", 0)
            loc(9) = ViewSV("Location10", 0)
            loc(10) = ViewSV("Location11", 0)

            Dim z As Integer
            Dim x As Integer

            ' Lists labels in order of their location number, from 1 to 11. For example, if loc(7)
            ' is 1, the absent1 label is listed first with data 8. When two columns share a
            ' location number, they are listed in column order. A location value outside 0 to 11
            ' means the label is never listed.
            For z = 1 To 11
                For y = 0 To 10
                    If loc(y) = z Then
                        ' A blank label leaves that column out of the list entirely.
                        If Len(att(y)) > 0 Then
                            Call ListBuild(attendance, att(y), y + 1)
                        End If
                    End If
                Next y
            Next z

            ' Columns with location 0 have no set position, so they are appended after all
            ' positioned items, in column order.
            For x = 0 To 10
                If loc(x) = 0 Then
                    If Len(att(x)) > 0 Then
                        Call ListBuild(attendance, att(x), x + 1)
                    End If
                End If
            Next x
        End If
    End Sub
    Private Sub Pre_Flight_Attendance_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        loaded = -1
        Application.DoEvents()

    End Sub
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try

            ' Ignores the selection changes caused by filling the combo during Load, before Shown
            ' has run.
            If loaded = 0 Then Exit Sub

            Call Save_Project_Position(6, Project)

            Call attendance_setup()

            Call load_dates()

        Catch ex As Exception

            Call err("Attendance Find Pre Project change", ex, "", 0)

        End Try
    End Sub

    Public Sub load_dates()
        Try
            Dim a As Integer
            Dim b As String
            Dim id As Integer

            a_From.Items.Clear()

            Call OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            For a = 0 To MaxRowSV
                b = Date_Short_Time(ViewSV("roll_date", a))
                id = ViewSV("roll_date_id", a)
                Call ComboBuild(a_From, b, id)
            Next a

            ' With no dates, Process stays disabled, so the report cannot be started.
            If a_From.Items.Count = 0 Then
                Call MsgBox("This report is unable to be run because no records have been entered", MsgBoxStyle.Information, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                ' Defaults the start date to the first date in the query's order.
                a_From.SelectedIndex = 0
            End If
        Catch ex As Exception

            Call err("Attendance Find Pre Flight Load Dates", ex, "", 0)

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' -1 tells the caller the form was closed without running the report.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub lookback_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lookback.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub lookback_TextChanged(sender As Object, e As EventArgs) Handles lookback.TextChanged

    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        If Project.SelectedIndex = -1 Then
            Call MsgBox("Unable to run the report until a Roll project has been chosen", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If a_From.SelectedIndex = -1 Then
            Call MsgBox("Please select a date to begin the analysis from", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If attendance.CheckedItems.Count = 0 Then
            Call MsgBox("Before this report can be run you need to select at least one Attendance or Absence", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Val reads only the leading number, so empty or non-numeric text gives 0 and is rejected
        ' here.
        If Val(lookback.Text) < 1 Then
            Call MsgBox("Please enter a look back period greater than zero", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Dim z As Integer
        Dim Lower_Date As String = a_From.SelectedItem.ToString
        Dim lb As Integer = CInt(Val(lookback.Text))

        ' Clamps the window to the last date. For example, with 10 dates, index 7 selected and a
        ' look-back of 5, 7+5-1=11 is past 9, so the upper date is item 9, lb becomes 3 and pass9
        ' is 9. With index 2 and a look-back of 3, the upper date is item 4 instead.
        If a_From.SelectedIndex + lb - 1 > a_From.Items.Count - 1 Then
            Report_Upper_Date = a_From.Items(a_From.Items.Count - 1).ToString
            lb = a_From.Items.Count - a_From.SelectedIndex
            pass9 = a_From.Items.Count - 1
        Else
            Report_Upper_Date = a_From.Items(a_From.SelectedIndex + lb - 1).ToString
            pass9 = a_From.SelectedIndex + lb - 1
        End If

        If Len(Lower_Date) = 0 Then
            Call MsgBox("Unable to load report until the appropriate dates are selected", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Call CursorBusy()

        Report_lower_Date = Lower_Date

        pass3 = ComboItemD(a_From, a_From.SelectedIndex)

        ' Recovers the upper date's id by matching the text of each item. If two dates show the
        ' same text, the first match wins.
        For z = 0 To a_From.Items.Count - 1
            If ComboDesc(a_From, z) = Report_Upper_Date Then
                pass7 = ComboItemD(a_From, z)
                Exit For
            End If
        Next z
        ' pass3 and pass4 both receive the selected start date's id.
        pass4 = ComboItemD(a_From, a_From.SelectedIndex)
        pass2 = ComboItemD(Project, Project.SelectedIndex)

        PassB = Project.SelectedItem.ToString

        pass5 = lb
        pass8 = a_From.SelectedIndex

        Dim b As Integer
        Dim x As Integer

        ' Clears all 11 category flags first, so categories from a previous run do not carry over.
        For x = 1 To 11
            Roll_Total_Analysis_Report(x) = 0
        Next x

        For x = 0 To attendance.Items.Count - 1
            If attendance.GetItemChecked(x) Then
                b = ListItemD(attendance, x)
                ' -1 marks a category as selected. The index b is the value 1 to 11 that was
                ' stored when the list was built.
                Roll_Total_Analysis_Report(b) = -1
            End If
        Next x

        ' 0 tells the caller to run the report with the values set above.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Btn_Tag_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        Dim x As Integer
        For x = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(x, True)
        Next x
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim x As Integer
        For x = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(x, False)
        Next x
    End Sub
End Class
