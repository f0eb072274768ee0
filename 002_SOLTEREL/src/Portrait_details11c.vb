' Unbound report that supplies its own rows: each FetchData call moves pos through
' Report_person_id, looks up that person and shows their name, mobile and email, skipping people
' with neither.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Portrait_details11c
    ''' <summary>
    ''' Starts at -1 because FetchData increments before reading, so the first row uses index 0.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Person_image As String = ""
        Dim P_Title As String = ""
        Dim P_firstname As String = ""
        Dim Email_personal As String = ""
        Dim Person_Mobile As String = ""
        Dim Family_Name As String = ""
        Dim E_Street As String = ""
        Dim E_Suburb As String = ""
        Dim E_Postcode As String = ""

        p_mobile.Text = ""
        P_Name.Text = ""
        p_email.Text = ""

        eArgs.EOF = False

REDO_REC:
        pos = pos + 1

        ' Past the last index, this ends the data and resets pos so a later run starts again at
        ' index 0.
        If pos > UBound(Report_person_id) Then

            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If

        Retrieve_Personal_Details(Report_person_id(pos), Report_Given_Position(pos), Person_image, P_Title, P_firstname, Email_personal, Person_Mobile, Family_Name, E_Street, E_Suburb, E_Postcode)
        ' With both mobile and email empty, the same call moves on to the next index, so index 2
        ' with neither is skipped and index 3 is tried.
        If Len(Person_Mobile) = 0 And Len(Email_personal) = 0 Then GoTo REDO_REC
        P_Name.Text = Report_Given_Name(pos)
        p_mobile.Text = Person_Mobile
        p_email.Text = Email_personal

    End Sub

    Private Sub Portrait_details10b_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub

End Class
