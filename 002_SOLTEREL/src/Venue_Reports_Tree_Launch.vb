Imports GrapeCity.ActiveReports
Module Venue_Reports_Tree_Launch
    '  Create a new report.

    Sub load_Venue_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)

        ' Indices 0 to 50 (51 elements), cleared for every report load.
        Table_Switch = New Integer(50) {}

        alpha_position_memory = ""

        ' Each Case number matches a report node key in the tree, without the "R".
        Select Case Selected_report_To_run

            Case 1301
                Report_Viewer2 = New Venue_Calendar_Brief1_Portrait() 'Load the specific report i

            Case 1302
                Report_Viewer2 = New Venue_Calendar_Brief1_Landscape() 'Load the specific report i

            Case 1303
                Report_Viewer2 = New Venue_Calendar_Full() 'Load the specific report i

            Case 1304
                Report_Viewer2 = New Venue_All_Venue_Brief_Portrait() 'Load the specific report i

            Case 1305
                Report_Viewer2 = New Venue_All_Venue_Brief_Landscape() 'Load the specific report i

            Case 1306
                Report_Viewer2 = New Venue_All_Venue_Full() 'Load the specific report i

            Case 1307
                Report_Viewer2 = New Venue_All_Venue_Fixed_Bookings() 'Load the specific report i

            Case 1308
                Report_Viewer2 = New Venue_All_Venue_Pattern1_Bookings()

            Case 1309
                Report_Viewer2 = New Venue_All_Venue_Expired_Bookings()

            ' Both tree entries open the same Pattern 2 layout.
            Case 1310, 1311
                Report_Viewer2 = New Venue_All_Venue_Pattern2_Bookings()

            Case 1312
                Report_Viewer2 = New Venue_Calendar()


            Case 1313
                Report_Viewer2 = New Venue_Alert_Brief_Portrait() 'Load the specific report i

            Case 1314
                Report_Viewer2 = New Venue_Alert_Brief_Landscape() 'Load the specific report i

            Case 1315
                Report_Viewer2 = New Venue_Calendar_Brief2_Portrait() 'Load the specific report i

            Case 1316
                Report_Viewer2 = New Venue_Calendar_Brief2_Landscape() 'Load the specific report i

            Case 1317
                Report_Viewer2 = New Venue_Calendar_Brief3_Landscape() 'Load the specific report i

        End Select


    End Sub
End Module
