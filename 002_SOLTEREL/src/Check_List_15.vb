Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Check_List_15
	' Check List 15
	Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

		' Identify the report
		Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

		' Initialize the tables with data
        Report_Setup.Setup_Report_Data_Tables()
    End Sub

	''' <summary>
	''' Runs once per detail row. pos starts at -1 and is handed to both the name lookup and the end
	''' check, so the lookup must stay before the end check.
	''' </summary>
	Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
		Report_Names.Retrieve_Report_Names2(Nothing, Nothing, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

		' Find out when we go past the end
		Reports_Common.Retrieve_Report_End(pos, eArgs)

		' Add this item to the email list
		Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
	End Sub

	Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
		' Put the page number on the page footer
		Report_Setup.Report_Page_Number(Page_Number, Me)
	End Sub

	''' <summary>
	''' Title, Logo and Header_line were already passed to Setup_Report at ReportStart and are set
	''' again here just before the header prints.
	''' </summary>
	Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
		Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
	End Sub

	Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
	End Sub
End Class
