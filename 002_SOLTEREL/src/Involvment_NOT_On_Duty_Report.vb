' Lists each person from the roster's non-participation query who is loaded on at least one
' selected duty but has no participation record for that duty. The project and date range are the
' report's filters, and whether the list is sorted by surname depends on Roster_surnames.
' ReportStart builds the shared filters PassA and PassB and opens the row set. Detail1_Format then
' walks the rows by the shared index pos, and FetchData ends the report once pos passes the last
' row. The pos and current_id fields carry the scan between events and are reset when the report
' ends, so it can be run again.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.Framework.Common.Documents
Public Class Involvment_NOT_On_Duty_Report

    Dim position As Integer
    ''' <summary>
    ''' Holds the last person_id that was checked, so that further rows for the same person are
    ''' skipped; 0 means no person has been checked yet.
    ''' </summary>
    Dim current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads row 0.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Created in ReportStart and disposed in ReportEnd.
    ''' </summary>
    Private ReportSubReport1 As Involvment_NOT_On_Duty_Report_Sub = Nothing
    ''' <summary>
    ''' Advances pos until it reaches a new person who passes any active filter, that is, who
    ''' appears in column 3 of Master_Table. For that person it checks each selected duty. It prints
    ''' the name at the first duty where the person is loaded but has no participation row. A person
    ''' with no such duty is passed over. Past the last row, every object is hidden.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
3:          Do While True
5:              pos += 1
7:              If pos > Startup_Shutdown.MaxRowSV Then
9:                  Make_All_Objects_Invisible(Me)
11:                 Exit Sub
13:             End If
15:             SubReport1.Visible = True
17:             Dim new_id As Integer = DB_Family_View_Single.ViewSV("person_id", pos)
19:             If current_id <> new_id Then
21:                 If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
23:                     Dim keep As Integer = False
25:                     For aa = 0 To Master_Table.Rows.Count - 1
27:                         If new_id = Master_Table.Rows(aa)(3) Then keep = True : Exit For
29:                     Next
31:                     If keep = False Then Continue Do
33:                 End If
35:                 current_id = new_id
37:                 PassC = "AND [Person_id]=" & new_id
39:                 'passc for the single view - add to convenors with these tables [Person_id] primary and secondary = value
41:                 '' go through NOT ON DUTY 
43:                 ' '     one by one 
45:                 For idx = 0 To Involvment_Not_Module.PreFlight_Involvment_duty_Count

47:                     If Involvment_Not_Module.PreFlight_Involvment_duty_Selected(idx) = True Then

49:                         new_id = Involvment_Not_Module.PreFlight_Involvment_duty_Item_Data(idx)

53:                         OpenSV2("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & new_id & PassC & ";")
55:                         If MaxRowSV2 > -1 Then

57:                             PassD = " AND [Duty_id]=" & new_id

59:                             OpenSV3("SELECT * FROM [qry_roster_participation_sub] WHERE (" & PassB & ")" & PassA & PassD & PassC & ";")

61:                             If MaxRowSV3 = -1 Then 'no we have found one that is not chosen 

63:                                 surname.Text = Roster_Surname(pos)
65:                                 Given.Text = Given_Name("QRY_1", (pos), (Dtset_S_V))

67:                                 Exit Sub

69:                             End If

71:                         End If

73:                     End If

75:                 Next

77:             End If


79:         Loop
81:     End Sub
    Private Sub Involvment_NOT_On_Duty_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' The subreport's document is disposed before the subreport itself.
        Me.ReportSubReport1.Document.Dispose()
        Me.ReportSubReport1.Dispose()
        Me.ReportSubReport1 = Nothing
    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

1:      Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
3:      Setup_Report_Data_Tables()

        ' The title shows the date range, for example "1/1 to 31/1".
        Title.Text = Roster_Start_Date & " to " & Roster_Finish_Date

7:      ReportSubReport1 = New Involvment_NOT_On_Duty_Report_Sub
9:      SubReport1.Report = ReportSubReport1

11:     Dim d1 As String = Roster_Start_Date
13:     Dim d2 As String = Roster_Finish_Date
15:     Fix_actual_Dates(d1, d2)
17:     Dim test_dates As String = " AND ([Date1] >=#" & d1 & "# AND [Date1] <= #" & d2 & "#)"

        ' The project condition becomes the WHERE clause here and also PassB for the participation
        ' query in Detail1_Format.
        Dim OPB As String = Roster_Output_Project


21:     PassA = test_dates
23:     PassB = OPB

        ' Sorts by sort_surname when Roster_surnames is set; otherwise it sorts by Surname and
        ' primary_name.
        Dim return_order As String
25:     If Roster_surnames = True Then
27:         return_order = " ORDER BY [sort_surname], [name], [Position1]"
29:     Else
31:         return_order = " ORDER BY [Surname], [primary_name], [Position1]"
33:     End If

        ' Rows of this result are read by index pos in Detail1_Format.
        OpenSV("SELECT * FROM [qry_roster_non_participation] WHERE " & OPB & return_order & ";")

    End Sub
    ''' <summary>
    ''' This event does not advance pos, because Detail1_Format does that. It only signals the end
    ''' of the data once the last row has been passed.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If pos > Startup_Shutdown.MaxRowSV Then
            eArgs.EOF = True
            ' Resets the scan state so that a later run starts again at row 0 with no current
            ' person.
            pos = -1
            current_id = 0
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub
    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Writes the page number into the footer.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills in the header's title, logo and line.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub
End Class
