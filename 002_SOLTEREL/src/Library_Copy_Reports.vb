''' <summary>
''' Builds a report of library assets that have copies, reading rows from a loaded asset query.
''' ReportStart opens the asset query, an optional category table and the duplicate table. FetchData
''' then walks the asset rows through the shared index pos and keeps only rows that yield a copy
''' string. Detail1_Format prints the row at pos together with that string.
''' </summary>
Public Class Library_Copy_Reports
  Dim copy_id As String
  ''' <summary>
  ''' -1 means no current row; FetchData increments before reading, so the first row read is index
  ''' 0.
  ''' </summary>
  Private pos As Integer = -1
  Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
    Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    Call Setup_Report_Data_Tables()
    Report_Name.Text = "Library Asset Copies - " & Library_Name
    Call OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
    ' The category table is only opened under the same condition FetchData checks before querying
    ' it.
    If Len(library_catagory_filter) > 0 Then
      Call OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
    End If
    Call OpenSV4("SELECT * FROM [tbl_library_duplicate] ;")
  End Sub

  Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
    Dim item_number, title_out, copy_string As String
    Dim asset_is As Integer
    Dim Catagory_ID As Integer
    Do
      pos = pos + 1
      ' MaxRowSV is treated as the last valid index; resetting pos lets a re-run start from row 0.
      If pos > MaxRowSV Then
        eArgs.EOF = True
        pos = -1
        Exit Sub
      End If
      eArgs.EOF = False
      If Len(library_catagory_filter) > 0 Then
        ' Assets with no matching row in the category set are skipped.
        If LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 Then
          Continue Do
        End If
      End If
      title_out = ""
      item_number = ""
      copy_string = ""
      asset_is = ViewSV("Asset_id", pos)
      Call Find_Duplicate_Assets_Load(title_out, asset_is, item_number, Catagory_ID, copy_string)
      ' A nonzero length counts as true, so assets with an empty copy string never produce a
      ' record.
      If Len(copy_string) Then
        Exit Do
      End If

    Loop
    ' Kept for Detail1_Format, which formats the row FetchData just selected.
    copy_id = copy_string

  End Sub

  Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    Call Report_Page_Number(Page_Number, Me)
  End Sub

  Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
    Call Setup_Report_Header(Title, Logo, Header_line)
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    ' After end of data pos is -1, so nothing is written.
    If pos <> -1 Then
      Title_a.Text = ""
      Id.Text = ""
      copy.Text = ""
      Title_a.Text = ViewSV("title", pos)
      Dim asset_id As Integer
      asset_id = ViewSV("asset_id", pos)
      Id.Text = asset_id
      copy.Text = copy_id
    End If
  End Sub

  Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

  End Sub
End Class
