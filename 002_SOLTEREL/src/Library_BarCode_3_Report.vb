' Builds a barcode report that lists a library's assets, one detail row per asset, showing title,
' id, category, resource name and a barcode. ReportStart copies the library's resources into two
' parallel arrays. It then reopens the shared single view with the filtered asset query and opens
' the category lookup views. FetchData moves the shared index pos through the asset rows and skips
' rows that are filtered out, and Detail1_Format fills the fields from the row at pos.
Imports GrapeCity.ActiveReports

Public Class Library_BarCode_3_Report
  ''' <summary>
  ''' Current asset row. The value -1 means before the first row or after the last, and
  ''' Detail1_Format does nothing in that state.
  ''' </summary>
  Dim pos As Integer = -1
  Dim Resource_type() As String = {}
  Dim Resource_Id() As Integer = {}
  Dim Resource_active As Integer

  Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

    Report_Setup.Setup_Report_Data_Tables()
    Report_Name.Text = "Barcode Report 3 - " & Library_Name
    DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
    If MaxRowSV > -1 Then
      ' -1 is the Integer value of True, so the "= True" test in Detail1_Format passes only when
      ' this library has resources; otherwise this stays 0.
      Resource_active = -1
      ' Resource rows are copied into arrays because the next OpenSV call reuses this view for the
      ' asset rows.
      ReDim Resource_type(MaxRowSV)
      ReDim Resource_Id(MaxRowSV)
      For pass = 0 To MaxRowSV
        Resource_type(pass) = DB_Family_View_Single.ViewSV("resource", pass)
        Resource_Id(pass) = DB_Family_View_Single.ViewSV("resource_id", pass)
      Next pass
    End If
    DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
    DB_Family_View_Single2.OpenSV2("qry_library_asset_catagory_find")
    ' With a category filter, a third view is opened, and FetchData uses LRow3 on it to drop
    ' assets that have no matching category.
    If Len(library_catagory_filter) > 0 Then DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
  End Sub

  Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    Do
      pos += 1
      If pos > MaxRowSV Then
        eArgs.EOF = True
        ' Resetting to -1 lets a rerun of the report start again at row 0.
        pos = -1
        Exit Sub
      Else
        eArgs.EOF = False
        If Len(library_catagory_filter) > 0 Then
          If DataRow_Retrieve_Data.LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0 Then
            Continue Do
          End If
        End If
        ' A row is kept when pass14 is not -1 or its Bar_code_print is nonzero, so with pass14 =
        ' -1 only flagged assets print.
        If Not (pass14 <> -1 OrElse DB_Family_View_Single.ViewSV("Bar_code_print", pos) <> 0) Then
          Continue Do
        End If
        Exit Do
      End If
    Loop
  End Sub


  Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    Report_Setup.Report_Page_Number(Page_Number, Me)
  End Sub

  Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
    Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    Dim asset As Integer
    Dim dr As Object
    If Not pos = -1 Then 'Someone decided it would be a good idea to call format before it is called to begin
      Title_a.Text = ""
      Id.Text = ""
      resource.Text = ""
      Title_a.Text = DB_Family_View_Single.ViewSV("title", pos)
      asset = DB_Family_View_Single.ViewSV("asset_id", pos)
      Id.Text = asset
      ' Str pads positive numbers with a leading space, so asset 42 gives "42X" after Trim.
      Barcode1.Text = Trim(Str(asset)) & "X"
      dr = DataRow_Retrieve_Data.LRow2("asset_id=" & asset)
      If (dr.length > 0) Then
        ' Takes the category of the first matching row from the second view.
        Catagory.Text = Vrow(dr(0)("catagory"))
      Else
        Catagory.Text = ""
      End If

      If Resource_active = True Then
        Dim a_res As String = ""

        Dim my_resource_id As Integer = DB_Family_View_Single.ViewSV("resource_id", pos)

        For ir = 0 To UBound(Resource_Id)
          ' The first matching resource id wins, and Label10 is shown only when a non-blank name
          ' was found.
          If Resource_Id(ir) = my_resource_id Then a_res = Trim(Resource_type(ir)) : Exit For
        Next ir

        If Len(a_res) > 0 Then
          resource.Text = a_res
          Label10.Visible = True
        Else
          resource.Text = ""
          Label10.Visible = False
        End If
      Else
        resource.Text = ""
        Label10.Visible = False
      End If
    End If
  End Sub

  Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

  End Sub
End Class
