''' <summary>
''' Creates the report object for the chosen finance report and hands it back through the ByRef
''' Report_Viewer2. Table_Switch is first re-dimensioned to 51 cleared slots and
''' alpha_position_memory is emptied. Custom receipt type 6 takes precedence over
''' Selected_report_To_run. Numbers 600 to 608 each map to one report class, and any other number
''' leaves Report_Viewer2 as it was.
''' </summary>
Module finance_Report_Tree_Launch
    Public Sub load_Finance_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)
        ReDim Table_Switch(50)
        alpha_position_memory = ""   'PC311 clear last alpha memory 
        If Custom_Report_type = 6 Then
            'custom receipt ITK103
            Report_Viewer2 = (New Custom_Report_Builder)
            Exit Sub
        End If

        Select Case Selected_report_To_run

            Case 600
                Report_Viewer2 = (New Finance_Individual_Analysis)
            Case 601
                Report_Viewer2 = (New Finance_Total_Analysis)

            Case 602
                Report_Viewer2 = (New Finance_PIN_Analysis_report)

            Case 603
                Report_Viewer2 = (New Finance_People_Analysis_report)

            Case 604
                Report_Viewer2 = (New Finance_PIN_Check_List_1)
            Case 605
                Report_Viewer2 = (New Finance_PIN_Check_List_2)

            Case 606
                Report_Viewer2 = (New Finance_Name_Check_List_1)

            Case 607
                Report_Viewer2 = (New Finance_Name_Check_List_2)

            Case 608
                Report_Viewer2 = (New Finance_Date_Record_Report)

        End Select

    End Sub


End Module
