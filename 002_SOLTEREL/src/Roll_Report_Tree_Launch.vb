Module Roll_Report_Tree_Launch
    ''' <summary>
    ''' The report of the roll's report number (see Build_Roll_Report_tree). Report_Viewer2 is
    ''' ByRef; any other number leaves it as it was.
    ''' </summary>
    Public Sub load_Roll_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ReDim Table_Switch(50) ' cleared before each report, as the other areas' launchers do; the reports set their own
        Select Case Selected_report_To_run
            Case 801
                Report_Viewer2 = New Roll_Attendance_Record_1_Report
            Case 802
                Report_Viewer2 = New Roll_Attendance_Record_2_Report
            Case 803
                Report_Viewer2 = New Roll_Total_Records
            Case 804
                Report_Viewer2 = New Roll_Last_Attendance_Details_Report
            Case 805
                Report_Viewer2 = New Roll_LookBack_Analysis
        End Select
    End Sub
End Module
