''' <summary>
''' Prints a list of names in alphabetical groups, each with the personal pin found for that person.
''' ReportStart prepares the layout and data tables and opens the pin-order query. FetchData then
''' moves through the names, skipping any person without a pin row. It also adds each visited person
''' to the transfer list.
''' </summary>
Public Class Finance_Name_Check_List_1
    ''' <summary>
    ''' Kept for the whole report run and passed to every retrieval call, so each FetchData
    ''' continues from the last name reached.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        'Setup the family table and open the pin order list.
        Report_Setup.Setup_Report_Data_Tables()
        DB_Family_View_Single2.OpenSV2("Qry_finance_pin_order")
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Dim Previous_letter As String = ""
        Dim lrow_copy As Integer
        Dim lrows As Integer
        Dim lrow As Integer
        While True
            ' A result of -1 means the names have run out, so every object is hidden and the
            ' record is not filled.
            If Report_Names.Retrieve_Report_Names2(lrows, lrow_copy, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing) = -1 Then
                Reports_Common.Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            Reports_Common.Retrieve_Report_End(pos, eArgs)

            'Add the persons name to the list.
            Add_To_Email_SMS_Transfer_List(500, -1)

            Dim l_person_id As Integer = Report_person_id(0)
            Dim local_rows As Object = DataRow_Retrieve_Data.LRow2("person_id=" & CStr(l_person_id))
            If local_rows.length > 0 Then
                lrow = CInt(Vrow(local_rows(0)("Personal_Pin")))
                Exit While
            End If
            If Len(Alpha_Label.Text) > 0 Then Previous_letter = Alpha_Label.Text
        End While

        a_pin.Text = CStr(lrow)

        If Len(Alpha_Label.Text) = 0 AndAlso Len(Previous_letter) > 0 Then Alpha_Label.Text = Previous_letter

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        'Setup the page number.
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
