''' <summary>
''' Picks a venue pre-flight dialog from the selected report code, shows it modally, and returns -1
''' if pass1 is -1 afterward, otherwise 0; pass1, pass5 and Basic_Report_Viewer are zeroed first.
''' </summary>
Module Venue_Pre_Flight_Check

    Public Function Pre_Flight_Venue_Test() As Integer
        Basic_Report_Viewer = 0
        pass1 = 0
        pass5 = 0


        'SPECIAL REPORTS VENUE
        Select Case Selected_report_To_run
            Case 1301, 1302, 1303, 1315, 1316, 1317
                Calendar_Venue_Pre_Flight.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If

            Case 1304, 1305, 1306, 1307, 1308, 1309, 1310, 1311
                All_Venue_Pre_Flight.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If

            Case 1312
                Calendar_Grid_Pre_Flight.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If

            Case 1313, 1314
                ' Only codes 1313 and 1314 open this dialog with pass5 at -1; the other codes
                ' leave it at 0.
                pass5 = -1
                All_Venue_Pre_Flight.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If


        End Select
        ' Report codes not listed above show no dialog and return 0.
        Application.DoEvents()
        Return 0
    End Function

End Module
