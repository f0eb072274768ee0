Imports System.Data.OleDb
Public Class Library_Assets_Format_3

#Region "report_events"
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, zero, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0) 'sets up report formatts for header and footers
        Report_Setup.Setup_Report_Data_Tables() 'sets dataset for the report
        Report_Name.Text = "Library Assets - " & Library_Name 'set report name on top of report
        OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
        OpenSV2("qry_library_asset_catagory_find") ' load empty catagories from qry
        ' Only loaded when a filter exists; FetchData reads it only under the same test.
        If Len(library_catagory_filter) > zero Then OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";") 'load filtered catagories
    End Sub
    ''' <summary>
    ''' Current row in the asset query; -1 means before the first row or past the last.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData 'This needs to be executed for each group

        ' Moves to the next asset row. With a category filter set, rows whose asset_id has no
        ' match in the filtered category table are skipped; AndAlso keeps LRow3 from being called
        ' when that table was never loaded.
        Do
            pos += 1
            ' MaxRowSV is treated as the last valid index, so a row at MaxRowSV is still shown.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                ' Resetting to -1 lets the report run again from the first row and marks the data
                ' as invalid for Detail1_Format.
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
        Loop While Len(library_catagory_filter) > zero AndAlso LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 'filter catagory to those specified

    End Sub
#End Region
#Region "pageFooter"
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
#End Region
#Region "report_header"

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
#End Region
#Region "detail1"

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format 'run for each line in AR Repot
        If pos = zero - 1 Then Exit Sub 'can get this event sometimes but the pos=zero-1 so data is not valid
        Title_a.Text = ""
        Id.Text = ""
        catagory.Text = ""
        status_a.Text = ""

        Title_a.Text = ViewSV("title", pos)
        Dim IdNum = CInt(ViewSV("asset_id", pos))
        Id.Text = CStr(IdNum)
        Dim Status = CInt(ViewSV("status", pos))
        Dim StatusStr As String = ""

        ' Codes outside 1 to 6 leave the status blank.
        Select Case Status
            Case 1
                StatusStr = "On Shelf"
            Case 2
                StatusStr = "On Loan"
            Case 3
                StatusStr = "On Hold"
            Case 4
                StatusStr = "In Repair"
            Case 5
                StatusStr = "Lost"
            Case 6
                StatusStr = "Archived"
        End Select
        status_a.Text = StatusStr

        'START
        Dim ctg As String = ""
        Dim i0 = zero
        ' Joins every category of this asset, e.g. rows "Fiction" and "History" give "Fiction,
        ' History".
        For Each row In Dtset_S_V2.Tables(0).Select("Asset_id=" & IdNum) 'all catagories table
            If i0 = zero Then
                ctg = Mrow(row, "catagory")
            Else
                ctg = ctg & ", " & Mrow(row, "catagory")
            End If
            i0 = i0 + 1
        Next row
        If i0 = zero Then
            Label2.Visible = False 'hide label if no catagories have been assed to the asset
            catagory.Text = ""
        Else
            Label2.Visible = True
            catagory.Text = ctg
        End If
        'END
    End Sub

#End Region

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
