''' <summary>
''' Fills a sub-report with one detail row for each person who has active or potential ministry
''' text, walking the shared Report_person_id array with a cursor that FetchData advances and
''' resets. ReportStart shows the label for the all-data report, and BeforePrint hides it after the
''' first detail row so it appears only once.
''' </summary>
Public Class Ministry_sub
    Dim pos As Integer = -1
    Dim turn_off As Integer

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = True Then
            ' ReportStart sets turn_off to False, so the first row keeps the label and flips the
            ' flag, and every later row hides the label.
            If turn_off = True Then
                Label3.Visible = False
            Else
                turn_off = True
            End If
        Else
            Label3.Visible = False
        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ministry_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim ministry_active As String = ""
        Dim ministry_potential As String = ""

        eArgs.EOF = False
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Resetting to -1 lets the next run of this sub-report start again at the first
                ' person.
                pos = -1
                Exit Sub
            End If
            Retrieve_ministry_active(Report_person_id(pos), ministry_active)
            Retrieve_ministry_potential(Report_person_id(pos), ministry_potential)
        Loop While Len(ministry_active) = 0 And Len(ministry_potential) = 0

        If Manual_Report_Active = False Then 'skip looking for email and sms numbers in manual mode.
            Call Add_To_Email_SMS_Transfer_List(pos, True)
        End If

        Personal_Name.Text = Report_Given_Name(pos)
        Active.Text = ministry_active
        Potential.Text = ministry_potential

    End Sub

    Private Sub Ministry_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

        If All_Data_Report = True Then
            Label3.Visible = True
            turn_off = False
        End If
    End Sub
End Class
