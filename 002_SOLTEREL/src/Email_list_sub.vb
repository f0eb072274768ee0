' Prints one detail row for each person in Report_person_id who has a non-empty email list.
' FetchData advances a shared cursor and resets it at the end, so the subreport can run again.
' When All_Data_Report is set, ReportStart shows Label1 and BeforePrint hides it after the first
' detail.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Email_List_sub
    ''' <summary>
    ''' Cursor into Report_person_id; -1 means before the first entry, so the first fetch reads
    ''' index 0.
    ''' </summary>
    Private pos As Integer = -1
    Private turn_off As Integer
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = True Then
            ' turn_off is an Integer: True stores -1 and False stores 0, so this branch runs from
            ' the second detail on and Label1 stays only on the first.
            If turn_off = True Then
                Label1.Visible = False
            Else
                turn_off = True
            End If
        Else
            Label1.Visible = False
        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Email_list_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim hold As String
        hold = ""
        eArgs.EOF = False
        ' People whose list comes back empty are skipped; for example, if index 0 is empty and
        ' index 1 is not, one fetch prints index 1.
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset so that a later run of this subreport starts again at index 0.
                pos = -1
                Exit Sub
            End If
            Retrieve_Email_list(Report_person_id(pos), hold)
        Loop Until Len(hold) <> 0
        If Manual_Report_Active = 0 Then Add_To_Email_SMS_Transfer_List(pos, True)
        Personal_name.Text = Report_Given_Name(pos)
        list_description.Text = hold
    End Sub
    Private Sub Status_sub_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles MyBase.ReportStart
        Call Setup_Sub_Report(Me)
        If All_Data_Report = True Then
            Label1.Visible = True
            turn_off = False
        End If
    End Sub

End Class
