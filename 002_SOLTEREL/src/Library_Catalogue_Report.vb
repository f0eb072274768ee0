''' <summary>
''' Builds a library catalogue report with one detail band per asset of the current library.
''' ReportStart copies the library's resource types into two parallel arrays. It then reopens the
''' shared single-view result set on the filtered asset query, loads the asset-category query and,
''' when a category filter is set, loads the matching categories. FetchData steps the pos cursor
''' through the asset rows, skipping assets with no filtered category, and Detail1_Format fills the
''' band from the row at pos, showing each optional field only when its pass flag is set. The
''' resource arrays must be filled before the asset query replaces the shared result set.
''' </summary>
Public Class Library_Catalogue_Report
    ''' <summary>
    ''' Row index into the asset result set; -1 means there is no current row, both before the first
    ''' fetch and after the end is reached.
    ''' </summary>
    Private pos As Integer = -1
    Dim Resource_type() As String = {}
    Dim Resource_Id() As Integer = {}
    ''' <summary>
    ''' Set to -1, VB's numeric True, only when the resource query returns rows; it stays 0
    ''' otherwise, so Detail1_Format skips the resource lookup.
    ''' </summary>
    Dim Resource_active As Integer

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        Me.Report_Name.Text = "Library Catalogue" & " - " & Library_Name

        ' Resource lookup rows for the current library are copied into arrays here because the
        ' same view is reopened for assets below.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        If MaxRowSV > -1 Then
            Resource_active = -1
            ' Sizes both arrays to MaxRowSV + 1 entries, so MaxRowSV 3 gives indexes 0 to 3, and
            ' the same index pairs a resource name with its id.
            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)

            For j = 0 To MaxRowSV
                Resource_type(j) = DB_Family_View_Single.ViewSV("resource", j)
                Resource_Id(j) = DB_Family_View_Single.ViewSV("resource_id", j)
            Next
        End If

        ' Replaces the resource rows, so from here on MaxRowSV counts the asset rows that
        ' FetchData walks.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
        ' Category rows per asset, read in Detail1_Format through Dtset_S_V2 to build the
        ' comma-separated category list.
        DB_Family_View_Single2.OpenSV2("qry_library_asset_catagory_find")
        If Len(library_catagory_filter) > 0 Then
            ' Opened only when a category filter exists, matching the only case in which FetchData
            ' consults LRow3.
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If


    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' Advances at least once, then repeats while a filter is set and LRow3 finds nothing for
        ' the asset at pos. With the filter on and only row 1 matching, one fetch moves pos from
        ' -1 to 0, loops, and returns with pos 1.
        Do
            pos = pos + 1
            If pos > MaxRowSV Then
                eArgs.EOF = True
                ' Resetting lets a later run start again at row 0, and it makes Detail1_Format
                ' ignore the band.
                pos = -1
                Exit Sub
            End If
            eargs.eof = False

        Loop While Len(library_catagory_filter) > 0 AndAlso LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Me.Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Me.Title, Me.Logo, Me.Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Skips filling when there is no current row.
        If pos <> -1 Then
            Dim Temp_Text As String
            Dim assetId As Integer
            Dim a, Id_compare As Integer

            ' Every field is cleared first so no value from the previous asset carries over.
            Me.Title_a.Text = ""
            Me.Id.Text = ""
            Me.ISBN.Text = ""
            Me.author.Text = ""
            Me.resource.Text = ""
            Me.catagory.Text = ""
            Me.status_a.Text = ""
            Me.primary_a.Text = ""
            Me.status_a.Text = ""
            Me.added_a.Text = ""
            Me.loan_a.Text = ""
            Me.comment.Text = ""

            Me.Title_a.Text = DB_Family_View_Single.ViewSV("title", pos)
            assetId = DB_Family_View_Single.ViewSV("asset_id", pos)
            Me.Id.Text = assetId

            ' Each optional field follows one pattern: when its flag is set and the trimmed value
            ' is non-empty, the caption label is shown with the value; otherwise the label is
            ' hidden and the value blanked.
            If pass4 = True Then
                Temp_Text = Trim(DB_Family_View_Single.ViewSV("ISBN", pos))
                If Len(Temp_Text) > 0 Then
                    Me.Label6.Visible = True
                    Me.ISBN.Text = Temp_Text
                Else
                    Me.Label6.Visible = False
                    Me.ISBN.Text = ""
                End If
            Else
                Me.Label6.Visible = False
                Me.ISBN.Text = ""
            End If

            If pass5 = True Then

                Temp_Text = Trim(DB_Family_View_Single.ViewSV("author", pos))
                If Len(Temp_Text) > 0 Then
                    Me.Label2.Visible = True
                    Me.author.Text = Temp_Text
                Else
                    Me.Label2.Visible = False
                    Me.author.Text = ""
                End If
            Else
                Me.Label2.Visible = False
                Me.author.Text = ""
            End If

            If pass6 = True Then
                ' Resource_active holds -1, which equals True in an Integer comparison.
                If Resource_active = True Then
                    Temp_Text = ""
                    Id_compare = DB_Family_View_Single.ViewSV("resource_id", pos)

                    ' Searches the parallel arrays in order for the first matching id; with no
                    ' match, Temp_Text stays empty and the label is hidden.
                    For a = 0 To UBound(Resource_Id)
                        If Resource_Id(a) = Id_compare Then
                            Temp_Text = Trim(Resource_type(a))
                            Exit For
                        End If
                    Next

                    If Len(Temp_Text) > 0 Then
                        Me.resource.Text = Temp_Text
                        Me.Label10.Visible = True
                    Else
                        Me.resource.Text = ""
                        Me.Label10.Visible = False
                    End If
                Else
                    Me.resource.Text = ""
                    Me.Label10.Visible = False
                End If
            Else
                Me.resource.Text = ""
                Me.Label10.Visible = False
            End If

            If pass7 = True Then
                Temp_Text = ""
                a = 0

                ' Joins this asset's categories, so rows Fiction and History give "Fiction,
                ' History"; a counts the rows, and zero rows hides the label.
                For Each R_View As DataRow In Dtset_S_V2.Tables(0).Select("Asset_id=" & assetId)
                    If a = 0 Then
                        Temp_Text = Mrow(R_View, "catagory")
                    Else
                        Temp_Text = Temp_Text & ", " & Mrow(R_View, "catagory")
                    End If
                    a = a + 1
                Next

                If a = 0 Then
                    Me.Label3.Visible = False
                    Me.catagory.Text = ""
                Else
                    Me.Label3.Visible = True
                    Me.catagory.Text = Temp_Text
                End If
            Else
                Me.Label3.Visible = False
                Me.catagory.Text = ""
            End If

            If pass10 = True Then

                Temp_Text = ""
                ' Codes 1 to 6 map to names; any other code leaves the text empty while Label4 is
                ' still shown.
                Select Case CInt(DB_Family_View_Single.ViewSV("status", pos))
                    Case 1 '"On Shelf"
                        Temp_Text = "On Shelf"
                    Case 2 '"On Loan"
                        Temp_Text = "On Loan"
                    Case 3 '"On Hold"
                        Temp_Text = "On Hold"
                    Case 4 '"In Repair"
                        Temp_Text = "In Repair"
                    Case 5 '"Lost"
                        Temp_Text = "Lost"
                    Case 6 '"Archived"
                        Temp_Text = "Archived"
                End Select
                Me.status_a.Text = Temp_Text
                Me.Label4.Visible = True
            Else
                Me.status_a.Text = ""
                Me.Label4.Visible = False
            End If

            If pass8 = True Then
                Temp_Text = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", pos))
                If Len(Temp_Text) > 0 Then
                    Me.Label7.Visible = True
                    Me.added_a.Text = Temp_Text
                Else
                    Me.Label7.Visible = False
                    Me.added_a.Text = ""
                End If
            Else
                Me.Label7.Visible = False
                Me.added_a.Text = ""
            End If


            If pass11 = True Then

                Me.Label8.Visible = True
                ' Loan days are shown as stored, and the label appears whenever pass11 is set,
                ' even for an empty value.
                Me.loan_a.Text = DB_Family_View_Single.ViewSV("loan_days", pos)

            Else
                Me.Label8.Visible = False
                Me.loan_a.Text = ""
            End If


            If pass12 = True Then
                ' An edition of 0 marks the primary item and any other value marks a copy.
                If DB_Family_View_Single.ViewSV("edition", pos) = 0 Then
                    Me.Label9.Visible = True
                    Me.primary_a.Text = "Primary"
                Else

                    Me.Label9.Visible = True
                    Me.primary_a.Text = "Copy"
                End If
            Else
                Me.Label9.Visible = False
                Me.primary_a.Text = ""
            End If
            If pass9 = True Then
                Temp_Text = Trim(DB_Family_View_Single.ViewSV("comment", pos))
                If Len(Temp_Text) > 0 Then
                    Me.Label5.Visible = True
                    Me.comment.Text = Temp_Text
                Else
                    Me.Label5.Visible = False
                    Me.comment.Text = ""
                End If
            Else
                Me.Label5.Visible = False
                Me.comment.Text = ""
            End If
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
