''' <summary>
''' Turns the report choice held in shared state into a new ActiveReports SectionReport instance,
''' which it hands back to the caller through a ByRef parameter. The single routine first resets
''' shared working state, then checks Custom_Report_type, which takes priority. Any value above zero
''' picks a custom report class and returns without looking at Selected_report_To_run. Only when
''' Custom_Report_type is zero or negative does Selected_report_To_run choose among the fixed report
''' classes, so callers need to set both globals before calling and clear Custom_Report_type when a
''' standard report is wanted.
''' </summary>
Module Reports_Launch
    ''' <summary>
    ''' Both parameters are ByRef. Assigning Report_Viewer2 replaces the caller's own variable with
    ''' the new report object, and fl is written back to the caller. When no case below matches,
    ''' Report_Viewer2 is not assigned, so the caller keeps whatever object or Nothing it passed in,
    ''' and no error is raised.
    ''' </summary>
    Public Sub load_report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport, ByRef fl As Integer)

        ' called from main form routine to lauch the correct report according to selected method

        fl = 0

        ' fl is not changed again after being set to 0 just above, so the caller always receives 0
        ' from this routine. The Startup_Shutdown position memory is emptied on every call, custom
        ' or standard, before any report object exists.
        Startup_Shutdown.alpha_position_memory = ""

        ' ReDim without Preserve discards the previous Table_Switch contents and allocates a new
        ' array with upper bound 50, giving 51 elements indexed 0 to 50, each at its type's
        ' default value. This runs before the custom/standard branch, so every report starts with
        ' a fresh array.
        ReDim Table_Switch(50)
        ' A positive custom type wins over Selected_report_To_run, while zero or a negative value
        ' falls through to the standard list.
        If Custom_Report_type > 0 Then
            ' Only values 1 to 5 are handled. A positive value outside that range, such as 6,
            ' matches no case and leaves Report_Viewer2 unassigned, yet still exits below.
            Select Case Custom_Report_type
                Case 1
                    ' Types 1 through 4 all create the same Custom_Report_Builder class, and no
                    ' type number is passed to it here, so this routine makes no distinction
                    ' between them.
                    Report_Viewer2 = New Custom_Report_Builder
                Case 2
                    Report_Viewer2 = New Custom_Report_Builder
                Case 3
                    Report_Viewer2 = New Custom_Report_Builder
                Case 4
                    Report_Viewer2 = New Custom_Report_Builder
                Case 5
                    ' Type 5 is the only custom type that gets a different class.
                    Report_Viewer2 = New Custom_Leter_Report

            End Select
            ' Exit Sub makes the custom branch final, so the standard Select below never runs once
            ' a positive custom type is set.
            Exit Sub
        End If
        ' Cases are matched by value, so the textual order of the cases does not matter. A value
        ' with no case returns without assigning a report: 0, negatives, 147 to 499, or anything
        ' above 500.
        Select Case Selected_report_To_run
            Case 1
                Report_Viewer2 = New Names_Report
            ' Cases 2 to 18 map to Check_List_01 to Check_List_17 in order, so the class suffix is
            ' the case number minus one: case 10 gives Check_List_09.
            Case 2
                Report_Viewer2 = New Check_List_01
            Case 3
                Report_Viewer2 = New Check_List_02
            Case 4
                Report_Viewer2 = New Check_List_03
            Case 5
                Report_Viewer2 = New Check_List_04
            Case 6
                Report_Viewer2 = New Check_List_05
            Case 7
                Report_Viewer2 = New Check_List_06
            Case 8
                Report_Viewer2 = New Check_List_07
            Case 9
                Report_Viewer2 = New Check_List_08
            Case 10
                Report_Viewer2 = New Check_List_09
            Case 11
                Report_Viewer2 = New Check_List_10
            Case 12
                Report_Viewer2 = New Check_List_11
            Case 13
                Report_Viewer2 = New Check_List_12
            Case 14
                Report_Viewer2 = New Check_List_13
            Case 15
                Report_Viewer2 = New Check_List_14
            Case 16
                Report_Viewer2 = New Check_List_15
            Case 17
                Report_Viewer2 = New Check_List_16
            Case 18
                Report_Viewer2 = New Check_List_17
            ' Cases 19 to 30 map to BarCode_01 to BarCode_12 with an offset of 18: case 25 gives
            ' BarCode_07.
            Case 19
                Report_Viewer2 = New BarCode_01
            Case 20
                Report_Viewer2 = New BarCode_02
            Case 21
                Report_Viewer2 = New BarCode_03
            Case 22
                Report_Viewer2 = New BarCode_04
            Case 23
                Report_Viewer2 = New BarCode_05
            Case 24
                Report_Viewer2 = New BarCode_06
            Case 25
                Report_Viewer2 = New BarCode_07
            Case 26
                Report_Viewer2 = New BarCode_08
            Case 27
                Report_Viewer2 = New BarCode_09
            Case 28
                Report_Viewer2 = New BarCode_10
            Case 29
                Report_Viewer2 = New BarCode_11
            Case 30
                Report_Viewer2 = New BarCode_12
            ' Cases 31 to 46 follow the same pattern with an offset of 30: case 40 gives
            ' Duty_Of_Care_10.
            Case 31
                Report_Viewer2 = New Duty_Of_Care_01
            Case 32
                Report_Viewer2 = New Duty_Of_Care_02
            Case 33
                Report_Viewer2 = New Duty_Of_Care_03
            Case 34
                Report_Viewer2 = New Duty_Of_Care_04
            Case 35
                Report_Viewer2 = New Duty_Of_Care_05
            Case 36
                Report_Viewer2 = New Duty_Of_Care_06
            Case 37
                Report_Viewer2 = New Duty_Of_Care_07
            Case 38
                Report_Viewer2 = New Duty_Of_Care_08
            Case 39
                Report_Viewer2 = New Duty_Of_Care_09
            Case 40
                Report_Viewer2 = New Duty_Of_Care_10
            Case 41
                Report_Viewer2 = New Duty_Of_Care_11
            Case 42
                Report_Viewer2 = New Duty_Of_Care_12
            Case 43
                Report_Viewer2 = New Duty_Of_Care_13
            Case 44
                Report_Viewer2 = New Duty_Of_Care_14
            Case 45
                Report_Viewer2 = New Duty_Of_Care_15
            Case 46
                Report_Viewer2 = New Duty_Of_Care_16
            Case 47
                Report_Viewer2 = New Mailing_Label
            Case 48
                Report_Viewer2 = New Name_Tag_Label
            ' Cases 49 to 58 use an offset of 48: case 52 gives Church_Directory_04.
            Case 49
                Report_Viewer2 = New Church_Directory_01
            Case 50
                Report_Viewer2 = New Church_Directory_02
            Case 51
                Report_Viewer2 = New Church_Directory_03
            Case 52
                Report_Viewer2 = New Church_Directory_04
            Case 53
                Report_Viewer2 = New Church_Directory_05
            Case 54
                Report_Viewer2 = New Church_Directory_06
            Case 55
                Report_Viewer2 = New Church_Directory_07
            Case 56
                Report_Viewer2 = New Church_Directory_08
            Case 57
                Report_Viewer2 = New Church_Directory_09
            Case 58
                Report_Viewer2 = New Church_Directory_10
            Case 59
                Report_Viewer2 = New Booklet_01
            Case 60
                Report_Viewer2 = New Booklet_02
            Case 61
                Report_Viewer2 = New Booklet_03
            ' Cases 62 to 71 use an offset of 61 for Portrait_Directory_01 to _10. Cases 72 to 74
            ' then continue into Portrait_Booklet_04 to _06.
            Case 62
                Report_Viewer2 = New Portrait_Directory_01
            Case 63
                Report_Viewer2 = New Portrait_Directory_02
            Case 64
                Report_Viewer2 = New Portrait_Directory_03
            Case 65
                Report_Viewer2 = New Portrait_Directory_04
            Case 66
                Report_Viewer2 = New Portrait_Directory_05
            Case 67
                Report_Viewer2 = New Portrait_Directory_06
            Case 68
                Report_Viewer2 = New Portrait_Directory_07
            Case 69
                Report_Viewer2 = New Portrait_Directory_08
            Case 70
                Report_Viewer2 = New Portrait_Directory_09
            Case 71
                Report_Viewer2 = New Portrait_Directory_10
            Case 72
                Report_Viewer2 = New Portrait_Booklet_04
            Case 73
                Report_Viewer2 = New Portrait_Booklet_05
            Case 74
                Report_Viewer2 = New Portrait_Booklet_06
            ' Case 143 sits among the booklet cases although its number is out of sequence. It
            ' still matches only the exact value 143, so moving it elsewhere in the Select would
            ' change nothing.
            Case 143
                Report_Viewer2 = New Portrait_Booklet_07

            Case 75
                Report_Viewer2 = New Birthday_Report
            Case 76
                Report_Viewer2 = New Occupation_Report
            Case 77
                Report_Viewer2 = New Status_Report
            Case 78
                Report_Viewer2 = New In_Group_Report
            Case 79
                Report_Viewer2 = New Ministry_Report
            Case 80
                Report_Viewer2 = New Medical_Report
            Case 81
                Report_Viewer2 = New Relationship_Report
            Case 82
                Report_Viewer2 = New Individual_Date_Report
            Case 83
                Report_Viewer2 = New Flexi_Report
            Case 84
                Report_Viewer2 = New Sms_List_Report
            Case 85
                Report_Viewer2 = New Email_List_Report
            Case 86
                Report_Viewer2 = New Family_Group_Report
            Case 87
                Report_Viewer2 = New Family_Contacts_Report
            Case 88
                Report_Viewer2 = New Family_Events_Report
            Case 89
                Report_Viewer2 = New Family_Dates_Report
            Case 90
                Report_Viewer2 = New Family_Visitation_Report
            Case 91
                Report_Viewer2 = New Created_Report
            Case 92
                Report_Viewer2 = New Preferred_Name
            Case 93
                Report_Viewer2 = New School_Year
            Case 94
                Report_Viewer2 = New All_Information_Report
            Case 95
                Report_Viewer2 = New All_Status_Report
            Case 96
                Report_Viewer2 = New All_Individual_Group_Report
            Case 97
                Report_Viewer2 = New All_Ministry_Report
            Case 98
                Report_Viewer2 = New All_Medical_Report
            Case 99
                Report_Viewer2 = New All_Relationship_Report
            Case 100
                Report_Viewer2 = New All_Individual_Date_Report
            Case 101
                Report_Viewer2 = New All_Flexi_Report
            Case 102
                Report_Viewer2 = New All_Sms_Report
            Case 103
                Report_Viewer2 = New All_Email_Report
            Case 104
                Report_Viewer2 = New All_Family_Group_Report
            Case 105
                Report_Viewer2 = New All_Family_Date_Report
            Case 106
                Report_Viewer2 = New Group_with_Leader1                        ' group specific all info      regardless
            Case 107
                Report_Viewer2 = New Group_with_Leader2                        ' same as above with family group field
            Case 108
                Report_Viewer2 = New Group_All_Details                     ' group specific details all info with family
            Case 109
                Report_Viewer2 = New Group_All_Details_with_Personal_Details1         ' group specific details group info with family
            Case 110
                Report_Viewer2 = New Group_All_Details_with_Personal_Details2
            Case 111
                Report_Viewer2 = New Group_History_By_People
            Case 112
                Report_Viewer2 = New Group_History_By_Group
            Case 113
                Report_Viewer2 = New Manual_Report
            Case 114
                Report_Viewer2 = New Family_Memo_Report
            Case 115
                Report_Viewer2 = New Family_NoteBook_Report

            ' Cases 116 to 140 select the analysis report classes. Those with Tagged in the name
            ' are 127 to 129, and those with Stats in the name are 136 to 140.
            Case 116
                Report_Viewer2 = New Analysis_Status
            Case 117
                Report_Viewer2 = New Analysis_Indiviudal_Group
            Case 118
                Report_Viewer2 = New Analysis_Ministry
            Case 119
                Report_Viewer2 = New Analysis_Medical
            Case 120
                Report_Viewer2 = New Analysis_Relationship
            Case 121
                Report_Viewer2 = New Analysis_Individual_Date
            Case 122
                Report_Viewer2 = New Analysis_Flexi_Field
            Case 123
                Report_Viewer2 = New Analysis_SMS
            Case 124
                Report_Viewer2 = New Analysis_Email
            Case 125
                Report_Viewer2 = New Analysis_Family_Group
            Case 126
                Report_Viewer2 = New Analysis_Family_Date
            Case 127
                Report_Viewer2 = New Analysis_Individual_Date_Tagged
            Case 128
                Report_Viewer2 = New Analysis_Flexi_Field_Tagged
            Case 129
                Report_Viewer2 = New Analysis_Family_Date_Tagged
            Case 130
                Report_Viewer2 = New Analysis_Map_Density
            Case 131
                Report_Viewer2 = New Analysis_Map_Distance
            Case 132
                Report_Viewer2 = New Analysis_School_Year


            Case 133
                Report_Viewer2 = New Analysis_Occupation

            Case 134
                Report_Viewer2 = New Analysis_Residential_Suburb
            Case 135
                Report_Viewer2 = New Analysis_Postal_Suburb
            Case 136
                Report_Viewer2 = New Analysis_Individual_Date_Stats

            Case 137
                Report_Viewer2 = New Analysis_Family_Date_Stats

            Case 138
                Report_Viewer2 = New Analysis_Birth_Date_Stats
            Case 139
                Report_Viewer2 = New Analysis_People_Stats

            Case 140
                Report_Viewer2 = New Analysis_Condition_Stats

            Case 141
                ' Cases 141, 142 and 144 continue the portrait numbering with suffixes 11, 12 and
                ' 13, while 143 is handled above as a booklet.
                Report_Viewer2 = New Portrait_details_11

            Case 142
                Report_Viewer2 = New Portrait_Directory_12

            Case 144
                Report_Viewer2 = New Portrait_Directory_13

            Case 145
                Report_Viewer2 = New Exchange_Names_Report

            Case 146
                Report_Viewer2 = New Exchange_Phone_Email

            ' 500 is the only case outside the 1 to 146 range, so a caller must set exactly 500 to
            ' get this report.
            Case 500
                Report_Viewer2 = New People_to_Group_Relationship

        End Select


    End Sub
End Module
