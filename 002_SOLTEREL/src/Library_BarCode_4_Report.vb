' Prints a barcode label per library asset as a section report. ReportStart loads the asset rows,
' plus a category table when a category filter is set. FetchData advances the shared index pos
' over those rows, and Detail1_Format reads the row at pos to fill the ID and the barcode.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document.Drawing
Imports GrapeCity.ActiveReports.Extensibility
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports GrapeCity.ActiveReports.Rendering
Imports GrapeCity.ActiveReports.Rendering.Components
Imports GrapeCity.ActiveReports.Rendering.Buffers
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Rendering.Formatters
Public Class Library_BarCode_4_Report
    ''' <summary>
    ''' Current row index; -1 means there is no current row, which Detail1_Format checks before
    ''' reading.
    ''' </summary>
    Private pos As Integer = -1
    Dim Resource_type() As String = {}

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision,
                                  Detail1, Me.ReportHeader1, Me.PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        Report_Name.Text = "Barcode Report 4" & " - " & Startup_Shutdown.Library_Name
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & Startup_Shutdown.library_filter & ";")
        DB_Family_View_Single2.OpenSV2("qry_library_asset_catagory_find")
        ' The category table is loaded only when a filter exists, matching the same check in
        ' FetchData.
        If Len(Startup_Shutdown.library_catagory_filter) > 0 Then DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & Startup_Shutdown.library_catagory_filter & ";")

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyClass.FetchData
        Do
            pos = pos + 1
            ' Rows 0 through MaxRowSV inclusive are read; resetting pos to -1 lets a later run
            ' start again at row 0.
            If Not pos <= Startup_Shutdown.MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Return
            End If
            eArgs.EOF = False
            If Len(Startup_Shutdown.library_catagory_filter) > 0 Then
                ' Assets with no row in the filtered category table are skipped.
                If DataRow_Retrieve_Data.LRow3("asset_id" & "=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0 Then
                    Continue Do
                End If
            End If
            ' With pass14 at -1, only assets whose Bar_code_print is nonzero print; otherwise
            ' every row that passes the filter does.
            If Startup_Shutdown.pass14 <> -1 OrElse Not DB_Family_View_Single.ViewSV("Bar_code_print", pos) = 0 Then Exit Do
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub


    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If pos <> -1 Then
            Id.Text = ""
            Dim x As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
            Id.Text = x
            ' Str pads positive numbers with a leading space, so asset 42 gives " 42", then "42"
            ' after Trim, and the barcode reads "42X".
            Barcode1.Text = Trim(Str(x)) & "X"
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
