Module Roll_Pre_Flight_Check
    ''' <summary>
    ''' Opens the options of the chosen roll report (pass2 1 or 2 tells Pre_Flight_Attendance_Record
    ''' a single date from a period). -1 when the options were cancelled, which stops the run.
    ''' </summary>
    Public Function Pre_Flight_Roll_Test() As Integer
        Basic_Report_Viewer = 0
        pass1 = 0
        Select Case Selected_report_To_run
            Case 801, 802
                pass2 = Selected_report_To_run - 800
                Pre_Flight_Attendance_Record.ShowDialog()
            Case 803
                Pre_Flight_Total_Records.ShowDialog()
            Case 804
                Pre_Flight_Record_Last_Attendance.ShowDialog()
            Case 805
                Pre_Flight_LookBack_Analysis.ShowDialog()
        End Select
        If pass1 = -1 Then Return -1
        Return 0
    End Function
End Module
