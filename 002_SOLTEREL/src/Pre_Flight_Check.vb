''' <summary>
''' Decides, before a report runs, whether it may run, and gathers its options. Pre_Flight_Test is
''' the entry point. It first asks Test_Security_Report_Access whether the user's security_level
''' entries allow the selected report. It then either hands custom reports to
''' Activate_Custom_Pre_Flight or shows the options dialog that matches Selected_report_To_run. Both
''' functions return 0 to go ahead and -1 to stop, and the dialogs stop a run by leaving the shared
''' pass2 at -1, while pass1, pass3 and pass4 are set first to pick the dialog's individual/family
''' or labels variant. All_Info_Report_Test only warns about restricted areas and never stops a
''' report.
''' </summary>
Module Pre_Flight_Check
    ''' <summary>
    ''' Returns 0 when the report may go ahead, and -1 when the security check, an options dialog or
    ''' the custom pre-flight stops it.
    ''' </summary>
    Function Pre_Flight_Test() As Integer

        ' pass2 is cleared once here, so a -1 left over from an earlier run cannot abort this one
        ' before any dialog has been shown.
        pass2 = 0

        Dim pass As String = ""

        ' Security runs first, so a blocked report never shows its options dialog; report numbers
        ' not named in that check always pass it.
        If Test_Security_Report_Access() = -1 Then
            Pre_Flight_Test = -1
            Exit Function
        End If

        ' Custom reports take their own pre-flight and return from here either way, so none of the
        ' standard dialogs or date resets below apply to them.
        If Custom_Report_type > 0 Then

            If Activate_Custom_Pre_Flight() = -1 Then
                Pre_Flight_Test = -1
                Exit Function
            Else
                Pre_Flight_Test = 0
                Exit Function
            End If

        End If

        'Initialize the report dates etc

        In_date_Report_lower_Date = ""

        ' The date bounds and table orders are cleared before any dialog opens, so this run does
        ' not start with values set during the previous report run.
        In_date_Report_Upper_Date = ""

        Fm_Date_Report_lower_Date = ""

        Fm_Date_Report_Upper_Date = ""

        Event_Report_lower_Date = ""

        Event_Report_Upper_Date = ""

        Visit_Report_lower_Date = ""

        Visit_Report_Upper_Date = ""

        Event_Report_Table_order = 0

        Visit_Report_Table_order = 0

        ' Report 141 gets this notice before its directory dialog, since 141 also falls in the 141
        ' To 144 case below.
        If Selected_report_To_run = 141 Then MsgBox("Please note that this portrait report only user's portraits attached to individuals, family portraits are not used in this report", vbInformation, Pc)

        ' Each case follows the same pattern: set any mode value the dialog reads, clear pass2,
        ' show the dialog modally, and return -1 if pass2 came back as -1. Report numbers not
        ' listed here show no dialog and go straight on to return 0.
        Select Case Selected_report_To_run

            Case 27, 28, 48

                'Make sure that all labels are up to date

                pass4 = 2

                ' The same labels dialog serves both groups of reports: pass4 is 2 here and 1 for
                ' report 47.
                pass2 = 0

                Pre_flight_Labels.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 47

                ' Only report 47 calls CursorBusy before opening the labels dialog.
                Call CursorBusy()

                'Make sure that all labels are up to date

                pass4 = 1

                pass2 = 0

                Pre_flight_Labels.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            ' Reports 52 through 74 and 141 through 144 are given as ranges, so any number inside
            ' them gets the directory dialog without needing its own case.
            Case 49, 50, 52 To 74, 141 To 144

                pass2 = 0

                Pre_Flight_Directory.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 75

                ' Unlike the other cases, pass2 is not cleared here. It still holds the 0 set at
                ' the start, because nothing between that reset and this point writes it.
                Pre_Flight_Birthday_Report.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 81

                pass2 = 0


                ' Report 81 reaches this dialog only after passing the Relationship check on
                ' security_level(54), when security is on.
                Pre_Flight_Relationship.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 88

                pass2 = 0

                Pre_Flight_Event_Dates.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 82, 89 ' Individual / Family Date

                ' pass3 selects the individual (1) or family (2) variant of the shared dates
                ' dialog.
                If Selected_report_To_run = 82 Then pass3 = 1 ' Individual
                If Selected_report_To_run = 89 Then pass3 = 2 ' Family

                pass2 = 0

                Pre_Flight_Dates_Min.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 90

                pass2 = 0

                Pre_Flight_Visitation.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 94

                'Pre-Flight check if not to include
                'the fields which have been securad against this user

                pass2 = 0

                ' When security is on, report 94 has already shown the list of restricted areas
                ' from All_Info_Report_Test before this dialog opens.
                Pre_flight_All_Information.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 111, 112

                pass2 = 0

                ' Reports 111 and 112 also fall in the 106 To 112 range of the security check, so
                ' with security on they need Individual Group access to get here.
                Pre_Flight_Group_Dates.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 113

                pass2 = 0

                ' The following routine will allow the user to run the Manual report matrix

                Pre_Flight_Manual_Report.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 115

                pass2 = 0

                Pre_Flight_NoteBook.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 130

                pass2 = 0

                Pre_Flight_Analysis_Map_Density.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 131

                pass2 = 0

                Pre_flight_Analysis_Map_Denisity_Distance.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 116 To 129, 133

                pass2 = 0

                Pre_Flight_Order.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 136

                ' pass1 picks the individual (1) or family (2) variant: reports 136 and 137 share
                ' the date analysis dialog, and 138 and 139 share the birth date one.
                pass1 = 1 ' Individual

                pass2 = 0

                Pre_Flight_Analysis_Date.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 137

                pass1 = 2 ' Family

                pass2 = 0

                Pre_Flight_Analysis_Date.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 138

                pass1 = 1 ' Individual

                pass2 = 0

                Pre_Flight_Analysis_BirthDate.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 139

                pass1 = 2 ' Family

                pass2 = 0

                Pre_Flight_Analysis_BirthDate.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If

            Case 140

                ' This notice is shown every time report 140 is chosen, before its graph dialog
                ' opens.
                MsgBox("Before running the 'Condition' Report please take note of the following..." & Carriage_R_D & "By default the filters do not allow people through with the following individual conditions - Prospect, Archived, Contacts, Deceased as well the family conditions - Prospect & Archived" & Carriage_R_D & "To include these conditions in the analysis report you will need to change the filters area to include them.", vbInformation, Pc)

                pass2 = 0

                Pre_Flight_Graph.ShowDialog()

                If pass2 = -1 Then
                    Pre_Flight_Test = -1
                    Exit Function
                End If


        End Select

        'Check to make sure the custom report/graph is still in existence

        If Custom_Report_type > 0 Then

            Select Case Custom_Report_type

                Case 1
                    pass = Custom_Report_Path & Custom_Report_to_run & ".CsD"
                Case 2
                    pass = Custom_Report_Template & Custom_Report_to_run & ".CsD"
                Case 3
                    pass = Custom_Report_Path & Custom_Report_to_run & ".CsR"
                Case 4
                    pass = Custom_Report_Template & Custom_Report_to_run & ".CsR"
                Case 5
                    pass = Custom_Letter_Path & Custom_Report_to_run & ".CsL"

            End Select


            If System.IO.File.Exists(pass) = False Then
                MsgBox("The selected 'Custom' item file no longer exists on this system", vbInformation, Pc)
                Pre_Flight_Test = -1
                Exit Function
            End If
        End If

        ' Pending window messages, such as repaints left by a closed dialog, are processed before
        ' control returns to start the report.
        Application.DoEvents()

        Pre_Flight_Test = 0

    End Function
    ''' <summary>
    ''' When the selected report needs an area whose security_level entry is 0, shows a message
    ''' explaining the refusal and returns -1; otherwise returns 0.
    ''' </summary>
    Function Test_Security_Report_Access() As Integer

        'This routine will check to see if the user has access to the
        'information which is selected to report on

        If security_mode = 0 Then
            ' A security_mode of 0 turns every check off, so any report is allowed.
            Test_Security_Report_Access = 0
            Exit Function
        End If

        ' Most areas appear as a pair of report numbers that share one security_level index; for
        ' example, reports 77 and 95 both need index 49. A report not listed here is never
        ' blocked.
        Select Case Selected_report_To_run

            Case 77, 95
                'Status
                If security_level(49) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Status'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            ' The range 106 To 112 includes 111 and 112, which later go on to the group dates
            ' dialog.
            Case 78, 96, 106 To 112
                'Individual Group
                If security_level(50) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Individual Group'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If


            Case 79, 97
                'Ministry
                If security_level(51) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Ministry'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 80, 98
                'Medical Group
                If security_level(53) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Medical Group'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 81, 99
                'Relationship
                If security_level(54) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Relationship'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 82, 100
                'Individual Date
                If security_level(56) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Individual Date'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 83, 101
                'Flexi Field
                If security_level(57) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Flexi Field'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 84, 102
                'SMS List
                If security_level(58) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'SMS List'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 85, 103
                'Email List
                If security_level(59) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Email List'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 86, 104
                'Family Group
                If security_level(60) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family Group'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 87
                'Family Contacts
                If security_level(32) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family Contacts'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 88
                'Family Events
                If security_level(39) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family Events'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 89
                'Family Dates
                If security_level(61) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family Dates'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If
            Case 90
                'Visitation
                If security_level(40) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Visitation'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 114
                'Memo
                If security_level(2) = 0 And security_level(31) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family File Memo" & Carriage_R_D & "To access the Memo report you need to have security clearance to either 'View' or View/Edit' a family file", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

            Case 115
                'Notebook
                If security_level(24) = 0 And security_level(26) = 0 And security_level(29) = 0 Then
                    MsgBox("Unable to run this report as your security level does not allow you access to 'Family Notebook'", vbInformation, Pc)
                    Test_Security_Report_Access = -1
                    Exit Function
                End If

                Dim pass As String = ""

                ' The first line assigns rather than appends, which gives the same result because
                ' pass starts empty. Example: with only index 26 at 0, pass becomes "Visitation
                ' Notes" plus a line break, the warning is shown, and the function still returns
                ' 0.
                If security_level(24) = 0 Then pass = "Family Notes" & Carriage_R
                If security_level(26) = 0 Then pass = pass & "Visitation Notes" & Carriage_R
                If security_level(29) = 0 Then pass = pass & "Personal Notes" & Carriage_R

                If Len(pass) > 0 Then
                    MsgBox("The following areas are unable to be displayed in this report as your security level does not allow access" & Carriage_R_D & pass, vbInformation, Pc)
                End If

            ' Reports 94 and 113 cover every area, so instead of blocking they only warn about
            ' each restricted area, and the result stays 0.
            Case 94, 113
                'Pre-Flight check if not to include
                'the fields which have been securad against this user
                All_Info_Report_Test()
        End Select

        Test_Security_Report_Access = 0

    End Function
    ''' <summary>
    ''' Builds one warning that lists every area whose security_level entry is 0, using the same
    ''' indexes as Test_Security_Report_Access. Because it is a Sub, it can only inform the user and
    ''' cannot stop a report.
    ''' </summary>
    Sub All_Info_Report_Test()

        Dim pass As String = ""

        If security_level(49) = 0 Then pass = pass & "Status" & Carriage_R
        If security_level(50) = 0 Then pass = pass & "Individual Group" & Carriage_R
        If security_level(51) = 0 Then pass = pass & "Ministry" & Carriage_R
        If security_level(53) = 0 Then pass = pass & "Medical" & Carriage_R
        If security_level(54) = 0 Then pass = pass & "Relationship" & Carriage_R
        If security_level(56) = 0 Then pass = pass & "Individual Date" & Carriage_R
        If security_level(57) = 0 Then pass = pass & "Flexi Field" & Carriage_R
        If security_level(58) = 0 Then pass = pass & "SMS List" & Carriage_R
        If security_level(59) = 0 Then pass = pass & "Email List" & Carriage_R
        If security_level(60) = 0 Then pass = pass & "Family Group" & Carriage_R
        If security_level(32) = 0 Then pass = pass & "Family Contacts" & Carriage_R
        If security_level(39) = 0 Then pass = pass & "Family Events" & Carriage_R
        If security_level(61) = 0 Then pass = pass & "Family Dates" & Carriage_R
        If security_level(40) = 0 Then pass = pass & "Visitation" & Carriage_R
        ' The family file memo counts as restricted only when both indexes 2 and 31 are 0, the
        ' same rule used for report 114.
        If security_level(2) = 0 And security_level(31) = 0 Then pass = pass & "Family File Memo" & Carriage_R
        If security_level(24) = 0 Then pass = pass & "Notebook - Family Notes" & Carriage_R
        If security_level(26) = 0 Then pass = pass & "Notebook - Visitation Notes" & Carriage_R
        If security_level(29) = 0 Then pass = pass & "Notebook - Personal Notes" & Carriage_R

        ' With full access pass stays empty and no message appears.
        If Len(pass) > 0 Then
            MsgBox("The security level you have will restrict the information displayed in this report." & Carriage_R_D & "You do not have access to the following areas...." & Carriage_R_D & pass, vbInformation, Pc)
        End If


    End Sub
End Module
