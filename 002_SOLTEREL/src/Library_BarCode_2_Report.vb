' Prints barcode labels for one library's assets, with ActiveReports pulling each row through the
' FetchData event. ReportStart copies the library's resources into two parallel arrays and then
' loads the asset rows into the shared SV result set. FetchData moves pos through those rows and
' skips any that the category filter or print flag excludes. Detail1_Format then fills the title,
' id, barcode and resource from the row at pos.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Library_BarCode_2_Report

    ''' <summary>
    ''' Index of the current SV row; -1 means no row is current, and Detail1_Format then does
    ''' nothing.
    ''' </summary>
    Private pos As Integer = -1
    Private Resource_type() As String = {}
    Private Resource_Id() As Integer = {}
    Private Resource_active As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()

        Report_Name.Text = "Barcode Report 2 - " + Library_Name

        Call OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        If MaxRowSV > -1 Then
            ' -1 marks the arrays as filled; if no resources are found it stays 0 and resource
            ' text is hidden.
            Resource_active = -1
            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)
            For ctr = 0 To MaxRowSV
                Resource_type(ctr) = ViewSV("resource", ctr)
                Resource_Id(ctr) = ViewSV("resource_id", ctr)
            Next
        End If

        ' This call replaces the resource result in SV, so it had to be copied into the arrays
        ' first; from here on MaxRowSV counts asset rows.
        Call OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
        Call OpenSV2("qry_library_asset_catagory_find")

        If Len(library_catagory_filter) > 0 Then
            Call OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData


Step0:

        pos = pos + 1

        If pos > MaxRowSV Then
            eArgs.EOF = True
            ' The reset lets a later run start again from row 0.
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False

        If Len(library_catagory_filter) > 0 Then
            ' An asset that LRow3 finds no rows for is skipped by looping back without returning
            ' it.
            If DataRow_Retrieve_Data.LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 Then GoTo Step0
        End If

        If pass14 = -1 AndAlso ViewSV("Bar_code_print", pos) = 0 Then GoTo Step0

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        If pos = -1 Then Exit Sub

        Title_a.Text = ""
        Id.Text = ""
        resource.Text = ""

        Title_a.Text = ViewSV("title", pos)
        Dim tmp_Id As Integer = ViewSV("asset_id", pos)
        Id.Text = tmp_Id

        ' For asset_id 42, Str gives " 42", Trim removes the space, and the barcode reads "42X".
        Barcode1.Text = Trim(Str(tmp_Id)) & "X"

        If Resource_active = -1 Then

            Dim str1 As String = ""
            Dim tmp_Resource As Integer = ViewSV("resource_id", pos)
            ' The first matching id wins; with no match str1 stays empty and Label10 is hidden.
            For ctr = 0 To UBound(Resource_Id)
                If Resource_Id(ctr) = tmp_Resource Then
                    str1 = Trim(Resource_type(ctr))
                    Exit For
                End If
            Next


            If Len(str1) > 0 Then
                resource.Text = str1
                Label10.Visible = True
            Else
                resource.Text = ""
                Label10.Visible = False
            End If

        Else
            resource.Text = ""
            Label10.Visible = False
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
