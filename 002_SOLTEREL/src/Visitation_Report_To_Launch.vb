Module Visitation_Report_To_Launch
    ''' <summary>
    ''' The report of the visitation report number (see Build_Visitation_Report_tree).
    ''' Report_Viewer2 is ByRef; any other number leaves it as it was.
    ''' </summary>
    Public Sub load_Visitation_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ReDim Table_Switch(50) ' cleared before each report, as the other areas' launchers do; the reports set their own
        Select Case Selected_report_To_run
            Case 401
                Report_Viewer2 = New Team_Members_With_Personal
            Case 402
                Report_Viewer2 = New Team_Members_With_Personal2
        End Select
    End Sub
End Module
