''' <summary>
''' Creates the report object picked by the shared Selected_report_To_run number and returns it
''' through the ByRef argument, after resetting Table_Switch and alpha_position_memory; a number
''' outside 700 to 708 leaves the argument unchanged.
''' </summary>
Module Weekly_Report_Tree_Launch
    Public Sub load_Weekly_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ' ReDim without Preserve drops the old contents and leaves 51 empty slots, 0 to 50.
        ReDim Table_Switch(50)
        alpha_position_memory = ""
        Select Case Selected_report_To_run
            Case 700
                Report_Viewer2 = New Weekly_Monthly_Total_Analysis
            Case 701
                Report_Viewer2 = New Weekly_Monthly_Average_Analysis
            Case 702
                Report_Viewer2 = New Weekly_Monthly_Variance_Analysis
            Case 703
                Report_Viewer2 = New Weekly_Yearly_Total_Analysis
            Case 704
                Report_Viewer2 = New Weekly_Yearly_Average_Analysis
            Case 705
                Report_Viewer2 = New Weekly_Yearly_Variance_Analysis
            Case 706
                Report_Viewer2 = New Weekly_Analysis_Report
            Case 707
                ' Raw data has two layouts, picked by whether pass3 is below 7.
                If pass3 < 7 Then
                    Report_Viewer2 = New Weekly_Raw_Data_Report1
                Else
                    Report_Viewer2 = New Weekly_Raw_Data_Report2
                End If
            Case 708
                Report_Viewer2 = New Weekly_Date_Record_Report
        End Select
    End Sub
End Module
