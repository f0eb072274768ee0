''' <summary>
''' A form that shows the stored properties of a roster duty. Loading fills the Project list, and
''' choosing a project refills the Duty list with that project's duties. Choosing a duty reads its
''' row and shows the people and team maximums and a text description of its repeat pattern. Every
''' handler reads through DB_Family_View_Single and MaxRowSV, so each query replaces the rows the
''' previous one left. When the form is shown, it can preselect a project and then a duty, and that
''' order relies on the project handler filling the Duty list first.
''' </summary>
Public Class Roster_Duty_Properties
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Roster_Duty_Properties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Roster_Duty_Properties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DB_Family_View_Single.OpenSV("Qry_roster_load_project")
        ' The loop runs from row 0 to MaxRowSV, so when MaxRowSV is -1 nothing is added.
        For i As Integer = 0 To (MaxRowSV)
            CommonClass.ListBuild(Project, DB_Family_View_Single.ViewSV("roster_project", i), DB_Family_View_Single.ViewSV("roster_project_id", i))
        Next
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If Project.SelectedIndex = -1 Then Exit Sub
        Dim Tstr As String
        ' Clearing first keeps duties from the previously chosen project out of the list and drops
        ' any old duty selection.
        Duty.Items.Clear()
        ' The filter uses the value ListItemD returns for the selected project entry, which is the
        ' same kind of value ListBuild was given as the project id at load.
        Dim Tstr1 As String = "[roster_project_id]=" & CommonClass.ListItemD(Project, Project.SelectedIndex)
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_display_duty] WHERE " & Tstr1 & ";")
        For i As Integer = 0 To (MaxRowSV)
            Tstr = Roster_Module.Duty_Fix(DB_Family_View_Single.ViewSV("master_duty", i))
            Dim JobId As Integer = DB_Family_View_Single.ViewSV("duty_id", i)
            CommonClass.ListBuild(Duty, Tstr, JobId)
        Next
    End Sub

    Private Sub Duty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Duty.SelectedIndexChanged
        If Duty.SelectedIndex = -1 Then Exit Sub
        Dim Pattern_Str As String = ""
        Dim Tstr1 As String
        Tstr1 = "SELECT * FROM [tbl_Roster_duty] WHERE [Duty_Id]=" & CommonClass.ListItemD(Duty) & ";"
        DB_Family_View_Single.OpenSV(Tstr1)

        ' When no duty row matches, the fields are reset to empty or zero and Panel1 is disabled
        ' instead.
        If MaxRowSV > -1 Then
            People_M.Text = DB_Family_View_Single.ViewSV("max_people")
            Team_M.Text = DB_Family_View_Single.ViewSV("max_team")
            Panel1.Enabled = True
            ' A pattern_pos of 0 means listed dates, 1 means a weekly interval and 2 means set
            ' weekdays of the month; any other value leaves the pattern text empty.
            Select Case CInt(DB_Family_View_Single.ViewSV("pattern_pos"))
                Case 0
                    Pattern_Str = "Every Date Entered"
                Case 1
                    ' The stored frequency is shown plus one, so a stored 1 reads "Every 2 weeks".
                    Pattern_Str = "Every " & DB_Family_View_Single.ViewSV("frequency") + 1 & " weeks" & Carriage_R & "Starting From " & Date_Short_Time(DB_Family_View_Single.ViewSV("frequency_start"))
                Case 2
                    Pattern_Str = "Regular Pattern of the" & Carriage_R
                    ' Each of the flags one to five that equals 1 adds its ordinal, so one and
                    ' three set give " 1st  3rd ".
                    If DB_Family_View_Single.ViewSV("one") = 1 Then Pattern_Str += " 1st "
                    If DB_Family_View_Single.ViewSV("two") = 1 Then Pattern_Str += " 2nd "
                    If DB_Family_View_Single.ViewSV("three") = 1 Then Pattern_Str += " 3rd "
                    If DB_Family_View_Single.ViewSV("four") = 1 Then Pattern_Str += " 4th "
                    If DB_Family_View_Single.ViewSV("five") = 1 Then Pattern_Str += " 5th "
                    Pattern_Str += Carriage_R
                    ' p_day values 1 to 7 map Sunday to Saturday, and other values add no day
                    ' name.
                    Select Case DB_Family_View_Single.ViewSV("p_day")
                        Case 1
                            Pattern_Str += "Sunday of Every month"
                        Case 2
                            Pattern_Str += "Monday of Every month"
                        Case 3
                            Pattern_Str += "Tuesday of Every month"
                        Case 4
                            Pattern_Str += "Wednesday of Every month"
                        Case 5
                            Pattern_Str += "Thursday of Every month"
                        Case 6
                            Pattern_Str += "Friday of Every month"
                        Case 7
                            Pattern_Str += "Saturday of Every month"
                    End Select
            End Select
            Pattern.Text = Pattern_Str
        Else
            Pattern.Text = ""
            People_M.Text = 0
            Team_M.Text = 0
            Panel1.Enabled = False
        End If
    End Sub


    Private Sub Roster_Duty_Properties_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Project is set before Duty because its change handler refills the Duty list, and
            ' pass3 is used as an index into that refilled list.
            If pass1 = -1 Then
                Project.SelectedIndex = pass2
                Duty.SelectedIndex = pass3
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
