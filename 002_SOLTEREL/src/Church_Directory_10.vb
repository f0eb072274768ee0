' Builds a section report that prints one family per detail band. ReportStart sets up the layout
' and data tables, and FetchData passes the end-of-data decision to a shared helper. Each detail
' format fills names, address and phone from the shared position pos. The page footer adds the
' page number.
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Church_Directory_10

    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String

    ''' <summary>
    ''' Starts at -1, before the first entry, and is shared by FetchData and Detail1_Format.
    ''' </summary>
    Dim pos As Integer = -1



    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' Both table switches are reset to -1 before the data tables are set up.
        Table_Switch(0) = -1
        Table_Switch(1) = -1

        Setup_Report_Data_Tables()


    End Sub


    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        Retrieve_Report_End(pos, eArgs)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim x As Integer
        Dim y As Integer

        Dim retrieve As Integer = Retrieve_Report_Names2(x, y, pos, 1, surname, Detail1, Alpha_Label, Adult_name, children_Name)

        ' A -1 result hides every object so the band shows no leftover values from the previous
        ' family.
        If retrieve = -1 Then
            ' had some error retrieving a name.  No MORE names - Do NOT DISPLAY INFO
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If

        Add_To_Email_SMS_Transfer_List(500, -1)


        Retrieve_Address_in_one_object(pos, Address)


        Retrieve_family_contact(pos, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone

    End Sub

End Class
