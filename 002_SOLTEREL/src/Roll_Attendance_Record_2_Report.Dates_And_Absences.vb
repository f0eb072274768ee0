' Fills the dated columns and the absence legend of a GrapeCity ActiveReports SectionReport page.
' Load_In_Dates walks row indices from 0 through Startup_Shutdown.MaxRowSV. For each row it writes
' the formatted roll_date from DB_Family_View_Single into one of 41 numbered date labels, shows
' that slot's divider, date and output controls, and copies the same text into date_records by
' slot number. Load_in_Absent_Reasons writes up to four lettered legend entries from attend_active
' and attend_Name, and hides them all when Startup_Shutdown.Gallanex_baptist_option is -1.
' reset_output blanks the 41 output cells and leaves dates, visibility and date_records as they
' are.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Roll_Attendance_Record_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Load_In_Dates()"

    ''' <summary>
    ''' Fills the date columns left to right, one per row index from 0 through
    ''' Startup_Shutdown.MaxRowSV, then shows the divider of the first unused slot. The method only
    ''' ever sets Visible to True, so columns beyond the row count keep whatever visibility they had
    ''' before the call. For example, with MaxRowSV = 2, rows 0, 1 and 2 fill slots 1, 2 and 3, and
    ''' x ends at 4. divider4 is then shown as well, though date4 and output4 are not.
    ''' </summary>
    Public Sub Load_In_Dates()

        ' the problem with loading all the dates in at once is the number of dates returned will vary from family to family, depending on the number of lesson delivered

        Dim x As Integer
        ' y is the row index handed to ViewSV; x, not y, picks which numbered controls receive
        ' that row.
        Dim y As Integer

        ' Holds one row's formatted date, so the label and date_records get the identical string
        ' from a single formatting call.
        Dim loop_y As String

        ' x is the 1-based slot number and y the 0-based row index, so inside the loop x is always
        ' y + 1. x must start at 1 because there is no slot 0.
        x = 1
        ' The upper bound is inclusive. A bound of -1 runs no iterations and leaves x at 1, which
        ' the trailing Select treats as having no columns.
        For y = 0 To Startup_Shutdown.MaxRowSV

            ' Only slots 1 to 41 have cases, so from the 42nd row on nothing matches. Those rows
            ' are neither read from ViewSV nor shown, and the loop just keeps counting.
            Select Case x

                Case 1
                    ' Each case repeats the same steps for its own numbered controls, so a change
                    ' to one slot's behaviour has to be copied into all 41 cases to stay
                    ' consistent.
                    divider1.Visible = True
                    date1.Visible = True
                    output1.Visible = True
                    ' Row y's roll_date is passed through Common_Dates.Date_Short_Time before
                    ' display, and the text it returns is what the column heading shows.
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date1.Text = loop_y
                    ' date_records is indexed by slot, not by row, so it runs from 1 to at most 41
                    ' and element 0 is never written here. Once 41 rows are present, it needs an
                    ' upper bound of 41 or more.
                    date_records(x) = loop_y
                Case 2
                    divider2.Visible = True
                    date2.Visible = True
                    output2.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date2.Text = loop_y
                    date_records(x) = loop_y
                Case 3
                    divider3.Visible = True
                    date3.Visible = True
                    output3.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date3.Text = loop_y
                    date_records(x) = loop_y
                Case 4
                    divider4.Visible = True
                    date4.Visible = True
                    output4.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date4.Text = loop_y
                    date_records(x) = loop_y
                Case 5
                    divider5.Visible = True
                    date5.Visible = True
                    output5.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date5.Text = loop_y
                    date_records(x) = loop_y
                Case 6
                    divider6.Visible = True
                    date6.Visible = True
                    output6.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date6.Text = loop_y
                    date_records(x) = loop_y
                Case 7
                    divider7.Visible = True
                    date7.Visible = True
                    output7.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date7.Text = loop_y
                    date_records(x) = loop_y
                Case 8
                    divider8.Visible = True
                    date8.Visible = True
                    output8.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date8.Text = loop_y
                    date_records(x) = loop_y
                Case 9
                    divider9.Visible = True
                    date9.Visible = True
                    output9.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date9.Text = loop_y
                    date_records(x) = loop_y
                Case 10
                    divider10.Visible = True
                    date10.Visible = True
                    output10.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date10.Text = loop_y
                    date_records(x) = loop_y
                Case 11
                    divider11.Visible = True
                    date11.Visible = True
                    output11.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date11.Text = loop_y
                    date_records(x) = loop_y
                Case 12
                    divider12.Visible = True
                    date12.Visible = True
                    output12.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date12.Text = loop_y
                    date_records(x) = loop_y
                Case 13
                    divider13.Visible = True
                    date13.Visible = True
                    output13.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date13.Text = loop_y
                    date_records(x) = loop_y
                Case 14
                    divider14.Visible = True
                    date14.Visible = True
                    output14.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date14.Text = loop_y
                    date_records(x) = loop_y
                Case 15
                    divider15.Visible = True
                    date15.Visible = True
                    output15.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date15.Text = loop_y
                    date_records(x) = loop_y
                Case 16
                    divider16.Visible = True
                    date16.Visible = True
                    output16.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date16.Text = loop_y
                    date_records(x) = loop_y
                Case 17
                    divider17.Visible = True
                    date17.Visible = True
                    output17.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date17.Text = loop_y
                    date_records(x) = loop_y
                Case 18
                    divider18.Visible = True
                    date18.Visible = True
                    output18.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date18.Text = loop_y
                    date_records(x) = loop_y
                Case 19
                    divider19.Visible = True
                    date19.Visible = True
                    output19.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date19.Text = loop_y
                    date_records(x) = loop_y
                Case 20
                    divider20.Visible = True
                    date20.Visible = True
                    output20.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date20.Text = loop_y
                    date_records(x) = loop_y
                Case 21
                    divider21.Visible = True
                    date21.Visible = True
                    output21.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date21.Text = loop_y
                    date_records(x) = loop_y
                Case 22
                    divider22.Visible = True
                    date22.Visible = True
                    output22.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date22.Text = loop_y
                    date_records(x) = loop_y
                Case 23
                    divider23.Visible = True
                    date23.Visible = True
                    output23.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date23.Text = loop_y
                    date_records(x) = loop_y
                Case 24
                    divider24.Visible = True
                    date24.Visible = True
                    output24.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date24.Text = loop_y
                    date_records(x) = loop_y
                Case 25
                    divider25.Visible = True
                    date25.Visible = True
                    output25.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date25.Text = loop_y
                    date_records(x) = loop_y
                Case 26
                    divider26.Visible = True
                    date26.Visible = True
                    output26.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date26.Text = loop_y
                    date_records(x) = loop_y
                Case 27
                    divider27.Visible = True
                    date27.Visible = True
                    output27.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date27.Text = loop_y
                    date_records(x) = loop_y
                Case 28
                    divider28.Visible = True
                    date28.Visible = True
                    output28.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date28.Text = loop_y
                    date_records(x) = loop_y
                Case 29
                    divider29.Visible = True
                    date29.Visible = True
                    output29.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date29.Text = loop_y
                    date_records(x) = loop_y
                Case 30
                    divider30.Visible = True
                    date30.Visible = True
                    output30.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date30.Text = loop_y
                    date_records(x) = loop_y
                Case 31
                    divider31.Visible = True
                    date31.Visible = True
                    output31.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date31.Text = loop_y
                    date_records(x) = loop_y
                Case 32
                    divider32.Visible = True
                    date32.Visible = True
                    output32.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date32.Text = loop_y
                    date_records(x) = loop_y
                Case 33
                    divider33.Visible = True
                    date33.Visible = True
                    output33.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date33.Text = loop_y
                    date_records(x) = loop_y
                Case 34
                    divider34.Visible = True
                    date34.Visible = True
                    output34.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date34.Text = loop_y
                    date_records(x) = loop_y
                Case 35
                    divider35.Visible = True
                    date35.Visible = True
                    output35.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date35.Text = loop_y
                    date_records(x) = loop_y
                Case 36
                    divider36.Visible = True
                    date36.Visible = True
                    output36.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date36.Text = loop_y
                    date_records(x) = loop_y
                Case 37
                    divider37.Visible = True
                    date37.Visible = True
                    output37.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date37.Text = loop_y
                    date_records(x) = loop_y
                Case 38
                    divider38.Visible = True
                    date38.Visible = True
                    output38.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date38.Text = loop_y
                    date_records(x) = loop_y
                Case 39
                    divider39.Visible = True
                    date39.Visible = True
                    output39.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date39.Text = loop_y
                    date_records(x) = loop_y
                Case 40
                    divider40.Visible = True
                    date40.Visible = True
                    output40.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date40.Text = loop_y
                    date_records(x) = loop_y


                ' Slot 41 is the last that takes a date. A 42nd row brings x to 42 with no
                ' matching case, and every later row is dropped the same way.
                Case 41
                    divider41.Visible = True
                    date41.Visible = True
                    output41.Visible = True
                    loop_y = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", y))
                    date41.Text = loop_y
                    date_records(x) = loop_y

            End Select

            ' The increment sits outside the Select, so it also runs for skipped rows. After the
            ' loop, x is one more than the number of row indices the loop visited.
            x = x + 1

            ' 41 lessons per level, 4 levels per term, 5 terms/ sermons per year!

        Next y

        ' Shows the divider of the first unused slot, since x is the row count plus one. With 5
        ' rows, x is 6 and divider6 appears next to the five filled columns. With 42 or more rows,
        ' x is 43 or higher, no case matches, and no extra divider is shown.
        Select Case x

            ' No rows were loaded, so no divider is shown at all.
            Case 1
            Case 2
                divider2.Visible = True
            Case 3
                divider3.Visible = True
            Case 4
                divider4.Visible = True
            Case 5
                divider5.Visible = True
            Case 6
                divider6.Visible = True
            Case 7
                divider7.Visible = True
            Case 8
                divider8.Visible = True
            Case 9
                divider9.Visible = True
            Case 10
                divider10.Visible = True
            Case 11
                divider11.Visible = True
            Case 12
                divider12.Visible = True
            Case 13
                divider13.Visible = True
            Case 14
                divider14.Visible = True
            Case 15
                divider15.Visible = True
            Case 16
                divider16.Visible = True
            Case 17
                divider17.Visible = True
            Case 18
                divider18.Visible = True
            Case 19
                divider19.Visible = True
            Case 20
                divider20.Visible = True
            Case 21
                divider21.Visible = True
            Case 22
                divider22.Visible = True
            Case 23
                divider23.Visible = True
            Case 24
                divider24.Visible = True
            Case 25
                divider25.Visible = True
            Case 26
                divider26.Visible = True
            Case 27
                divider27.Visible = True
            Case 28
                divider28.Visible = True
            Case 29
                divider29.Visible = True
            Case 30
                divider30.Visible = True
            Case 31
                divider31.Visible = True
            Case 32
                divider32.Visible = True
            Case 33
                divider33.Visible = True
            Case 34
                divider34.Visible = True
            Case 35
                divider35.Visible = True
            Case 36
                divider36.Visible = True
            Case 37
                divider37.Visible = True
            Case 38
                divider38.Visible = True
            Case 39
                divider39.Visible = True
            Case 40
                divider40.Visible = True
            Case 41
                divider41.Visible = True
            ' Reached only when exactly 41 rows were loaded. divider42 is the one divider with no
            ' date42 or output42 set anywhere in these methods.
            Case 42
                divider42.Visible = True

        End Select

    End Sub

#End Region

#Region "Load_in_Absent_Reasons()"

    ''' <summary>
    ''' Builds the legend for four lettered attendance entries taken from attend_active and
    ''' attend_Name at indices 8 to 11. It then hides the whole legend, and the roll_date control,
    ''' when Startup_Shutdown.Gallanex_baptist_option is -1. A legend entry whose flag is not -1
    ''' keeps its previous text rather than being cleared.
    ''' </summary>
    Public Sub Load_in_Absent_Reasons()

        ' add the attendance descriptions in as required
        ' always substitute the name as '1. xxxxx        A = xxxxx'

        ' obtain the number of day entires
        ' day A
        If attend_active(8) = -1 Then
            ' Index 8 maps to letter A and Away1, 9 to B and Away2, 10 to C and Away3, and 11 to D
            ' and Away4. -1 is the number VB gives True on conversion, so the test treats any
            ' numeric value other than -1 as inactive.
            Away1.Text = "A = " + attend_Name(8)
        End If

        ' day B
        If attend_active(9) = -1 Then
            ' Same pattern for B: the letter prefix is fixed in the string and the description
            ' comes from attend_Name(9).
            Away2.Text = "B = " + attend_Name(9)
        End If

        ' day C
        If attend_active(10) = -1 Then
            ' Letter C comes from attend_Name(10); an inactive entry leaves Away3 as it was.
            Away3.Text = "C = " + attend_Name(10)
        End If

        ' day D
        If attend_active(11) = -1 Then
            ' Letter D, the last of the four, uses index 11 and Away4; no index past 11 is read
            ' here.
            Away4.Text = "D = " + attend_Name(11)
        End If

        ' suppress if no record is required
        If Startup_Shutdown.Gallanex_baptist_option = -1 Then
            ' This check runs after the legend text is written, so when the option is -1 the text
            ' is still set but not seen. roll_date is hidden along with the four legend entries.
            Away1.Visible = False
            Away2.Visible = False
            Away3.Visible = False
            Away4.Visible = False
            roll_date.Visible = False
        End If


    End Sub

#End Region

#Region "reset_output()"

    ''' <summary>
    ''' Blanks every output cell from 1 to 41. Visibility, date labels, dividers and date_records
    ''' are untouched, so the date headings set by Load_In_Dates remain in place afterwards.
    ''' </summary>
    Public Sub reset_output()
        ' The empty string is assigned rather than hiding the control, so output cells made
        ' visible by Load_In_Dates stay visible but blank.
        output1.Text = ""
        output2.Text = ""
        output3.Text = ""
        output4.Text = ""
        output5.Text = ""
        output6.Text = ""
        output7.Text = ""
        output8.Text = ""
        output9.Text = ""
        output10.Text = ""
        output11.Text = ""
        output12.Text = ""
        output13.Text = ""
        output14.Text = ""
        output15.Text = ""
        output16.Text = ""
        output17.Text = ""
        output18.Text = ""
        output19.Text = ""
        output20.Text = ""
        output21.Text = ""
        output22.Text = ""
        output23.Text = ""
        output24.Text = ""
        output25.Text = ""
        output26.Text = ""
        output27.Text = ""
        output28.Text = ""
        output29.Text = ""
        output30.Text = ""
        output31.Text = ""
        output32.Text = ""
        output33.Text = ""
        output34.Text = ""
        output35.Text = ""
        output36.Text = ""
        output37.Text = ""
        output38.Text = ""
        output39.Text = ""
        output40.Text = ""
        ' output41 is the last cell cleared, matching the 41 slots Load_In_Dates can fill.
        output41.Text = ""
    End Sub

#End Region

    ''' <summary>
    ''' Empty handler for the page header's Format event, which ActiveReports raises as it lays out
    ''' that section. The Handles clause keeps it attached, so code added here runs each time the
    ''' page header is formatted.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

End Class
