' Builds a one-page analysis of how far the records in Master_Table lie from a chosen map
' reference, counting them into 26 distance bands split by an age rule. At report start,
' map_distance_setup_analysis turns the starting reference into grid numbers. Each row is then
' classified from its family members' ages or positions, measured with map_distance_find2 and
' tallied, along with the shortest, longest and average distances. The band counts and their
' percentages are pushed into the labels by name prefix. FetchData supplies a single detail record
' per run, and convert formats distances to one truncated decimal place.
Partial Public Class Analysis_Map_Distance
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Adult13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_p13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Child13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents C_p13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Range26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Adult26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_p26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Child26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents C_p26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents longest_l As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents shortest_l As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average_l As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label


    ''' <summary>
    ''' Every label value is computed here, before any data is fetched. The setup calls come before
    ''' the loop that measures distances.
    ''' </summary>
    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Starts high so the first measured distance replaces it. If nothing is measured it is
        ' still 99999 after the loop and is reset to 0.
        Dim shortest_s As Single = 99999.0#

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Dim sort_date As Date
        sort_date = PassB

        Dim bob As Integer = 0

        Dim age_error As Integer
        Dim longest_s As Single = 0
        Dim average_s As Single = 0.0
        Dim adult As Integer
        Dim children As Integer
        Dim i As Integer
        Dim Position As Integer

        Dim birth_date As String
        Dim ref_points As Integer
        Dim counter As Integer

        ' pass3 is the age threshold and PassB the analysis date, which is also used for every age
        ' worked out below.
        age_description.Text = "Adult age is determined when a person turns " & CStr(pass3) & " based on an analysis date of " & Date_Short_Time(PassB)

        Search_Details.Text = "Analysis starting point = Map: " & CStr(pass5) & "     Ref: " & PassC & " "
        ' PassD is added in brackets only when it is not empty.
        If Len(PassD) > 0 Then Search_Details.Text = Search_Details.Text & "(" & PassD & ")"

        map_distance_setup_analysis()
        setup_Map_scale()


        DB_Access.Report_DB({"Qry_map_distance_denisity", "tbl_address"}, {"XX", "XX2"})

        ' Every row counts in this total, including rows whose distance later comes back as -1.
        Total_Found = Master_Table.Rows.Count

        ' Column 3 of each row is the person_id used to fetch family members, and column 2 is the
        ' reference passed to map_distance_find2.
        For counter = 0 To Master_Table.Rows.Count - 1
            ' Both flags are reset for each row and only ever set to 1, so a row adds at most one
            ' to each band counter however many members match.
            adult = 0
            children = 0
            Position = Master_Table.Rows(counter)(3)
            ref_points = Master_Table.Rows(counter)(2)

            For Each mRow1 In Family_Data_Reports.Family_Table_Data("XX", "person_id=" & Position)

                birth_date = DataRow_Retrieve_Data.Mrow(mRow1, "birthdate")

                If Len(birth_date) > 0 Then
                    i = Common_Dates.Workout_Age(birth_date, sort_date)
                    ' An age of 140 or more is treated like a missing birth date and falls back on
                    ' position1.
                    If i < 140 Then
                        ' i > pass3 - 1 means an age of pass3 or more. With pass3 = 18, an age of
                        ' 18 sets the children flag and 17 sets the adult flag.
                        If i > (pass3 - 1) Then
                            children = 1
                        Else
                            adult = 1
                        End If
                    Else
                        ' A position1 below 3 sets the children flag; 3 or more sets the adult
                        ' flag.
                        If CInt(DataRow_Retrieve_Data.Mrow(mRow1, "position1")) < 3 Then ' children
                            children = 1
                        Else ' adults 
                            adult = 1
                        End If
                    End If
                Else  'No birth date datd
                    If CInt(DataRow_Retrieve_Data.Mrow(mRow1, "position1")) < 3 Then ' children
                        children = 1
                    Else ' adults 
                        adult = 1
                    End If

                End If

            Next


            ' map_distance_find2 leaves its result in distance. A value of -1 marks a row that
            ' could not be measured; it is counted in age_error and kept out of the bands and
            ' statistics.
            map_distance_find2(ref_points)

            If distance = -1 Then
                age_error = age_error + 1
            Else
                i = 0
                ' Finds the first band whose bound m_scale(i) is greater than the distance, and
                ' anything beyond all bounds lands in band 25. With bounds 1 and 2 in bands 0 and
                ' 1, both 1.5 and exactly 1 go to band 1.
                Do
                    If m_scale(i) > distance Then
                        ' The children flag feeds m_adults and the adult flag feeds m_children, so
                        ' a member aged pass3 or more is tallied in m_adults.
                        m_adults(i) = m_adults(i) + children
                        m_children(i) = m_children(i) + adult
                        Exit Do
                    Else
                        If i = 25 Then
                            m_adults(i) = m_adults(i) + children
                            m_children(i) = m_children(i) + adult
                            Exit Do
                        End If
                    End If
                    i = i + 1
                Loop While i <= 25

                ' bob counts the measured rows and is the divisor for the average.
                If distance < shortest_s Then shortest_s = distance
                If distance > longest_s Then longest_s = distance
                average_s = average_s + distance
                bob = bob + 1
            End If
        Next

        ' wrap up information

        If shortest_s = 99999.0# Then shortest_s = 0

        ' The count with a distance is the total minus the -1 rows held in age_error.
        R_Total.Text = CStr(Total_Found)
        r_With.Text = CStr(Total_Found - age_error)
        R_Without.Text = CStr(age_error)

        shortest_l.Text = convert(shortest_s) & "km"
        longest_l.Text = convert(longest_s) & "km"
        ' Avoids dividing by zero when no row was measured.
        If bob > 0 Then
            average_l.Text = convert(average_s / bob) & "km"
        Else
            average_l.Text = "0.0km"
        End If

        ' Percentages are taken over measured rows only, not over Total_Found.
        For i = 0 To 25
            m_adults_percentage(i) = Percentage_Calc(m_adults(i), Total_Found - age_error)
        Next

        For i = 0 To 25
            m_child_percentage(i) = Percentage_Calc(m_children(i), Total_Found - age_error)
        Next

        ' Each array goes out with a prefix matching the label names declared above, such as
        ' Range26, Adult13 and a_p13.
        Place_Report_Variable_string(Me, "RANGE", Distance_L)
        Place_Report_Variable_integer(Me, "ADULT", m_adults)
        Place_Report_Variable_single(Me, "A_P", m_adults_percentage)
        Place_Report_Variable_integer(Me, "CHILD", m_children)
        Place_Report_Variable_single(Me, "C_P", m_child_percentage)

    End Sub

    ''' <summary>
    ''' Gives one detail record per run. From pos = -1, the first call moves it to 0 and returns a
    ''' record. The second moves it to 1, signals EOF and puts pos back to -1, so the next run
    ''' behaves the same.
    ''' </summary>
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1

        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As System.EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As System.EventArgs) Handles Detail1.Format


    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' Cuts the text from Str to one decimal place rather than rounding. Str(12.39) gives " 12.39",
    ''' which becomes " 12.3" and then "12.3"; 7 gives " 7.0" and then "7.0"; 0.5 gives " .5", then
    ''' ".5" and finally "0.5".
    ''' </summary>
    Private Function convert(k As Single) As String
        Dim i As Integer
        Dim s1 As String

        ' workout dec
        s1 = Str(k)
        ' Keeps the text up to one character after the decimal point. Whole numbers get ".0" added
        ' instead.
        i = InStr(s1, ".")
        If i > 0 Then
            s1 = Mid(s1, 1, i + 1)
        Else
            s1 = s1 & ".0"
        End If

        ' remove 1st space
        i = Len(s1)
        ' Drops the first character, which for a non-negative value is the space Str puts where a
        ' sign would go.
        If i > 0 Then
            s1 = Right(s1, i - 1)
            ' check if dec is less than 1
            If Left(s1, 1) = "." Then s1 = "0" & s1
        End If
        convert = s1
    End Function

    ''' <summary>
    ''' Turns the starting reference PassC and the map's top and side scales into numbers, and finds
    ''' map pass5 in the map_pos grid. The results are stored in the Mapping_Distance_ variables.
    ''' </summary>
    Sub map_distance_setup_analysis()

        Dim temp_s As String
        Dim temp_1 As String
        Dim temp_2 As String

        ' code to convert middle row into letter
        temp_s = Trim(PassC) & "   "
        ' The trailing spaces pad the reference so the one- and two-character extracts below
        ' always have text to read.
        map_convert(temp_s)

        temp_1 = CommonFunction.Left1(temp_s, 1)
        temp_2 = Mid1(temp_s, 2, 2)

        ' convert start position into no #
        Dim b As Integer
        ' Letters become 1-based column numbers, with A = 1.
        b = Asc(temp_1) - 64

        If Map_bypass_I_O = -1 And temp_1 > "H" Then b = b - 1
        If Map_bypass_I_O = -1 And temp_1 > "N" Then b = b - 1

        ' Str puts a leading space before the number, so Mapping_Distance_Ref_Top holds text such
        ' as " 9".
        temp_1 = Str(b)

        b = Asc(Map_top_scale) - 64
        If Map_bypass_I_O = -1 And Map_top_scale > "H" Then b = b - 1
        If Map_bypass_I_O = -1 And Map_top_scale > "N" Then b = b - 1

        Dim c As Integer
        c = Val(Map_side_scale)

        Dim aa, bb As Integer
        ' Searches the 9 by 11 map_pos grid row by row. When the inner loop ends without a match,
        ' bb reaches 12, so bb < 12 means pass5 was found and its 1-based row and column are
        ' stored. With no match, jj and kk keep their earlier values.
        For aa = 1 To 9
            For bb = 1 To 11
                If map_pos(aa - 1, bb - 1) = pass5 Then Exit For
            Next
            If bb < 12 Then
                Mapping_Distance_jj = aa
                Mapping_Distance_kk = bb
                Exit For
            End If
        Next

        Mapping_Distance_Ref_Top = temp_1
        Mapping_Distance_Ref_Side = temp_2

        Mapping_Distance_m_top = b
        Mapping_Distance_mside = c

    End Sub
End Class
