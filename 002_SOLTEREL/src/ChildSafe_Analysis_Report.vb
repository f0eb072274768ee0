''' <summary>
''' Builds a statistics report that shows, for each category of the selected compliance's setup
''' lists and for four attachment kinds, how many people fall into it and their share of the total.
''' ReportStart lays out the report and turns the chosen date filters into SQL fragments held in
''' shared variables. It then loads the data tables and fills the group and group_stats_name arrays
''' with the category list. The first FetchData call runs every Master_Table row through
''' careplus_gather_stats to fill the counts and the total. Every FetchData call, the first
''' included, then prints the category at position, until an empty name ends the list. The first
''' pass depends on second_part and completed starting at their zero defaults.
''' </summary>
Public Class ChildSafe_Analysis_Report

    Private pos As Integer = -1

    Public Sub New()
        InitializeComponent() ' the designer's layout, which nothing else builds
    End Sub
    ''' <summary>
    ''' The order matters here: the date fragments and table switches are set before the second
    ''' Setup_Report_Data_Tables call, and the category list is built only after that load.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                                  ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' load the tables
        Report_Setup.Setup_Report_Data_Tables()

        ' These dates stay empty unless the filter retrieval below fills them, and each is read
        ' only when its matching flag is -1.
        Dim app_start_date As String = ""
        Dim app_end_date As String = ""
        Dim ref_start_date As String = ""
        Dim ref_end_date As String = ""
        Dim inc_start_date As String = ""
        Dim inc_end_date As String = ""
        Dim ent_start_date As String = ""
        Dim ent_end_date As String = ""

        ' The flags default to 0, so when CarePlus_Date_Filter_Active is not -1, no flag is -1 and
        ' all four date fragments below become empty strings.
        Dim CarePlus_Filter_Application_Date_on_off As Integer
        Dim CarePlus_Filter_References_Date_on_off As Integer
        Dim CarePlus_Filter_Incident_Date_on_off As Integer
        Dim CarePlus_Filter_Entered_Date_on_off As Integer


        If CarePlus_Date_Filter_Active = -1 Then

            Retrieve_CarePlus_Date_Filters(
                CarePlus_Filter_Application_Date_on_off,
                CarePlus_Filter_References_Date_on_off,
                CarePlus_Filter_Incident_Date_on_off,
                CarePlus_Filter_Entered_Date_on_off,
                app_start_date,
                app_end_date,
                ref_start_date,
                ref_end_date,
                inc_start_date,
                inc_end_date,
                ent_start_date,
                ent_end_date)

        End If

        'Load the filter settings
        Retrieve_Build_Filters_Compliance()

        Table_Switch(25) = -1
        Table_Switch(26) = -1
        Table_Switch(27) = -1
        Table_Switch(28) = -1

        ' The fragment starts with " AND " and bounds both ends inclusively, with each date
        ' wrapped in # delimiters.
        If CarePlus_Filter_Entered_Date_on_off = -1 Then
            ' build the event date filter sql
            CarePlus_Report_Event_date = " AND (([event_date] >=#" & ent_start_date & "#) AND ([event_date] <= #" & ent_end_date & "#))"
        Else
            ' no date filter
            CarePlus_Report_Event_date = ""
        End If

        Table_Switch(29) = -1
        Table_Switch(30) = -1
        Table_Switch(31) = -1
        ' Date filter
        If CarePlus_Filter_Application_Date_on_off = -1 Then
            ' build the application date filter sql
            CarePlus_Report_Application_date = " AND (([application_date] >=#" & app_start_date & "#) AND ([application_date] <= #" & app_end_date & "#))"
        Else
            ' no date filter
            CarePlus_Report_Application_date = ""
        End If


        Table_Switch(32) = -1

        If CarePlus_Filter_References_Date_on_off = -1 Then
            ' build the filter sql
            CarePlus_Report_Referee_date = " AND (([referee_date] >=#" & ref_start_date & "#) AND ([referee_date] <= #" & ref_end_date & "#))"
        Else
            ' no date filter
            CarePlus_Report_Referee_date = ""
        End If
        Table_Switch(33) = -1

        If CarePlus_Filter_Incident_Date_on_off = -1 Then
            ' build the filter sql
            CarePlus_Report_Incident_date = " AND (([Incident_date] >=#" & inc_start_date & "#) AND ([Incident_date] <= #" & inc_end_date & "#))"
        Else
            ' no date filter
            CarePlus_Report_Incident_date = ""
        End If

        Table_Switch(34) = -1
        Table_Switch(35) = -1

        ' Load_CarePlus_Data is -1 only while the second table load runs and is reset to 0
        ' straight after it.
        Load_CarePlus_Data = -1
        ' load the tables
        Report_Setup.Setup_Report_Data_Tables()
        ' careplus_setup_stats then clears all 1001 rows and lists categories from kind 1 on:
        ' setup-list items first, then Notes, Applications, Referees and Incident Reports.
        Load_CarePlus_Data = 0

        ' setup the stats array
        careplus_setup_stats(group, group_stats_name)
    End Sub
    ''' <summary>
    ''' Each row is one category: column 0 holds its setup-list id (0 for kinds 8-11), column 1 the
    ''' number of people counted, and column 2 its kind from 1 to 11; a kind of 0 ends the list for
    ''' careplus_update_stats.
    ''' </summary>
    Private group(1000, 2) As Integer
    ''' <summary>
    ''' Holds the display name for each row; the first empty name after the filled rows is what
    ''' stops FetchData.
    ''' </summary>
    Private group_stats_name(1000) As String
    ''' <summary>
    ''' Each call prints one category (EOF False) or ends the report (EOF True); counting happens
    ''' only during the first call.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' event_id receives column 3 of the Master_Table row, which careplus_update_stats uses as
        ' the person id.
        Dim event_id, amt As Integer

        Try

60:         While (second_part = 0)
                ' add the first part of the stats
                For x As Integer = 0 To Master_Table.Rows.Count - 1
                    ' risk settings
                    event_id = Master_Table.Rows(x).Item(3)
                    ' Each row adds 1 to total_people even when a person repeats, so 20 rows give
                    ' a total of 20, and it adds 1 to every category whose report table holds that
                    ' person.
                    careplus_gather_stats(group, total_people, event_id)
                Next
                ' end of 1st stage
                second_part = -1

                t_found.Text = total_people
                position = 0
                ' With second_part at -1 the While runs only once, so later calls skip the
                ' counting and start printing from position 0.
                second_part = -1
            End While

            If completed = 0 Then

                eArgs.EOF = False

                ' The kind in column 2 picks the label: kinds 1-7 add the item's name, kinds 8-11
                ' use a fixed text, and any other kind leaves found unchanged.
                If group(position, 2) = 1 Then

                    found.Text = "(Risk) " & (group_stats_name(position))

                End If

                If group(position, 2) = 2 Then

                    found.Text = "(Status) " & (group_stats_name(position))

                End If

                If group(position, 2) = 3 Then

                    found.Text = "(Review) " & (group_stats_name(position))

                End If

                If group(position, 2) = 4 Then

                    found.Text = "(Procedure) " & (group_stats_name(position))

                End If

                If group(position, 2) = 5 Then

                    found.Text = "(Event) " & (group_stats_name(position))

                End If

                If group(position, 2) = 6 Then

                    found.Text = "(Comment) " & (group_stats_name(position))

                End If

                If group(position, 2) = 7 Then

                    found.Text = "(Incident Status) " & (group_stats_name(position))

                End If

                If group(position, 2) = 8 Then

                    found.Text = "Notes Attached "

                End If

                If group(position, 2) = 9 Then

                    found.Text = "Applications Attached "

                End If

                If group(position, 2) = 10 Then

                    found.Text = "Referee Attached "

                End If

                If group(position, 2) = 11 Then

                    found.Text = "Incident Reports Attached "

                End If


                ' For example, if 5 of 20 counted people fall into this category, amount shows 5
                ' and Percentage_Calc receives 5 and 20.
                amt = group(position, 1)

                amount.Text = amt
                percentage.Text = Percentage_Calc(amt, total_people)

                position += 1
                ' position now points at the next row; if its name is empty, the row just printed
                ' was the last one and the next call returns EOF.
                If Len(group_stats_name(position)) = 0 Then

                    completed = -1

                End If
            Else
                eArgs.EOF = True
            End If

        Catch ex As Exception

            ' The SQL text is empty because this method runs no query of its own.
            Dim strsql As String = ""
            Error_Control.err("Child Safe Statistics Report FetchData", ex, strsql, 0)

        End Try
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' This runs each time a page footer is formatted.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' This is the index of the next group row to print, set to 0 once counting ends.
    ''' </summary>
    Private position As Integer

    Private second_part As Integer
    ''' <summary>
    ''' This is the number of Master_Table rows counted, used as the denominator for every
    ''' percentage.
    ''' </summary>
    Private total_people As Integer
    ''' <summary>
    ''' This is set to -1 once the last category has been printed.
    ''' </summary>
    Private completed As Integer
End Class
