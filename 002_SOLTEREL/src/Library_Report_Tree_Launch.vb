''' <summary>
''' Creates the ActiveReports section report chosen by the number in Selected_report_To_run and
''' hands it back through a ByRef parameter. Shared state in Table_Switch and alpha_position_memory
''' is reset before the report is created, so each report starts from cleared values.
''' </summary>
Module Library_Report_Tree_Launch
    Public Sub load_Library_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ' ReDim without Preserve makes a new 51-element array, indexes 0 to 50, with every element
        ' at its default value.
        ReDim Table_Switch(50)
        alpha_position_memory = ""
        ' There is no Case Else, so a number outside 1000 to 1026 leaves Report_Viewer2 as the
        ' caller passed it.
        Select Case Selected_report_To_run
            ' The tree built in Build_Library_Report_tree holds keys R1001 to R1026 only, so this
            ' case has no node there.
            Case 1000
                Report_Viewer2 = New Library_B_Personal_Report
            Case 1001
                Report_Viewer2 = New Library_Catalogue_Report
            Case 1002
                Report_Viewer2 = New Library_Assets_Format_1
            Case 1003
                Report_Viewer2 = New Library_Assets_Format_2
            Case 1004
                Report_Viewer2 = New Library_Assets_Format_3
            Case 1005
                Report_Viewer2 = New Library_Assets_Format_4
            Case 1006
                Report_Viewer2 = New Library_Assets_Format_5
            Case 1007
                Report_Viewer2 = New Library_Assets_Format_6
            Case 1008
                Report_Viewer2 = New Library_Loan_Report
            Case 1009
                Report_Viewer2 = New Library_Reserves_Report
            Case 1010
                Report_Viewer2 = New Library_History_Report
            Case 1011
                Report_Viewer2 = New Library_Copy_Reports
            Case 1012
                Report_Viewer2 = New Library_Stats_Assets_Reports
            Case 1013
                Report_Viewer2 = New Library_BarCode_1_Catalogue_Report
            Case 1014
                Report_Viewer2 = New Library_BarCode_2_Report
            Case 1015
                Report_Viewer2 = New Library_BarCode_3_Report
            Case 1016
                Report_Viewer2 = New Library_BarCode_4_Report
            Case 1017
                Report_Viewer2 = New Library_BarCode_5_Report
            Case 1018
                Report_Viewer2 = New Library_BarCode_6_Report
            Case 1019
                Report_Viewer2 = New Library_2_Personal_Report
            Case 1020
                Report_Viewer2 = New Library_Stats_Personal_Reports
            Case 1021
                Report_Viewer2 = New Library_Card_1_Report
            Case 1022
                Report_Viewer2 = New Library_Card_2_Report
            ' 1023 matches the tree node "Library Card 3 - Using Name Tag Labels".
            Case 1023
                Report_Viewer2 = New BarCode_09
            Case 1024
                Report_Viewer2 = New Library_Person_Format_1
            Case 1025
                Report_Viewer2 = New Library_Person_Format_2
            Case 1026
                Report_Viewer2 = New Library_Person_Format_3

        End Select

    End Sub
End Module
