''' <summary>
''' Builds the list of tables, queries and SQL text that the reports load, then hands it to
''' Report_DB. Setup_Class_Report_Data_Tables checks each flag in the shared Table_Switch array and
''' fills the matching slot of two parallel arrays, one with the source and one with a letter code.
''' Slots 13 and 14 take their text from the two filter functions, which read the shared
''' Sign_Department_Id, Sign_Class_Filter and pass20 values and return either a bare query name or a
''' filtered SELECT. Table_Switch and those filter values must be set before the setup call.
''' </summary>
Module A_Tables_To_Run

    'FUNCTION: LOAD UP ALL REPORTS
    Public Sub Setup_Class_Report_Data_Tables()

        'LOADING QUERIES OF INFORMATION FOR REPORTS
        Dim switch As Integer

        ' Both arrays hold 41 slots (0 to 40) and stay parallel by index; only 0 to 22 are ever
        ' filled here, and a slot whose switch is off keeps Nothing, so Report_DB receives gaps as
        ' well as entries.
        Dim Tables_to_run(40) As String
        Dim Tables_to_run_which_Dataset_1(40) As String

        'A-Setup_Tables_to_run_in_Data_Reports_Sign_In
        If Table_Switch(0) = -1 Then
            Tables_to_run(0) = "Tbl_Sign_Student_OnLine"
            Tables_to_run_which_Dataset_1(0) = "A"
            switch = -1
        End If
        If Table_Switch(1) = -1 Then
            Tables_to_run(1) = "Tbl_Sign_Student_OffLine"
            Tables_to_run_which_Dataset_1(1) = "B"
            switch = -1
        End If
        If Table_Switch(2) = -1 Then
            Tables_to_run(2) = "Tbl_Personal_Details"
            Tables_to_run_which_Dataset_1(2) = "C"
            switch = -1
        End If
        If Table_Switch(3) = -1 Then
            Tables_to_run(3) = "Tbl_Address"
            Tables_to_run_which_Dataset_1(3) = "D"
            switch = -1
        End If
        If Table_Switch(4) = -1 Then
            Tables_to_run(4) = "Qry_suburb_load"
            Tables_to_run_which_Dataset_1(4) = "E"
            switch = -1
        End If
        If Table_Switch(5) = -1 Then
            Tables_to_run(5) = "Qry_Sign_Class_load"
            Tables_to_run_which_Dataset_1(5) = "F"
            switch = -1
        End If
        If Table_Switch(6) = -1 Then
            Tables_to_run(6) = "Qry_Sign_Find_Student_Class_Online"
            Tables_to_run_which_Dataset_1(6) = "G"
            switch = -1
        End If
        If Table_Switch(7) = -1 Then
            Tables_to_run(7) = "Qry_Sign_Find_Student_Class_Offline"
            Tables_to_run_which_Dataset_1(7) = "H"
            switch = -1
        End If
        If Table_Switch(8) = -1 Then
            Tables_to_run(8) = "Tbl_Sign_Parent_Offline"
            Tables_to_run_which_Dataset_1(8) = "I"
            switch = -1
        End If
        If Table_Switch(9) = -1 Then
            Tables_to_run(9) = "Qry_Sign_1_Online_Parent_Pickup_Online_Students"
            Tables_to_run_which_Dataset_1(9) = "J"
            switch = -1
        End If
        If Table_Switch(10) = -1 Then
            Tables_to_run(10) = "Qry_Sign_2_Online_Parent_Pickup_Offline_Students"
            Tables_to_run_which_Dataset_1(10) = "K"
            switch = -1
        End If
        If Table_Switch(11) = -1 Then
            Tables_to_run(11) = "Qry_Sign_3_Offline_Parent_Pickup_Online_Students"
            Tables_to_run_which_Dataset_1(11) = "L"
            switch = -1
        End If
        If Table_Switch(12) = -1 Then
            Tables_to_run(12) = "Qry_Sign_4_Offline_Parent_Pickup_Offline_Students"
            Tables_to_run_which_Dataset_1(12) = "M"
            switch = -1
        End If
        If Table_Switch(13) = -1 Then
            ' Slot 13 gets whatever the online filter function returns, which can be a full SELECT
            ' statement rather than a query name.
            Tables_to_run(13) = Open_Special_Filter_Table_online()
            Tables_to_run_which_Dataset_1(13) = "N"
            switch = -1
        End If
        If Table_Switch(14) = -1 Then
            Tables_to_run(14) = Open_Special_Filter_Table_Offline()
            Tables_to_run_which_Dataset_1(14) = "O"
            switch = -1

        End If
        If Table_Switch(15) = -1 Then
            Tables_to_run(15) = "Tbl_Sign_Parent_Online"
            Tables_to_run_which_Dataset_1(15) = "P"
            switch = -1
        End If

        If Table_Switch(16) = -1 Then
            Tables_to_run(16) = "Tbl_Sign_Teacher"
            Tables_to_run_which_Dataset_1(16) = "Q"
            switch = -1
        End If
        If Table_Switch(17) = -1 Then
            Tables_to_run(17) = "Qry_Sign_Find_Teacher_Class_Online"
            Tables_to_run_which_Dataset_1(17) = "R"
            switch = -1
        End If

        If Table_Switch(18) = -1 Then
            Tables_to_run(18) = "Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class"
            Tables_to_run_which_Dataset_1(18) = "S"
            switch = -1
        End If
        If Table_Switch(19) = -1 Then
            Tables_to_run(19) = "Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class"
            Tables_to_run_which_Dataset_1(19) = "T"
            switch = -1
        End If
        If Table_Switch(20) = -1 Then
            Tables_to_run(20) = "Tbl_Sign_Teacher_Class"
            Tables_to_run_which_Dataset_1(20) = "U"
            switch = -1
        End If
        If Table_Switch(21) = -1 Then
            Tables_to_run(21) = "Tbl_People"
            Tables_to_run_which_Dataset_1(21) = "V"
            switch = -1
        End If
        If Table_Switch(22) = -1 Then
            Tables_to_run(22) = "qry_medical_load"
            Tables_to_run_which_Dataset_1(22) = "W"
            switch = -1
        End If

        'RUNNING LOOKUPS AND STORE INFORMATION


        Open_Special_Filter_Table_online()

        ' Report_DB runs only when at least one switch was set; with none set, switch stays 0 and
        ' nothing is loaded.
        If switch = -1 Then
            Report_DB(Tables_to_run, Tables_to_run_which_Dataset_1)
        End If


    End Sub

    'COMPLETE FOR PAGE 1 FOR SIGN FORM
    Public Function Open_Special_Filter_Table_online()

        'Special filter code here
        Dim filter1 As String = ""
        Dim filter2 As String = ""
        ' department starts at 0 and becomes -1 only when a department filter is added, which
        ' decides whether the class filter needs a leading AND.
        Dim department As Integer
        ' A Sign_Department_Id of 0 or above adds a department filter; -1 or lower adds none.
        If Sign_Department_Id > -1 Then
            department = -1
            filter1 = " Department_ID=" & Sign_Department_Id

        Else
            filter1 = ""
        End If
        ' Len returns 0 for an empty or Nothing string, so an unset class filter adds nothing.
        If Len(Sign_Class_Filter) > 0 Then
            If department = 0 Then

                filter2 = "" & Sign_Class_Filter

            Else
                filter2 = " AND " & Sign_Class_Filter

            End If
        End If

        ' And binds tighter than Or, so this reads as filter2 present, or filter1 present with
        ' pass20 = 0; a department filter alone is dropped when pass20 is non-zero, while any
        ' class filter keeps both. Example: department 3 with class filter Class_ID=5 gives "...
        ' Where  Department_ID=3 AND Class_ID=5;".
        If Len(filter2) > 0 Or Len(filter1) > 0 And pass20 = 0 Then
            Return "SELECT * FROM [Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class] Where " & filter1 & filter2 & ";"

        Else
            ' With no filter in force the bare query name is returned, the same form as the other
            ' entries in the setup list.
            Return "Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class"

        End If

    End Function
    ''' <summary>
    ''' Same logic as the online function, aimed at the offline student query and used for slot 14;
    ''' a change to the filter rules has to be made in both.
    ''' </summary>
    Public Function Open_Special_Filter_Table_Offline()

        'Special filter code here
        Dim filter1 As String = ""
        Dim filter2 As String = ""
        Dim department As Integer
        If Sign_Department_Id > -1 Then
            department = -1
            filter1 = " Department_ID=" & Sign_Department_Id

        Else
            filter1 = ""
        End If
        If Len(Sign_Class_Filter) > 0 Then
            If department = 0 Then

                filter2 = "" & Sign_Class_Filter

            Else
                filter2 = " AND " & Sign_Class_Filter

            End If
        End If

        ' Same precedence as the online version: with Sign_Department_Id 2, no class filter and
        ' pass20 = 0 this returns "... Where  Department_ID=2;", but with pass20 = 1 it falls
        ' through to the bare query name.
        If Len(filter2) > 0 Or Len(filter1) > 0 And pass20 = 0 Then
            Return "SELECT * FROM [Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class] Where " & filter1 & filter2 & ";"

        Else

            Return "Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class"

        End If

    End Function

End Module
