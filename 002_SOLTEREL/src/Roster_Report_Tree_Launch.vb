Module Roster_Report_Tree_Launch
    ''' <summary>
    ''' ByRef lets the caller receive the newly created report. An unmatched value leaves the passed
    ''' reference unchanged.
    ''' </summary>
    Public Sub load_Roster_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ' Each load starts with a fresh 51-element array (indices 0 to 50), all zero.
        Table_Switch = New Integer(50) {}
        alpha_position_memory = ""
        Select Case Selected_report_To_run
            Case 1100
                Report_Viewer2 = New Roster_Auto_Build_Report
            Case 1101 'Church Roster Report
                ' Only the two roster reports set this flag, and this routine never sets it back
                ' to False.
                Roster_Print_Active = True
                Report_Viewer2 = New Roster_Report
            Case 1102 'Personal Roster Report
                Roster_Print_Active = True
                Report_Viewer2 = New Roster_X_Personal_Report_Master
            Case 1103 'People on Duty
                Report_Viewer2 = New Involvment_On_Duty_Report
            Case 1104 'People NOT on Duty
                Report_Viewer2 = New Involvment_NOT_On_Duty_Report
            Case 1105 'Roster involvent stats
                Report_Viewer2 = New Involvment_Stats_Report
            Case 1106 'Duty Ordered by Person
                Report_Viewer2 = New Duty_Order_By_Person_Report
            Case 1107 'Duty Ordered By Duty
                Report_Viewer2 = New Duty_Order_By_Duty_Report
            Case 1108 'Teams Ordered by Person
                Report_Viewer2 = New Teams_Order_By_Person_Report
            Case 1109 'Teams Ordered By Team
                Report_Viewer2 = New Teams_Order_By_Teams_Report
            Case 1110 'Absenses 
                Report_Viewer2 = New Absence_Report
            Case 1111
                Report_Viewer2 = New Association_Report
            Case 1112 'Duty Ordered by Person with contact details
                Report_Viewer2 = New Duty_Order_By_Person_Report_With_Details
            Case 1113 'Teams Ordered by Person with contact details
                Report_Viewer2 = New Teams_Order_By_Person_Report_with_details
        End Select
    End Sub
End Module
