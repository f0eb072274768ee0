' Creates the report object for the report number in Selected_report_To_run and hands it back
' through Report_Viewer2. The column report picks one of ten layouts from the design list position
' read by Retrieve_CarePlus_Column_ID. For 902, 903, an unmatched number, or a design index
' outside 0 to 9, Report_Viewer2 keeps whatever the caller passed in.
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Printing

Imports GrapeCity.ActiveReports
Imports Custom_Report


Module ChildSafe_Report_To_Launch

    Public Sub load_CarePlus_Report(ByRef Report_Viewer2 As SectionReport)
        Dim Best_Interest_ID As Integer
        ' Shared state is reset on each call: ReDim without Preserve gives a fresh 51-element
        ' Table_Switch (indexes 0 to 50), and the alpha position memory is emptied.
        ReDim Table_Switch(50)
        alpha_position_memory = ""
        Select Case Selected_report_To_run
            Case 900
                Report_Viewer2 = New A_Master_ChildSafe_Build_Report

            Case 901
                Call Retrieve_CarePlus_Column_ID(Best_Interest_ID)
                ' List position n selects the layout numbered n+1; for example, index 3 gives
                ' ChildSafe_Column4_Report.
                Select Case Best_Interest_ID
                    Case 0
                        Report_Viewer2 = New ChildSafe_Column1_Report
                    Case 1
                        Report_Viewer2 = New ChildSafe_Column2_Report
                    Case 2
                        Report_Viewer2 = New ChildSafe_Column3_Report
                    Case 3
                        Report_Viewer2 = New ChildSafe_Column4_Report
                    Case 4
                        Report_Viewer2 = New ChildSafe_Column5_Report
                    Case 5
                        Report_Viewer2 = New ChildSafe_Column6_Report
                    Case 6
                        Report_Viewer2 = New ChildSafe_Column7_Report
                    Case 7
                        Report_Viewer2 = New ChildSafe_Column8_Report
                    Case 8
                        Report_Viewer2 = New ChildSafe_Column9_Report
                    Case 9
                        Report_Viewer2 = New ChildSafe_Column10_Report
                End Select


            Case 904
                Report_Viewer2 = New ChildSafe_Analysis_Report
            Case 905
                Report_Viewer2 = New ChildSafe_Build_Expired_Report
            Case 902
            Case 903

        End Select



    End Sub

End Module
