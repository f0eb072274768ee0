' Lists people from the shared Report_person_id array, one per detail pass, and skips anyone for
' whom Find_Individual_specific_person_exists_History returns 0. For each person shown it fills in
' the given name and stores the index in pass4, which the nested subreport reads in its
' ReportStart. pos2 runs from -1 upward, FetchData stops the data once it passes the array's upper
' bound, and ReportEnd resets it.
Imports GrapeCity.ActiveReports

Imports GrapeCity.ActiveReports.SectionReportModel
Imports System
Imports System.Windows.Forms

Public Class Group_History_by_People_Sub
    Dim pos2 As Integer = -1

    Dim people_history_SubSubReport As Group_History_By_People_sub_sub = Nothing

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
' Loops back here to skip people without history; past the last person every control is hidden so
' the pass prints blank.
NextRecord:
        pos2 = pos2 + 1
        If pos2 > UBound(Report_person_id) Then
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If

        If Find_Individual_specific_person_exists_History(Report_person_id(pos2)) = 0 Then GoTo NextRecord

        Make_All_Objects_visible(Me)

        ' The nested subreport's ReportStart reads Report_person_id(pass4), so this must be set
        ' before it runs.
        pass4 = pos2
        Add_To_Email_SMS_Transfer_List(pos2, -1)

        Personal_Name.Text = Report_Given_Name(pos2)

    End Sub

    Private Sub Group_History_by_People_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' With three people (UBound 2), data ends only once pos2 reaches 3.
        If pos2 > UBound(Report_person_id) Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub Group_History_by_People_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Reset so a rerun starts again from the first person.
        pos2 = -1
    End Sub



    Private Sub Group_History_by_People_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        people_history_SubSubReport = New Group_History_By_People_sub_sub
        SubReport1.Report = people_history_SubSubReport
    End Sub
End Class
