' Builds a roster report with one detail record per team, supplying the rows through
' ActiveReports' unbound FetchData event. ReportStart lays out the report and loads the roster
' rows that match the project filter into the SV result set. Each FetchData call moves a shared
' cursor past the rest of the rows for the team it last printed. It then queries SV2 in turn for
' the team's settings, its out-of-group leader and its members. The cursor and the remembered team
' id reset at end of data.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Chart

Public Class Teams_Order_By_Teams_Report
    Dim position As Integer
    Dim current_id As Integer
    ''' <summary>
    ''' Row cursor into SV. Starting at -1 makes the first increment land on row 0.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Team id of the last record handed to the report. It is zero before the first record and
    ''' again after end of data.
    ''' </summary>
    Dim id_memory As Integer
    ''' <summary>
    ''' gv and sur hold the leader's names for the current record. They are cleared on each pass, so
    ''' a leader who is not found shows blank rather than the previous team's leader.
    ''' </summary>
    Dim gv As String
    Dim sur As String
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        '###################################################################################################
        '██████╗ ███████╗██████╗  ██████╗ ██████╗ ████████╗    ███████╗████████╗ █████╗ ██████╗ ████████╗
        '██╔══██╗██╔════╝██╔══██╗██╔═══██╗██╔══██╗╚══██╔══╝    ██╔════╝╚══██╔══╝██╔══██╗██╔══██╗╚══██╔══╝
        '██████╔╝█████╗  ██████╔╝██║   ██║██████╔╝   ██║       ███████╗   ██║   ███████║██████╔╝   ██║   
        '██╔══██╗██╔══╝  ██╔═══╝ ██║   ██║██╔══██╗   ██║       ╚════██║   ██║   ██╔══██║██╔══██╗   ██║   
        '██║  ██║███████╗██║     ╚██████╔╝██║  ██║   ██║       ███████║   ██║   ██║  ██║██║  ██║   ██║   
        '╚═╝  ╚═╝╚══════╝╚═╝      ╚═════╝ ╚═╝  ╚═╝   ╚═╝       ╚══════╝   ╚═╝   ╚═╝  ╚═╝╚═╝  ╚═╝   ╚═╝   
        '###################################################################################################
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        Setup_Report_Data_Tables()
        '###################################################################################################
        Detail1.KeepTogether = True
        ' The filter text is already a WHERE condition. It is kept in PassB and also spliced
        ' straight into the query.
        Dim Temp As String = Roster_Output_Project
        PassB = Temp
        'Open the Table
        OpenSV("SELECT * FROM [qry_roster_report_output_team] WHERE " & Temp & ";")
    End Sub

    ''' <summary>
    ''' Leaving eArgs.EOF False makes ActiveReports print the detail with the values set here and
    ''' call again. True ends the report.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim check As Integer
        ' Skips rows whose team_id equals the last one printed. For example, with ids 5, 5, 7 in
        ' rows 0-2, call one stops at row 0, call two steps over row 1 and stops at row 2, and
        ' call three passes MaxRowSV and ends.
        Do
            '###########################################################################################################################################
            '███████╗███████╗████████╗██╗   ██╗██████╗     ██████╗  █████╗ ████████╗ █████╗         ███████╗ █████╗ ███╗   ███╗███████╗██╗  ██╗ ██████╗ 
            '██╔════╝██╔════╝╚══██╔══╝██║   ██║██╔══██╗    ██╔══██╗██╔══██╗╚══██╔══╝██╔══██╗        ██╔════╝██╔══██╗████╗ ████║██╔════╝██║  ██║██╔═══██╗
            '███████╗█████╗     ██║   ██║   ██║██████╔╝    ██║  ██║███████║   ██║   ███████║        █████╗  ███████║██╔████╔██║███████╗███████║██║   ██║
            '╚════██║██╔══╝     ██║   ██║   ██║██╔═══╝     ██║  ██║██╔══██║   ██║   ██╔══██║        ██╔══╝  ██╔══██║██║╚██╔╝██║╚════██║██╔══██║██║   ██║
            '███████║███████╗   ██║   ╚██████╔╝██║         ██████╔╝██║  ██║   ██║   ██║  ██║███████╗██║     ██║  ██║██║ ╚═╝ ██║███████║██║  ██║╚██████╔╝
            '╚══════╝╚══════╝   ╚═╝    ╚═════╝ ╚═╝         ╚═════╝ ╚═╝  ╚═╝   ╚═╝   ╚═╝  ╚═╝╚══════╝╚═╝     ╚═╝  ╚═╝╚═╝     ╚═╝╚══════╝╚═╝  ╚═╝ ╚═════╝ 
            '###########################################################################################################################################
            pos += 1
            If pos > MaxRowSV Then
                eArgs.EOF = True
                ' Resetting the cursor and the remembered id returns the report to its start state
                ' for a later run.
                pos = -1
                id_memory = 0
                Exit Sub
            End If
            eArgs.EOF = False
            ' Clearing the fields on each pass stops text from the previous team carrying into
            ' this record.
            team_details.Text = ""
            Group_List.Text = ""
            Group_Active.Text = ""
            info_text.Text = ""
            gv = ""
            sur = ""
            check = ViewSV("team_id", pos)

        Loop While id_memory = check
        ' Remembering this team lets the next call recognise its remaining rows and skip them.
        id_memory = check
        '###########################################################################################################################################
        If Include_Event_Roster_Report = -1 Then
            ' -1 is the Visual Basic True value. In that mode the roster project name leads the
            ' heading; otherwise the heading shows only duty and team.
            Group_Active.Text = ViewSV("roster_project", pos) & " \ " & Duty_Fix(ViewSV("duty", pos)) & " \ " & ViewSV("Team", pos)
        Else
            Group_Active.Text = Duty_Fix(ViewSV("duty", pos)) & " \ " & ViewSV("Team", pos)
        End If

        '###########################################################################################################################################
        If pass10 = -1 Then
            ' A zero frequency or maximum is left out. Trim drops the leading spaces when no
            ' frequency comes first, so freq 0 and Max 3 give "Max Amount in Auto build = 3".
            Dim detail_settings As String = ""
            Dim freq As Integer = ViewSV("team_priority_frequency", pos)
            If freq > 0 Then
                detail_settings = "Frequency in Auto Build = " & freq
            End If
            Dim Max As Integer = ViewSV("team_max", pos)
            If Max > 0 Then
                detail_settings = detail_settings & "          Max Amount in Auto build = " & Max
            End If
            If Len(detail_settings) > 0 Then
                detail_settings = Trim(detail_settings)
                team_details.Text = detail_settings
            End If
        End If
        '###########################################################################################################################################
        OpenSV2("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & check & ";")
        '###########################################################################################################################################
        '###########################################################################################################################################
        Dim team_leader_out_of_group As Integer = ViewSV2("team_leader_out_of_group", 0)
        Dim info As String
        Dim info2 As String
        Dim phone_text As String
        If team_leader_out_of_group > 0 Then
            OpenSV2("SELECT * FROM [qry_roster_team_leader_setup] WHERE [person_id] = " & team_leader_out_of_group & ";")
            ' MaxRowSV2 is the last row index, so -1 means no person was found and the names stay
            ' blank.
            If MaxRowSV2 > -1 Then
                gv = ViewSV2("Name", 0)
                sur = ViewSV2("surname", 0)
            End If
            ' The leader part is appended to the heading as "  (Leader : Given Surname
            ' Ph.number)". Chr(160), a non-breaking space, keeps the two names together.
            OpenSV2("SELECT * FROM [qry_roster_team_report] WHERE [Team_id]=" & check & ";")
            info = ViewSV2("info", 0)
            info2 = "  (Leader : " & gv & Chr(160) & sur
            phone_text = ViewSV2("team_leader_phone", 0)
            If Len(phone_text) > 0 Then
                info2 = info2 & " Ph." & phone_text
            End If
            Group_Active.Text = Group_Active.Text & info2 & ")"
            info_text.Text = info
        End If
        '###########################################################################################################################################
        '###########################################################################################################################################
        OpenSV2("SELECT * FROM [qry_roster_report_team_load] WHERE [team_id] = " & check & ";")
        ' An empty member result gives MaxRowSV2 = -1, so the loop does not run.
        For Temp2 = 0 To MaxRowSV2
            ' When any format filter is on, a member is kept only if their person_id appears in
            ' column 3 of Master_Table. A linear scan sets temp3 to -1 on a match; unmatched
            ' members are skipped.
            If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                Dim temp_id As Integer = ViewSV2("person_id", Temp2)
                Dim temp3 As Integer = 0
                For Temp = 0 To Master_Table.Rows.Count - 1
                    If temp_id = Master_Table.Rows(Temp)(3) Then
                        temp3 = -1
                        Exit For
                    End If
                Next
                If temp3 = 0 Then Continue For
            End If
            '###########################################################################################################################################
            If ViewSV2("team_leader", Temp2) = -1 Then
                ' A member flagged as leader adds a second leader part in the same form. The info
                ' text then comes from this later source.
                gv = ViewSV2("Name", Temp2)
                sur = ViewSV2("surname", Temp2)
                info = ViewSV2("info", Temp2)
                info2 = "  (Leader : " & gv & Chr(160) & sur
                phone_text = ViewSV2("team_leader_phone", Temp2)
                If Len(phone_text) > 0 Then
                    info2 = info2 & " Ph." & phone_text
                End If
                Group_Active.Text = Group_Active.Text & info2 & ")"
                info_text.Text = info
            Else
                ' Other members are appended to the list as given name and surname joined by a
                ' non-breaking space, each followed by ", ".
                Group_List.Text = Group_List.Text & Given_Name("QRY_1", Temp2, Dtset_S_V2) & Chr(160) & Roster_Surname3(Temp2) & ", "
            End If
        Next
        '###########################################################################################################################################
        '###########################################################################################################################################
    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Writes the page number into the footer each time a page footer is formatted.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills in the title, logo and header line just before the report header prints.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub
End Class
