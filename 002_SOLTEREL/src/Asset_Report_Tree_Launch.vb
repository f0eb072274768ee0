' Turns the shared number Selected_report_To_run into a new asset report object and returns it
' through the caller's ByRef viewer argument. Before choosing, it resets the shared Table_Switch
' array and alpha_position_memory, so every call starts from cleared state whether or not a report
' is picked.
Imports GrapeCity.ActiveReports

Module Asset_Report_Tree_Launch

    ''' <summary>
    ''' Selected_report_To_run must be set before the call, because it is the only input used to
    ''' choose the report.
    ''' </summary>
    Public Sub load_Asset_Report(ByRef Report_Viewer2 As SectionReport)

        ' Table_Switch is recreated with 51 cleared slots (0 to 50) before each report.
        ReDim Table_Switch(50)
        ' This is cleared on every call, including calls where no case matches.
        alpha_position_memory = ""


        ' Values match the digits of the "R14xx" tree keys. Any other value leaves the caller's
        ' Report_Viewer2 as it was, since it is passed ByRef.
        Select Case Selected_report_To_run

            ' For example, 1401 yields a new Assets_full_Report, and 1406 a new
            ' Assets_Notes_Report.
            Case 1401
                Report_Viewer2 = New Assets_full_Report
            Case 1402
                Report_Viewer2 = New Assets_3_Column_Portrait
            Case 1403
                Report_Viewer2 = New Assets_4_Column_Portrait
            Case 1404
                Report_Viewer2 = New Assets_4_Column_Landscape
            Case 1405
                Report_Viewer2 = New Assets_5_Column_Landscape
            Case 1406
                Report_Viewer2 = New Assets_Notes_Report
            Case 1407
                Report_Viewer2 = New Assets_Check_1_Report
            Case 1408
                Report_Viewer2 = New Assets_Check_2_Report
            Case 1409
                Report_Viewer2 = New Assets_Check_3_Report
            Case 1410
                Report_Viewer2 = New Assets_Check_4_Report
            Case 1411
                Report_Viewer2 = New Asset_Analysis_Category
            Case 1412
                Report_Viewer2 = New Asset_Analysis_Status
            Case 1413
                Report_Viewer2 = New Asset_Analysis_Location
            Case 1414
                Report_Viewer2 = New Assets_Compliance_Report
            Case 1415
                Report_Viewer2 = New Assets_value_Report
            Case 1416
                Report_Viewer2 = New Asset_Labell
            Case 1417
                Report_Viewer2 = New Assets_Stocktake_Report
            Case 1418
                ' There is no Case Else, so 1419 or 0 leaves the viewer argument unassigned here.
                Report_Viewer2 = New Assets_Image_Report


        End Select


    End Sub

End Module
