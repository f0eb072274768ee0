''' <summary>
''' Emits one detail row per person in report_person_id whose Retrieve_Birthdate result is
''' non-empty, showing name, birthdate and age. The field pos holds the cursor between FetchData
''' calls and returns to -1 at the end, so the next run starts again at the first person.
''' </summary>
Public Class Birthday_sub
    Dim pos As Int32 = -1

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Birthday_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim bday As String = ""
        eArgs.EOF = False ' Assume that there are more records
        ' This loop skips people with an empty birthdate. Passing the last index sets EOF and
        ' exits before the fields are filled.
        Do
            pos = pos + 1

            If pos > UBound(report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            Family_Data_Reports.Retrieve_Birthdate(report_person_id(pos), report_Given_Position(pos), bday)
        Loop While Len(bday) = 0
        If manual_report_active = 0 Then
            ' This step runs only outside manual mode, adding the shown person's index to the
            ' transfer list.
            Add_To_Email_SMS_Transfer_List(pos, -1)
        End If
        Personal_name.Text = report_Given_Name(pos)

        Birthdate.Text = bday

        ' A birthdate ending in XXXX is never passed to Workout_Age, so its age stays blank.
        If Right1(bday, 4) <> "XXXX" Then
            Age_in.Text = Workout_Age(bday, CDate(PassB))
        Else
            Age_in.Text = ""
        End If


    End Sub

    Private Sub Birthday_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
