''' <summary>
''' Lists the occupation of each person that has one, one detail row each, by stepping a cursor
''' through the shared Report_person_id array in FetchData. In the all-data report, ReportStart
''' turns the label on and BeforePrint hides it from the second row onward.
''' </summary>
Public Class Occupation_sub
    Dim pos As Integer = -1
    Dim turn_off As Integer

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = True Then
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

    Private Sub Occupation_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim occupation_data As String = ""

        eArgs.EOF = False
        ' People whose occupation comes back empty are skipped; for example, with three ids where
        ' only the second has text, pos goes 0 then 1 and the row shows the second person.
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            Retrieve_Occupation(Report_person_id(pos), occupation_data)
        Loop While Len(occupation_data) = 0

        If Manual_Report_Active = False Then 'skip looking for email and sms numbers in manual mode.
            Call Add_To_Email_SMS_Transfer_List(pos, True)
        End If

        Personal_name.Text = Report_Given_Name(pos)
        Occupation.Text = occupation_data
    End Sub

    Private Sub Occupation_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

        If All_Data_Report = True Then
            Label1.Visible = True
            turn_off = False
        End If
    End Sub
End Class
