''' <summary>
''' A section report that lists the surname and name of rows in Master_Table. FetchData moves the
''' shared pos cursor forward; when Class_Room_Tagging_filter is 1, 2 or 3 it skips rows whose
''' student, adult or teacher id fails Class_Room_Tagging_filter_find. Detail1_Format then reads the
''' row at pos. Layout, the header and page numbering come from shared setup helpers.
''' </summary>
Public Class Class_Check_List_10

  Dim pos As Integer = -1

  Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
    Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

  End Sub

  Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    Do
      pos = pos + 1
      If pos > Master_Table.Rows.Count - 1 Then
        eArgs.EOF = True
        ' Setting pos back to -1 at end of data lets the report run again from the first row.
        pos = -1
        Exit Sub
      Else
        eArgs.EOF = False
      End If

      Select Case Class_Room_Tagging_filter
        Case 1
          If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) Then Exit Do
        Case 2
          If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) Then Exit Do
        Case 3
          If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) Then Exit Do
        ' Any other filter value accepts every row.
        Case Else
          Exit Do
      End Select

    Loop

  End Sub

  Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    Report_Page_Number(Page_Number, Me)

  End Sub


  Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
    Setup_Report_Header(Title, Logo, Header_line)
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    surname.Text = ""
    Adult_name.Text = ""

    ' pos is -1 before the first fetch and after the end-of-data reset, so the fields stay blank
    ' then.
    If pos <> -1 Then
      surname.Text = Master_Table.Rows(pos).Item("Surname")
      Adult_name.Text = Master_Table.Rows(pos).Item("Name")
    End If

  End Sub

End Class
