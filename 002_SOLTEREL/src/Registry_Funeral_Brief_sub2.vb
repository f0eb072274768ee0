' Fills a report section with one related person's details. The FetchData handler reads
' relationship, surname, given name, title, address, phone, mobile and email into class fields.
' The Detail1 Format handler then copies each non-empty field into its text control and shows the
' label beside it. ReportStart resets pos before any rows are processed. The fields are shared
' between handlers, so FetchData must run before Format for each record.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Registry_Funeral_Brief_sub2
    ''' <summary>
    ''' When pos is above 1, the Format handler blanks every field and returns without touching the
    ''' controls.
    ''' </summary>
    Dim pos As Integer
    Dim relationship As String
    Dim Given As String
    Dim Surname As String
    Dim Addr As String
    Dim phone As String
    Dim mobile As String
    Dim email As String
    Dim title As String
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' none stays 0 only when every field is empty; any non-empty field sets it to -1, and that
        ' decides whether Label14 is shown.
        Dim none As Integer

        ' Clearing the fields here does not clear the controls, so they keep whatever text the
        ' previous format gave them.
        If pos > 1 Then
            relationship = ""
            Given = ""
            Surname = ""
            Addr = ""
            phone = ""
            mobile = ""
            email = ""
            title = ""
            Exit Sub
        End If


        none = 0


        If Len(relationship) > 0 Then
            Relationship_label.Text = relationship
            Label9.Visible = True
            none = -1
        Else
            Relationship_label.Text = ""
            Label9.Visible = False
        End If

        If Len(Surname) > 0 Then
            Surname_Label.Text = Surname
            Label5.Visible = True
            none = -1
        Else
            Surname_Label.Text = ""
            Label5.Visible = False
        End If

        If Len(Given) > 0 Then
            Given_label.Text = Given
            Label1.Visible = True
            none = -1
        Else
            Given_label.Text = ""
            Label1.Visible = False
        End If

        If Len(title) > 0 Then
            Title_label.Text = title
            Label8.Visible = True
            none = -1
        Else
            Title_label.Text = ""
            Label8.Visible = False
        End If

        If Len(Addr) > 0 Then
            Address.Text = Addr
            Label4.Visible = True
            none = -1
        Else
            Address.Text = ""
            Label4.Visible = False
        End If

        If Len(phone) > 0 Then
            phone_label.Text = phone
            Label11.Visible = True
            none = -1
        Else
            phone_label.Text = ""
            Label11.Visible = False
        End If

        If Len(mobile) > 0 Then
            mobile_label.Text = mobile
            Label12.Visible = True
            none = -1
        Else
            mobile_label.Text = ""
            Label12.Visible = False
        End If

        If Len(email) > 0 Then
            Email_label.Text = email
            Label13.Visible = True
            none = -1
        Else
            Email_label.Text = ""
            Label13.Visible = False
        End If

        ' Example: if all eight fields are empty, none is still 0 and Label14 is hidden.
        If none = 0 Then
            Label14.Visible = False

        Else
            Label14.Visible = True
        End If
    End Sub

    Private Sub Registry_Commitment_Brief_sub1_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        relationship = ViewSV("Relationship", pass1)
        Surname = ViewSV("Rel_Surname", pass1)
        Given = ViewSV("Rel_Given", pass1)
        title = ViewSV("Rel_Title", pass1)

        Dim street1 As String = ViewSV("Street1", pass1)
        Dim Street2 As String = ViewSV("Street2", pass1)
        Dim post As String = ViewSV("Post_Code", pass1)
        Dim state As String = ViewSV("State", pass1)
        Dim suburb_id As Integer = ViewSV("Suburb_id", pass1)
        ' Select filters table E on the integer suburb id; with no matching row, suburb becomes
        ' empty.
        Dim suburbA As Object = DtsetMV0.Tables("E").Select("Suburb_id =" & suburb_id)
        Dim suburb As String
        If suburbA.length > 0 Then
            suburb = Vrow(suburbA(0)("Suburb"))
        Else
            suburb = ""
        End If
        Addr = ""
        ' Each street line ends with Carriage_R, so the next part starts on a new line. The
        ' suburb, post code and state line is added only when a suburb was found, so a missing
        ' suburb also drops the post code and state. Example: Street1 set, Street2 empty and
        ' suburb found gives two lines.
        If Len(street1) > 0 Then Addr = Addr & street1 & Carriage_R
        If Len(Street2) > 0 Then Addr = Addr & Street2 & Carriage_R
        If Len(suburb) > 0 Then Addr = Addr & suburb & " " & post & " " & state
        phone = ViewSV("Phone", pass1)
        mobile = ViewSV("Mobile", pass1)
        email = ViewSV("Email", pass1)

    End Sub

    Private Sub Registry_Commitment_Brief_sub1_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Setting pos to 0 here lets the Format handler fill the controls on each new run of the
        ' report.
        pos = 0
    End Sub
End Class
