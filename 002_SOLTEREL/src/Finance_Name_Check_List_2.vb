#Region "Option Statements"
Option Strict Off
Option Explicit On
#End Region

Partial Public Class Finance_Name_Check_List_2

#Region "Variables"
    ''' <summary>
    ''' Kept as a field so the read position carries over from one FetchData call to the next.
    ''' </summary>
    Dim pos As Integer = -1
#End Region


    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        'Setup the report
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        'prepare the data tables
        Report_Setup.Setup_Report_Data_Tables()

        'Open the data table for the report
        DB_Family_View_Single2.OpenSV2("Qry_finance_pin_order")
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        Dim person_id As Integer
        Dim pin As Integer
        ' Reset on each call, so only headings skipped in this fetch carry over.
        Dim save_alpha_label As String = ""
        Dim x As Integer
        Dim y As Integer

        ' loop until data found
        While 1
            Dim test As Integer = Report_Names.Retrieve_Report_Names2(x, y, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

            'Check for the end of the data table
            If test = -1 Then
                Reports_Common.Make_All_Objects_Invisible(Me)

                Exit Sub
            End If

            'Tell the report that we are ready to send another line
            Reports_Common.Retrieve_Report_End(pos, eArgs)

            'Add everything to the export list
            Add_To_Email_SMS_Transfer_List(500, -1)

            'Get the pin number from the database
            person_id = Report_person_id(0)

            ' A member with no matching pin row is skipped. The loop reads the next name over it,
            ' but it has already been added to the export list.
            Dim therow = DataRow_Retrieve_Data.LRow2("person_id=" & person_id)

            If therow.length > 0 Then

                ' Only the first matching row is used.
                pin = DB_Common.Vrow(therow(0)("Personal_Pin"))

                Exit While
            End If

            'was there a previously valid alpha label
            If Len(Alpha_Label.Text) > 0 Then

                ' Holds a skipped row's heading in case the next row has none.
                save_alpha_label = Alpha_Label.Text
            End If
        End While

        'Show the pin number
        a_pin.Text = pin

        'did we just pick up a valid merge but nothing to merge to?
        If Len(Alpha_Label.Text) = 0 Then

            'was there a previously valid alpha label
            If Len(save_alpha_label) > 0 Then

                ' The printed row has no heading of its own, so the heading from a skipped row is
                ' carried over and its letter group still shows.
                Alpha_Label.Text = save_alpha_label
            End If
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
