''' <summary>
''' Runs the checks needed before a custom report is run. It first loads the report definition from
''' one of four locations chosen by Custom_Report_type. It then checks the user's security clearance
''' for every active sub report, and for types 3 and 4 it offers date filtering. Each step returns
''' -1 to stop the run or 0 to go on, and a -1 from any step is passed back up through
''' Activate_Custom_Pre_Flight. A sub report counts as active in one of two ways: Objects(104) is on
''' and its entry in the Custom.Subs_Active array is set, or Objects(103) is on and
''' Custom.Subs_Section_Active holds its single index.
''' </summary>
Module Custom_Pre_Flight
    ''' <summary>
    ''' Returns -1 if the load fails or the security and date checks return -1, otherwise 0; a
    ''' Custom_Report_type outside 1 to 4 loads nothing and goes straight to the checks.
    ''' </summary>
    Function Activate_Custom_Pre_Flight() As Integer
        ' Odd types read from Custom_Report_Path and even types from Custom_Report_Template; types
        ' 1 and 2 use the .CsD extension and types 3 and 4 use .CsR, so type 4 with a report named
        ' Sales loads Custom_Report_Template + "Sales.CsR".
        Select Case Custom_Report_type
            Case 1
                If Load_Custom_Report(Custom_Report_Path + Custom_Report_to_run + ".CsD") = -1 Then
                    Activate_Custom_Pre_Flight = -1
                    Exit Function
                End If
            Case 2
                If Load_Custom_Report(Custom_Report_Template + Custom_Report_to_run + ".CsD") = -1 Then
                    Activate_Custom_Pre_Flight = -1
                    Exit Function
                End If
            Case 3
                If Load_Custom_Report(Custom_Report_Path + Custom_Report_to_run + ".CsR") = -1 Then
                    Activate_Custom_Pre_Flight = -1
                    Exit Function
                End If
            Case 4
                If Load_Custom_Report(Custom_Report_Template + Custom_Report_to_run + ".CsR") = -1 Then
                    Activate_Custom_Pre_Flight = -1
                    Exit Function
                End If
        End Select
        Dim Date_Result As Integer
        ' Only reached after a successful load, because every failed load has already exited with
        ' -1.
        Date_Result = Test_Custom_Security_Dates()
        If Date_Result = -1 Then
            Activate_Custom_Pre_Flight = -1
        Else
            Activate_Custom_Pre_Flight = 0
        End If
    End Function
    ''' <summary>
    ''' Runs the clearance check first, so a user who is refused access never sees the date prompt.
    ''' </summary>
    Function Test_Custom_Security_Dates() As Integer
        'This function is designed to go through the customer report subs and see if they turned date filtering on what sub date filtering its active
        Dim Test_Carrage As Integer
        Dim MBox As Integer
        Test_Carrage = Test_Custom_Security_Clearnace()
        If Test_Carrage = -1 Then
            Test_Custom_Security_Dates = -1
            Exit Function
        End If
        ' Custom_Report_type is an Integer, so this holds only for types 3 and 4, the two .CsR
        ' cases.
        If (Custom_Report_type > 2 And Custom_Report_type < 5) Then
            'now to test if the subs had date filtering turned on
            If (Objects(104).status = -1 And Custom.Subs_Active(6) = -1) Then Test_Carrage = -1
            If (Objects(104).status = -1 And Custom.Subs_Active(12) = -1) Then Test_Carrage = -1
            If (Objects(104).status = -1 And Custom.Subs_Active(13) = -1) Then Test_Carrage = -1
            If (Objects(104).status = -1 And Custom.Subs_Active(14) = -1) Then Test_Carrage = -1
            If (Objects(103).status = -1 And Custom.Subs_Section_Active = 6) Then Test_Carrage = -1
            If (Objects(103).status = -1 And Custom.Subs_Section_Active = 12) Then Test_Carrage = -1
            If (Objects(103).status = -1 And Custom.Subs_Section_Active = 13) Then Test_Carrage = -1
            If (Objects(103).status = -1 And Custom.Subs_Section_Active = 14) Then Test_Carrage = -1
            'if it is -1 then this report has at least 1 data filter enabled within its sub reports
            If Test_Carrage = -1 Then
                ' The button flags add up as vbOKCancel (1) plus vbAbortRetryIgnore (2), giving 3,
                ' which is vbYesNoCancel, with the second button as default; that is why the
                ' answer is compared with vbYes, vbNo and vbCancel.
                MBox = MsgBox("The current Custom Report has at least one sub report in which date filtering is available" + Carriage_R_D + "Would you like to activate the Date Filtering?" _
                          , vbOKCancel + vbInformation + vbAbortRetryIgnore + vbDefaultButton2, Pc)
                If MBox = vbYes Then
                    ' pass2 is reset to 0 before the dialog opens, so only a -1 set while the
                    ' dialog was open stops the report.
                    pass2 = 0
                    Pre_Flight_Custom_Dates_Filter.ShowDialog()
                    If pass2 = -1 Then
                        Test_Custom_Security_Dates = -1
                        Exit Function
                    End If
                End If
                If MBox = vbNo Then
                    'here we will wipe all of there dates out
                    In_date_Report_lower_Date = ""
                    In_date_Report_Upper_Date = ""
                    Fm_Date_Report_lower_Date = ""
                    Fm_Date_Report_Upper_Date = ""
                    Event_Report_lower_Date = ""
                    Event_Report_Upper_Date = ""
                    Visit_Report_lower_Date = ""
                    Visit_Report_Upper_Date = ""
                    Event_Report_Table_order = 0
                    Visit_Report_Table_order = 0
                End If
                If MBox = vbCancel Then
                    ' Cancel returns -1, so Activate_Custom_Pre_Flight ends without running the
                    ' report.
                    Test_Custom_Security_Dates = -1
                    Exit Function
                End If

            End If

        End If

        ' Reached when no date sub report is active, when the type is not 3 or 4, on No, or on Yes
        ' when the dialog left pass2 at something other than -1.
        Test_Custom_Security_Dates = 0
    End Function
    ''' <summary>
    ''' Each active sub report is checked against its own security_level entry, and any entry of 0
    ''' adds that area's name to the list. The indexes are not in sequence; sub report 10, for
    ''' example, uses security_level(32).
    ''' </summary>
    Function Test_Custom_Security_Clearnace() As Integer
        'This function is designed to go through the customer report subs and see if they have the Security Clearance do run them or not
        Dim Bad_Area As String
        Bad_Area = ""
        ' When security_mode is 0, every sub report is allowed and no message is shown.
        If security_mode = 0 Then
            Test_Custom_Security_Clearnace = 0
            Exit Function
        End If
        ' Unlike the date check, which requires Subs_Active(n) to equal -1, this one uses the
        ' entry directly as the condition.
        If ((Objects(104).status = -1) And Custom.Subs_Active(1)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 1)) Then
            If security_level(49) = 0 Then Bad_Area = Bad_Area + "Status" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(2)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 2)) Then
            If security_level(50) = 0 Then Bad_Area = Bad_Area + "Individual Group" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(3)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 3)) Then
            If security_level(51) = 0 Then Bad_Area = Bad_Area + "Ministry" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(4)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 4)) Then
            If security_level(53) = 0 Then Bad_Area = Bad_Area + "Medical" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(5)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 5)) Then
            If security_level(54) = 0 Then Bad_Area = Bad_Area + "Relationship" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(6)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 6)) Then
            If security_level(56) = 0 Then Bad_Area = Bad_Area + "Individual Date" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(7)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 7)) Then
            If security_level(57) = 0 Then Bad_Area = Bad_Area + "Flexi Field" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(8)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 8)) Then
            If security_level(58) = 0 Then Bad_Area = Bad_Area + "SMS List" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(9)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 9)) Then
            If security_level(59) = 0 Then Bad_Area = Bad_Area + "Email List" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(10)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 10)) Then
            If security_level(32) = 0 Then Bad_Area = Bad_Area + "Family Contacts" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(11)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 11)) Then
            If security_level(60) = 0 Then Bad_Area = Bad_Area + "Family Group" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(12)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 12)) Then
            If security_level(39) = 0 Then Bad_Area = Bad_Area + "Family Events" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(13)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 13)) Then
            If security_level(61) = 0 Then Bad_Area = Bad_Area + "Family Dates" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(14)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 14)) Then
            If security_level(40) = 0 Then Bad_Area = Bad_Area + "Visitation" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(15)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 15)) Then
            'Here we need to test if they have security to the file memo area the new file memo area first, the old file memo area next
            If security_level(2) = 0 And security_level(31) = 0 Then Bad_Area = Bad_Area + "File Memo" + Carriage_R
        End If
        If ((Objects(104).status = -1) And Custom.Subs_Active(16)) Or ((Objects(103).status = -1 And Custom.Subs_Section_Active = 16)) Then
            If security_level(26) = 0 Then Bad_Area = Bad_Area + "Family Notebook" + Carriage_R
        End If
        ' All refused areas are gathered first, one per line, so the user gets a single message
        ' that lists them all.
        If Len(Bad_Area) > 0 Then
            'We need to do this as this report has something in it that this user is not allowed to run
            'security is on  so we need to test for it
            MsgBox("Security has does not allow you to run this report as the report has the following data areas within it in which you do not have access to" + Carriage_R_D + Bad_Area, vbInformation, Pc)
            Test_Custom_Security_Clearnace = -1
        Else
            Test_Custom_Security_Clearnace = 0
        End If

    End Function
    ''' <summary>
    ''' Clears DtsetMV0 and DtsetMVComplex so rows from an earlier run do not carry into the next
    ''' report.
    ''' </summary>
    Sub Report_Pre_Setup()
        'this sub is used to create some of the lists that require the connection
        'Just making sure they are cleared out before we start
        DtsetMV0.Clear()
        DtsetMVComplex.Clear()
    End Sub

End Module
