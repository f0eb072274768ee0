Module Visitation_Pre_Flight_Check
    ''' <summary>
    ''' Opens the options of the chosen visitation report: the teams to include
    ''' (Pre_Flight_Team_Members; pass3 = -1 offers a page a team, which report 402 keeps). The
    ''' visitation options cancel with pass14 = -1, and then -1 stops the run.
    ''' </summary>
    Public Function Visitation_Pre_Flight_Test() As Integer
        Basic_Report_Viewer = 0
        pass14 = 0
        Select Case Selected_report_To_run
            Case 401, 402
                pass3 = If(Selected_report_To_run = 402, -1, 0)
                pass4 = 0
                Pre_Flight_Team_Members.ShowDialog()
        End Select
        If pass14 = -1 Then Return -1
        Return 0
    End Function
End Module
