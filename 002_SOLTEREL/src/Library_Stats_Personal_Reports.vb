' Prints one detail row per Master_Table2 row, showing columns 0, 1 and 2 as amount, surname and
' given name. FetchData advances the shared index pos and sets EOF once it passes the last row,
' and Detail1_Format then reads the row at pos.
Public Partial Class Library_Stats_Personal_Reports

    ''' <summary>
    ''' Starts at -1 so the first FetchData moves it to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()


        Report_Name.Text = "Library Personal Statistics" & " - " & Library_Name

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        pos = pos + 1

        ' With 3 rows, pos 0 to 2 return data and pos 3 sets EOF, ending the detail section.
        If pos > Master_Table2.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

    End Sub


    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' No row has been fetched yet, so there is nothing to show.
        If pos = -1 Then Exit Sub

        Given.Text = ""
        Surname.Text = ""
        B_amount.Text = ""

        ' The fields were cleared first, so an empty table prints blanks instead of reading
        ' Rows(pos).
        If Master_Table2.Rows.Count = 0 Then Exit Sub

        B_amount.Text = Master_Table2.Rows(pos).Item(0)
        Surname.Text = Master_Table2.Rows(pos).Item(1)
        Given.Text = Master_Table2.Rows(pos).Item(2)

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
