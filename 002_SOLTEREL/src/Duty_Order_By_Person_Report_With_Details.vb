''' <summary>
''' Duty ordered by person with contact details (1112), as Duty_Order_By_Person_Report, with under each person their
''' home phone, home mobile, mobile and emails as the family file holds them (read as Team_Members_With_Personal_Sub2 reads them).
''' </summary>
Public Class Duty_Order_By_Person_Report_With_Details
    Inherits Duty_Order_By_Person_Report

    Public Sub New()
        Add_Contacts(Me)
    End Sub

    ''' <summary>
    ''' The box goes under the person's name, above the line under each person (which moves down as the box grows), and is
    ''' filled at each person once the report has chosen them (so from its start, after the report's own Format);
    ''' the report's Setup_Report_Data_Tables loads the family (D) and personal (C) details it reads.
    ''' </summary>
    Friend Shared Sub Add_Contacts(report As GrapeCity.ActiveReports.SectionReport)
        Dim box As New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Contacts", .Left = 0, .Top = 0.1968504!, .Width = 2.87!, .Height = 0.039!, .Text = "", .Style = "font-size: 8.25pt"}
        Table_Switch(0) = -1
        Table_Switch(2) = -1
        report.Sections("Detail1").Controls.Add(box)
        Dim fill As EventHandler = Sub() Fill_Contacts(box)
        AddHandler report.ReportStart, Sub()
                                           RemoveHandler report.Sections("Detail1").Format, fill
                                           AddHandler report.Sections("Detail1").Format, fill
                                       End Sub
    End Sub

    ''' <summary>The contact details of the person the report prints (PassC, as it hands them to its sub report); empty ones left out.</summary>
    Private Shared Sub Fill_Contacts(box As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        If Not box.Visible Then Exit Sub ' past the last person the report hid its section's controls
        Dim person_id As Integer = Val(Mid(PassC, InStr(PassC, "=") + 1))
        For r As Integer = 0 To MaxRowSV
            If ViewSV("person_id", r) = person_id Then
                Report_surname_id = ViewSV("Surname_ID", r)
                Exit For
            End If
        Next
        Dim Phone_Official As String = "", Family_Email As String = "", Phone_Official2 As String = "", Family_Mobile As String = ""
        Dim First_name As String = "", Middle_Name As String = "", d_name As String = "", Email As String = "", Mobile As String = ""
        Dim Phone As String = "", Family As String = "", Business As String = "", SecondName As String = ""
        Report_Address.Retrieve_family_contact(-1, Phone_Official, Family_Email, Phone_Official2, Family_Mobile)
        Report_Personal_Details.Retrieve_Personal_Details(person_id, 0, First_name, Middle_Name, d_name, Email, Mobile, Phone, Family, Business, SecondName)
        Dim lines As New List(Of String)
        If Len(Phone_Official) > 0 Then lines.Add("Home Phone: " & Phone_Official)
        If Len(Phone_Official2) > 0 Then lines.Add("Home Mobile: " & Phone_Official2)
        If Len(Mobile) > 0 Then lines.Add("Personal Mobile: " & Mobile)
        If Len(Family_Email) > 0 Then lines.Add("Family Email: " & Family_Email)
        If Len(Email) > 0 Then lines.Add("Personal Email: " & Email)
        box.Text = String.Join(vbCrLf, lines)
    End Sub
End Class
