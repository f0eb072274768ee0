' Builds a single-page age statistics report from the shared master table. When the report starts,
' it reads each master row and finds that person's or student's birth date rows. From each usable
' date it works out an age in whole years, adds it to the adult or child totals and counts it in
' one of seventeen five-year bands. It then fills text boxes with the averages and the
' unknown-date and unknown-year counts, writes band counts and percentages into report fields and
' draws two charts. FetchData supplies exactly one record, so the detail section prints once using
' the values set at start.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Chart
Imports GrapeCity.ActiveReports.Chart.Graphics


Public Class Class_Birth_Date_Stats1

    ''' <summary>
    ''' Record cursor for FetchData: -1 means no record has been handed out yet, and 0 means the
    ''' single record is current.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    ''' <summary>
    ''' Does all the report's work before any section prints. Every text box, report field and chart
    ''' value is set here, so the sections and the FetchData handler only lay out values computed in
    ''' this method.
    ''' </summary>
    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Startup_Shutdown.Table_Switch(1) = -1
        Startup_Shutdown.Table_Switch(2) = -1
        A_Tables_To_Run.Setup_Class_Report_Data_Tables()
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, -1)

        ' set up the report headings

        Dim Current_Date As Date = Startup_Shutdown.PassB
        ' Age is compared with this threshold inclusively: with adult_age 18, a person aged 18
        ' counts as an adult and one aged 17 as a child.
        Dim adult_age As Integer = Startup_Shutdown.pass3
        Dim Found_Record As Integer
        Dim unknown_date As Integer = 0
        Dim unknown_year As Integer = 0

        Age_Description.Text = "Adult age is determined when a person turns " & adult_age & " based on today's date being " & Date_Short_Time(Startup_Shutdown.PassB)
        ' Counts every master row, whether or not it has a usable birth date. This is the base
        ' that unknown dates are later subtracted from.
        Total_Found = Startup_Shutdown.Master_Table.Rows.Count

        Dim Person_Id As Integer
        Dim Lcounter As Integer
        Dim T_bdate As String
        Dim Current_Age As Integer
        Dim Current_Millineum As Integer
        Dim Adult_Total As Integer = 0
        Dim Child_Total As Integer = 0
        Dim Adult_Count As Integer = 0
        Dim Child_Count As Integer = 0
        For Lcounter = 0 To Startup_Shutdown.Master_Table.Rows.Count - 1
            ' Mode 1 rows are people whose birth dates are looked up by Person_Id in table C.
            ' Every other row is treated as a student and looked up by Student_Id in table B.
            If CInt(Startup_Shutdown.Master_Table.Rows(Lcounter).Item("Mode")) = 1 Then
                Person_Id = Startup_Shutdown.Master_Table.Rows(Lcounter).Item("Person_Id")
                Found_Record = 0
                ' Str puts a leading space before a non-negative number, so the filter reads like
                ' "person_id= 42". Each matching row with a valid date is counted separately, so a
                ' person with two dated rows adds two ages.
                For Each Birth_Row As DataRow In Startup_Shutdown.DtsetMV0.Tables("C").Select("person_id=" & Str(Person_Id))

                    ' cycle through all birth dates and error check them first
                    T_bdate = Date_Short_Time(Mrow(Birth_Row, "birthdate"))

                    ' An empty date stops the search for this person. If it is the first row,
                    ' Found_Record is still 0, so the person counts as an unknown date.
                    If Len(T_bdate) = 0 Then Exit For

                    ' A date whose text contains 1800 is counted as an unknown year. Setting
                    ' Found_Record here keeps the same person from also being counted as an
                    ' unknown date, and no age band is added.
                    If InStr(T_bdate, "1800") > 0 Then
                        Found_Record = -1
                        unknown_year = unknown_year + 1
                        Exit For

                    End If

                    ' Under Option Strict Off, the formatted text is converted implicitly back to
                    ' a Date, using the current culture's date format.
                    Dim birth_date As Date = T_bdate

                    ' do some statistics here
                    Found_Record = -1
                    ' The age bands, the adult/child split and the averages all use the whole years
                    ' completed.
                    Current_Millineum = Workout_Age(birth_date, Current_Date)
                    Current_Age = Current_Millineum


                    ' lets work out the average age of the children based on todays date vs current age
                    If Current_Age >= adult_age Then
                        ' Running sum and count of adult ages. These feed the adult average and,
                        ' together with the child figures, the overall average.
                        Adult_Total = Adult_Total + Current_Age
                        Adult_Count = Adult_Count + 1

                    Else
                        Child_Total = Child_Total + Current_Age
                        Child_Count = Child_Count + 1
                    End If

                    ' Below are not child ages but used to create array
                    If Current_Millineum <= 5 Then
                        ' Each band includes its upper bound: age 5 goes to band 0, age 6 to band
                        ' 1, age 80 to band 15 and age 81 to band 16. Exactly one of the seventeen
                        ' tests matches any given age.
                        Age(0) = Age(0) + 1
                    End If
                    If Current_Millineum > 5 And Current_Millineum <= 10 Then
                        Age(1) = Age(1) + 1
                    End If
                    If Current_Millineum > 10 And Current_Millineum <= 15 Then
                        Age(2) = Age(2) + 1
                    End If
                    If Current_Millineum > 15 And Current_Millineum <= 20 Then
                        Age(3) = Age(3) + 1
                    End If
                    If Current_Millineum > 20 And Current_Millineum <= 25 Then
                        Age(4) = Age(4) + 1
                    End If
                    If Current_Millineum > 25 And Current_Millineum <= 30 Then
                        Age(5) = Age(5) + 1
                    End If
                    If Current_Millineum > 30 And Current_Millineum <= 35 Then
                        Age(6) = Age(6) + 1
                    End If
                    If Current_Millineum > 35 And Current_Millineum <= 40 Then
                        Age(7) = Age(7) + 1
                    End If
                    If Current_Millineum > 40 And Current_Millineum <= 45 Then
                        Age(8) = Age(8) + 1
                    End If
                    If Current_Millineum > 45 And Current_Millineum <= 50 Then
                        Age(9) = Age(9) + 1
                    End If
                    If Current_Millineum > 50 And Current_Millineum <= 55 Then
                        Age(10) = Age(10) + 1
                    End If
                    If Current_Millineum > 55 And Current_Millineum <= 60 Then
                        Age(11) = Age(11) + 1
                    End If
                    If Current_Millineum > 60 And Current_Millineum <= 65 Then
                        Age(12) = Age(12) + 1
                    End If
                    If Current_Millineum > 65 And Current_Millineum <= 70 Then
                        Age(13) = Age(13) + 1
                    End If
                    If Current_Millineum > 70 And Current_Millineum <= 75 Then
                        Age(14) = Age(14) + 1
                    End If
                    If Current_Millineum > 75 And Current_Millineum <= 80 Then
                        Age(15) = Age(15) + 1
                    End If
                    If Current_Millineum > 80 Then
                        Age(16) = Age(16) + 1
                    End If

                Next
                ' if we cannot find ANY birth date at all then flag the unknown date marker
                If Found_Record = 0 Then
                    ' Reached when table C has no rows for this person or the first row has an
                    ' empty date.
                    unknown_date = unknown_date + 1
                End If
            Else
                ' its a student
                Dim student_id As Integer = Startup_Shutdown.Master_Table.Rows(Lcounter).Item("Student_Id")
                ' Same steps as the person branch, but against table B keyed by Student_id. Any
                ' change to the validation or banding has to be made in both branches.
                Found_Record = 0
                ' ok time to enter the data extracted from the database
                For Each Birth_Row As DataRow In Startup_Shutdown.DtsetMV0.Tables("B").Select("Student_id=" & Str(student_id))

                    ' cycle through all birth dates and error check them first
                    T_bdate = Date_Short_Time(Mrow(Birth_Row, "birthdate"))

                    If Len(T_bdate) = 0 Then Exit For

                    If InStr(T_bdate, "1800") > 0 Then
                        Found_Record = -1
                        unknown_year = unknown_year + 1
                        Exit For

                    End If

                    Dim birth_date As Date = T_bdate

                    ' OK We are sure of the record so
                    ' do some statistics here
                    Found_Record = -1
                    ' Students use the same whole-year age and the same adult threshold, so both
                    ' kinds of row are pooled into one set of totals and bands.
                    Current_Millineum = Workout_Age(birth_date, Current_Date)
                    Current_Age = Current_Millineum


                    ' lets work out the average age of the children based on todays date vs current age


                    If Current_Age >= adult_age Then
                        Adult_Total = Adult_Total + Current_Age
                        Adult_Count = Adult_Count + 1

                    Else
                        Child_Total = Child_Total + Current_Age
                        Child_Count = Child_Count + 1
                    End If


                    ' Below are not child ages but used to create array
                    If Current_Millineum <= 5 Then
                        Age(0) = Age(0) + 1
                    End If
                    If Current_Millineum > 5 And Current_Millineum <= 10 Then
                        Age(1) = Age(1) + 1
                    End If
                    If Current_Millineum > 10 And Current_Millineum <= 15 Then
                        Age(2) = Age(2) + 1
                    End If
                    If Current_Millineum > 15 And Current_Millineum <= 20 Then
                        Age(3) = Age(3) + 1
                    End If
                    If Current_Millineum > 20 And Current_Millineum <= 25 Then
                        Age(4) = Age(4) + 1
                    End If
                    If Current_Millineum > 25 And Current_Millineum <= 30 Then
                        Age(5) = Age(5) + 1
                    End If
                    If Current_Millineum > 30 And Current_Millineum <= 35 Then
                        Age(6) = Age(6) + 1
                    End If
                    If Current_Millineum > 35 And Current_Millineum <= 40 Then
                        Age(7) = Age(7) + 1
                    End If
                    If Current_Millineum > 40 And Current_Millineum <= 45 Then
                        Age(8) = Age(8) + 1
                    End If
                    If Current_Millineum > 45 And Current_Millineum <= 50 Then
                        Age(9) = Age(9) + 1
                    End If
                    If Current_Millineum > 50 And Current_Millineum <= 55 Then
                        Age(10) = Age(10) + 1
                    End If
                    If Current_Millineum > 55 And Current_Millineum <= 60 Then
                        Age(11) = Age(11) + 1
                    End If
                    If Current_Millineum > 60 And Current_Millineum <= 65 Then
                        Age(12) = Age(12) + 1
                    End If
                    If Current_Millineum > 65 And Current_Millineum <= 70 Then
                        Age(13) = Age(13) + 1
                    End If
                    If Current_Millineum > 70 And Current_Millineum <= 75 Then
                        Age(14) = Age(14) + 1
                    End If
                    If Current_Millineum > 75 And Current_Millineum <= 80 Then
                        Age(15) = Age(15) + 1
                    End If
                    If Current_Millineum > 80 Then
                        Age(16) = Age(16) + 1
                    End If


                Next
                ' if we cannot find ANY birth date at all then flag the unknown date marker
                If Found_Record = 0 Then
                    ' Students with no birth rows, or whose first row is empty, are counted with
                    ' the people in the same unknown-date total.
                    unknown_date = unknown_date + 1
                End If

            End If

        Next

        People_without_group = Total_Found - People_with_group

        ' Each call gets a summed age and its count. The overall figure pools both groups: adult
        ' ages 40 and 50 plus a child of 10 give 100 over 3.
        average_adult.Text = average_calc(Adult_Total, Adult_Count)
        average_child.Text = average_calc(Child_Total, Child_Count)
        average_age.Text = average_calc(Adult_Total + Child_Total, Adult_Count + Child_Count)

        ' print group analysis data here
        Total_done.Text = Total_Found
        ' put unknown_date counters here
        Me.unknown_date.Text = unknown_date
        ' Me is needed here because local variables with the same names as the text boxes hide
        ' those controls.
        Me.unknown_year.Text = unknown_year
        ' calcuate all the percentages here
        For Lcounter = 0 To 16
            ' The percentage base excludes unknown dates but keeps unknown years, which have no
            ' band. For example, 100 rows with 10 unknown dates and 18 people in a band gives 18
            ' of 90.
            R_Percentage(Lcounter) = Percentage_Calc(Age(Lcounter), (Total_Found - unknown_date))
        Next
        ' This proc below must go at start, i pump values up which are then used in second proc this must be run first to add the right values
        ' Otherwise blank values are added for percentages

        ' These 2 prints the data into the report
        Place_Report_Variable_integer(Me, "AMOUNT", Age)
        ' Both arrays are placed in index order, band 0 to 16, so field positions must match the
        ' band order used above.
        Place_Report_Variable_single(Me, "PERCENTAGE", R_Percentage)

        Dim settings1 As String = "People"
        Dim settings2 As String = "Age Range"
        Dim settings3 As Integer = 1
        Dim settings4 As Integer = 5
        Dim settings5 As Integer = -1
        ' Seventeen labels that line up index for index with Age. The shared endpoints such as 5
        ' in "0-5" and "5-10" belong to the lower band, following the tests above.
        Dim settings6 As String() = {"0-5", "5-10", "10-15", "15-20", "20-25", "25-30", "30-35", "35-40", "40-45", "45-50", "50-55", "55-60", "60-65", "65-70", "70-75", "75-80", "80+"}

        ' First chart plots the seventeen band counts against the age range labels.
        Chart_manage(ChartControl1, settings1, settings2, Age, settings6, settings3, settings4, settings5)

        settings1 = "Average Age (Years)"
        settings2 = ""
        settings3 = 1
        settings4 = 3
        settings5 = 0
        ' The averages are read back from the text boxes with Val and CInt, so the bars show whole
        ' numbers. CInt rounds half to even, so 12.5 becomes 12 and 12.6 becomes 13. The order
        ' here is child, adult, total, matching settings7.
        Dim Average_Int() As Integer = {CInt(Val(average_child.Text)), CInt(Val(average_adult.Text)), CInt(Val(average_age.Text))}
        Dim settings7() As String = {"Child", "Adult", "Total"}

        ' Second chart plots the three rounded averages against their Child, Adult and Total
        ' labels.
        Chart_manage(ChartControl2, settings1, settings2, Average_Int, settings7, settings3, settings4, settings5)

    End Sub

    ''' <summary>
    ''' The first call moves pos to 0 and returns one record. The second call moves it to 1, signals
    ''' the end of data and puts pos back to -1, so the report can run again.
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

    ''' <summary>
    ''' VB array bounds give 17 elements, indexes 0 to 16, matching the seventeen bands and chart
    ''' labels. These arrays are filled during ReportStart.
    ''' </summary>
    Dim Age(16) As Integer
    Dim R_Percentage(16) As Single

#Region "Code_And_Field_Region"
#End Region

#Region "Obsolute_code"

#End Region

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Fills the page number box each time a page footer is laid out.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        ' Lays out the title, logo and header line just before the report header prints.
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' No per-record formatting; the detail values are all set in ReportStart.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
