' Builds a landscape ActiveReports asset listing with one asset column and five columns the caller
' picks. ReportStart sets up the layout and headings, turns on text filters for whichever of PassB
' to PassE are non-empty, and loads three setup tables and the main asset query, using PassA as an
' optional WHERE condition. FetchData moves the shared pos index through the loaded rows and
' skips, inside the same call, any row that fails an active filter or the pre-tag selection.
' Detail1_Format then reads the row at pos and fills each column from the code held in pass3 to
' pass7.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Assets_5_Column_Landscape

    ''' <summary>
    ''' Index of the current row in the loaded asset data, shared between FetchData (which moves it)
    ''' and Detail1_Format (which reads it). It starts at -1 so the first increment lands on row 0,
    ''' and it goes back to -1 at the end so a second run starts over.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Filter flags use -1 for on and 0 for off; FetchData tests only for -1.
    ''' </summary>
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer

    Private Sub PC_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        
        Report_Setup.Setup_Report_Data_Tables()

        ' Headings depend only on pass3 to pass7, so they are set once per run rather than per
        ' row.
        Setup_labels()

        ' The flags are fields, so they are reset on every ReportStart; otherwise a filter from an
        ' earlier run would stay on.
        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0

        ' Len gives 0 for an empty or unset string, so a filter is active only when its Pass value
        ' holds text.
        If Len(PassB) > 0 Then
            Asset_filter = -1
        End If
        If Len(PassC) > 0 Then
            Used_By_filter = -1
        End If
        If Len(PassD) > 0 Then
            Serial_filter = -1
        End If
        If Len(PassE) > 0 Then
            Tag_filter = -1
        End If

        ' The three setup queries are loaded before the asset query, ahead of any FetchData or
        ' Detail1_Format call.
        OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")

        ' With no PassA every asset row is loaded. Otherwise PassA is inserted as-is after WHERE,
        ' so it must be a complete condition in the query's syntax. Either way rows come back
        ' sorted by asset name, ascending.
        If Len(PassA) = 0 Then
            OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
        End If

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData

Start_Fetch:

        ' Incrementing first means every jump back to Start_Fetch moves on to the next row instead
        ' of testing the same one again.
        pos = pos + 1

        ' MaxRowSV counts as the last valid index. For example, with MaxRowSV = 2, rows 0, 1 and 2
        ' are offered, and the fourth pass (pos = 3) signals EOF and resets pos to -1.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
            ' Each active filter keeps a row only if its pass value appears somewhere in the
            ' field. InStr returns 0 for "not found", which sends control back for the next row.
            ' The field is upper-cased before the search, while PassB to PassE are used as given.
            ' For example, Asset "Dell Laptop" becomes "DELL LAPTOP", and PassB "LAPTOP" is found
            ' at position 6, so the row is kept.
            If Asset_filter = -1 Then
                If InStr(UCase(ViewSV("Asset", pos)), PassB) = 0 Then
                    GoTo Start_Fetch
                End If
            End If
            If Used_By_filter = -1 Then
                If InStr(UCase(ViewSV("Used_by", pos)), PassC) = 0 Then
                    GoTo Start_Fetch
                End If
            End If
            If Serial_filter = -1 Then
                If InStr(UCase(ViewSV("Serial", pos)), PassD) = 0 Then
                    GoTo Start_Fetch
                End If
            End If
            If Tag_filter = -1 Then
                If InStr(UCase(ViewSV("Asset_Tag", pos)), PassE) = 0 Then
                    GoTo Start_Fetch
                End If
            End If

            ' In pre-tag mode a row is kept only if its asset_id matches column 1 of a grid row
            ' whose column 0 holds True. The scan covers the whole grid for every candidate row
            ' and stops at the first match, which sets tCount to -1.
            If Asset_Pre_Tag_Active = -1 Then
                Dim tCount As Integer = 0
                Dim caid As Integer = ViewSV("asset_id", pos)
                For i As Integer = 0 To Datagridview_Global.Rows.Count - 1 Step 1
                    If Datagridview_Global.Item(0, i).Value = True Then
                        If Datagridview_Global.Item(1, i).Value = caid Then
                            tCount = -1
                            Exit For
                        End If
                    End If
                Next

                ' No checked grid row matched this asset, so it is skipped like a filtered row.
                If tCount = 0 Then
                    GoTo Start_Fetch
                End If
            End If

        End If

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        ' Runs each time the page footer is formatted, so every page gets its own number.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        ' Guards against formatting when no row is current, for example after FetchData has reset
        ' pos at EOF.
        If pos = -1 Then
            Exit Sub
        End If

        ' Clears the text from the previous record so a blank or unmatched value does not show the
        ' last row's data.
        F_Asset.Text = ""
        Column4.Text = ""
        Column2.Text = ""
        Column3.Text = ""
        Column1.Text = ""

        Dim aid As Integer = ViewSV("asset_id", pos)

        ' The text for the asset column comes from Asset_Common.Asset_Total_Sort, built from the
        ' quantity and asset fields.
        Dim ra As String = Asset_Common.Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))

        Dim Atag As String = ViewSV("Asset_tag", pos)
        Dim Serial As String = ViewSV("serial", pos)

        ' An id of 0 or less skips the lookup, and a lookup with no matching row also leaves the
        ' name empty. Only the first matching row is used.
        Dim Category_id As Integer = ViewSV("Category_id", pos)
        Dim Category As String = ""
        If Category_id > 0 Then
            Dim r = DataRow_Retrieve_Data.LRow2("Category_id=" & Category_id)
            If r.length > 0 Then
                Category = DB_Common.Vrow(r(0)("category"))
            End If
        End If

        Dim Status_id As Integer = ViewSV("status_id", pos)
        Dim Status As String = ""
        If Status_id > 0 Then
            Dim r = DataRow_Retrieve_Data.LRow3("status_id=" & Status_id)
            If r.length > 0 Then
                Status = DB_Common.Vrow(r(0)("status"))
            End If
        End If

        Dim location_id As Integer = ViewSV("location_id", pos)
        Dim Location As String = ""
        If location_id > 0 Then
            Dim r = DataRow_Retrieve_Data.LRow4("location_id=" & location_id)
            If r.length > 0 Then
                Location = DB_Common.Vrow(r(0)("location"))
            End If
        End If

        Dim used_by As String = ViewSV("Used_By", pos)
        ' In FormatCurrency, -1 digits means the regional default number of decimals. The later
        ' arguments keep the default leading-digit setting, show negatives in parentheses and
        ' group thousands. Under US settings, -1234.5 becomes "($1,234.50)".
        Dim Asset_value As String = FormatCurrency(CDec(ViewSV("asset_value", pos)), -1, TriState.UseDefault, TriState.True, TriState.True)

        ' The four dates go through Date_Short_Time so that every date column shows the same
        ' format.
        Dim Added As String = Date_Short_Time(ViewSV("added", pos))
        Dim NC As String = Date_Short_Time(ViewSV("compliance", pos))
        Dim Aq As String = Date_Short_Time(ViewSV("Acquisition", pos))
        Dim Ew As String = Date_Short_Time(ViewSV("warranty", pos))

        Dim Notes As String = ViewSV("notes", pos)

        ' Every display value is worked out above, whether or not a column shows it, so that the
        ' five Select blocks below only choose among them.
        F_Asset.Text = ra

            ' pass3 to pass7 pick the contents of Column1 to Column5 with the same code table. -1
            ' means blank, and 1 to 11 mean Category, Status, Location, Used By, Serial, Asset
            ' Tag, Value, Added, Acquisition, Warranty and Compliance. Any other code leaves the
            ' column text as it already is. These codes must stay in step with the headings in
            ' Setup_labels.
            Select Case pass3
                Case -1
                    Column1.Text = ""
                Case 1
                    Column1.Text = Category
                Case 2
                    Column1.Text = Status
                Case 3
                    Column1.Text = Location
                Case 4
                    Column1.Text = used_by
                Case 5
                    Column1.Text = Serial
                Case 6
                    Column1.Text = Atag
                Case 7
                    Column1.Text = Asset_value
                Case 8
                    Column1.Text = Added
                Case 9
                    Column1.Text = Aq
                Case 10
                    Column1.Text = Ew
                Case 11
                    Column1.Text = NC
            End Select

            ' Same code table, applied to Column2 through pass4.
            Select Case pass4
                Case -1
                    Column2.Text = ""
                Case 1
                    Column2.Text = Category
                Case 2
                    Column2.Text = Status
                Case 3
                    Column2.Text = Location
                Case 4
                    Column2.Text = used_by
                Case 5
                    Column2.Text = Serial
                Case 6
                    Column2.Text = Atag
                Case 7
                    Column2.Text = Asset_value
                Case 8
                    Column2.Text = Added
                Case 9
                    Column2.Text = Aq
                Case 10
                    Column2.Text = Ew
                Case 11
                    Column2.Text = NC
            End Select

            ' Same code table, applied to Column3 through pass5.
            Select Case pass5
                Case -1
                    Column3.Text = ""
                Case 1
                    Column3.Text = Category
                Case 2
                    Column3.Text = Status
                Case 3
                    Column3.Text = Location
                Case 4
                    Column3.Text = used_by
                Case 5
                    Column3.Text = Serial
                Case 6
                    Column3.Text = Atag
                Case 7
                    Column3.Text = Asset_value
                Case 8
                    Column3.Text = Added
                Case 9
                    Column3.Text = Aq
                Case 10
                    Column3.Text = Ew
                Case 11
                    Column3.Text = NC
            End Select

            ' Same code table, applied to Column4 through pass6.
            Select Case pass6
                Case -1
                    Column4.Text = ""
                Case 1
                    Column4.Text = Category
                Case 2
                    Column4.Text = Status
                Case 3
                    Column4.Text = Location
                Case 4
                    Column4.Text = used_by
                Case 5
                    Column4.Text = Serial
                Case 6
                    Column4.Text = Atag
                Case 7
                    Column4.Text = Asset_value
                Case 8
                    Column4.Text = Added
                Case 9
                    Column4.Text = Aq
                Case 10
                    Column4.Text = Ew
                Case 11
                    Column4.Text = NC
            End Select

            ' Same code table, applied to Column5 through pass7.
            Select Case pass7
                Case -1
                    Column5.Text = ""
                Case 1
                    Column5.Text = Category
                Case 2
                    Column5.Text = Status
                Case 3
                    Column5.Text = Location
                Case 4
                    Column5.Text = used_by
                Case 5
                    Column5.Text = Serial
                Case 6
                    Column5.Text = Atag
                Case 7
                    Column5.Text = Asset_value
                Case 8
                    Column5.Text = Added
                Case 9
                    Column5.Text = Aq
                Case 10
                    Column5.Text = Ew
                Case 11
                    Column5.Text = NC
            End Select


    End Sub

    ''' <summary>
    ''' Writes the five column headings from pass3 to pass7, using the same code order as
    ''' Detail1_Format, so that each heading names the value printed under it. A code outside -1 to
    ''' 11 leaves the heading with the text it already had.
    ''' </summary>
    Public Sub Setup_labels()

            Select Case pass3
                Case -1
                    Column1_label.Text = ""
                Case 1
                    Column1_label.Text = "Category"
                Case 2
                    Column1_label.Text = "Status"
                Case 3
                    Column1_label.Text = "Location"
                Case 4
                    Column1_label.Text = "Used By"
                Case 5
                    Column1_label.Text = "Serial #"
                Case 6
                    Column1_label.Text = "Asset Tag"
                Case 7
                    Column1_label.Text = "Value"
                Case 8
                    Column1_label.Text = "Added Date"
                Case 9
                    Column1_label.Text = "Acquisition Date"
                Case 10
                    Column1_label.Text = "Warranty Expiry"
                Case 11
                    Column1_label.Text = "Next Compliance"
            End Select

            Select Case pass4
                Case -1
                    Column2_label.Text = ""
                Case 1
                    Column2_label.Text = "Category"
                Case 2
                    Column2_label.Text = "Status"
                Case 3
                    Column2_label.Text = "Location"
                Case 4
                    Column2_label.Text = "Used By"
                Case 5
                    Column2_label.Text = "Serial #"
                Case 6
                    Column2_label.Text = "Asset Tag"
                Case 7
                    Column2_label.Text = "Value"
                Case 8
                    Column2_label.Text = "Added Date"
                Case 9
                    Column2_label.Text = "Acquisition Date"
                Case 10
                    Column2_label.Text = "Warranty Expiry"
                Case 11
                    Column2_label.Text = "Next Compliance"
            End Select

            Select Case pass5
                Case -1
                    Column3_label.Text = ""
                Case 1
                    Column3_label.Text = "Category"
                Case 2
                    Column3_label.Text = "Status"
                Case 3
                    Column3_label.Text = "Location"
                Case 4
                    Column3_label.Text = "Used By"
                Case 5
                    Column3_label.Text = "Serial #"
                Case 6
                    Column3_label.Text = "Asset Tag"
                Case 7
                    Column3_label.Text = "Value"
                Case 8
                    Column3_label.Text = "Added Date"
                Case 9
                    Column3_label.Text = "Acquisition Date"
                Case 10
                    Column3_label.Text = "Warranty Expiry"
                Case 11
                    Column3_label.Text = "Next Compliance"
            End Select

            Select Case pass6
                Case -1
                    Column4_label.Text = ""
                Case 1
                    Column4_label.Text = "Category"
                Case 2
                    Column4_label.Text = "Status"
                Case 3
                    Column4_label.Text = "Location"
                Case 4
                    Column4_label.Text = "Used By"
                Case 5
                    Column4_label.Text = "Serial #"
                Case 6
                    Column4_label.Text = "Asset Tag"
                Case 7
                    Column4_label.Text = "Value"
                Case 8
                    Column4_label.Text = "Added Date"
                Case 9
                    Column4_label.Text = "Acquisition Date"
                Case 10
                    Column4_label.Text = "Warranty Expiry"
                Case 11
                    Column4_label.Text = "Next Compliance"
            End Select

            Select Case pass7
                Case -1
                    Column5_label.Text = ""
                Case 1
                    Column5_label.Text = "Category"
                Case 2
                    Column5_label.Text = "Status"
                Case 3
                    Column5_label.Text = "Location"
                Case 4
                    Column5_label.Text = "Used By"
                Case 5
                    Column5_label.Text = "Serial #"
                Case 6
                    Column5_label.Text = "Asset Tag"
                Case 7
                    Column5_label.Text = "Value"
                Case 8
                    Column5_label.Text = "Added Date"
                Case 9
                    Column5_label.Text = "Acquisition Date"
                Case 10
                    Column5_label.Text = "Warranty Expiry"
                Case 11
                    Column5_label.Text = "Next Compliance"
            End Select

    End Sub

    ''' <summary>
    ''' Left empty; the page header needs no per-page formatting here.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader1.Format

    End Sub

End Class
