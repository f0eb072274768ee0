' Builds a portrait asset list report that shows the asset name plus four columns the user can
' choose. At report start it sets up the layout and column headers, turns on the text filters and
' opens the asset query along with the category, status and location tables. FetchData then walks
' the asset rows using a shared index, pos. It skips rows that fail the text filters or the
' pre-tag selection, and Detail1_Format reads the row at that same index to fill the columns. The
' codes in pass3 to pass6 pick each column's content, so Setup_labels and Detail1_Format must keep
' the same code-to-field mapping.
Partial Public Class Assets_4_Column_Portrait


    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        ' Headers are set once here from pass3 to pass6, while Detail1_Format applies the same
        ' codes to every row.
        Setup_labels()
        ' Filters are reset on each run and then set to -1 (the Integer value of True) only for
        ' the search strings that are non-empty, so FetchData can test them against True.
        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0

        If Len(PassB) > 0 Then Asset_filter = -1
        If Len(PassC) > 0 Then Used_By_filter = -1
        If Len(PassD) > 0 Then Serial_filter = -1
        If Len(PassE) > 0 Then Tag_filter = -1


        ' Detail1_Format later looks up category, status and location names by id through LRow2,
        ' LRow3 and LRow4.
        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
        ' Nothing compared with an Integer is 0, so this branch runs when PassA is empty; Exit Sub
        ' stops the WHERE version below from running as well.
        If Len(PassA) = Nothing Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
            Exit Sub
        End If
        ' PassA is inserted as the whole WHERE clause text, so it must already be a complete
        ' condition on the Qry_Asset_load columns.
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " + PassA + " ORDER BY tbl_asset.asset ASC;")
    End Sub


    ''' <summary>
    ''' Index of the current row, shared by FetchData and Detail1_Format; -1 means before the first
    ''' row or after the last one.
    ''' </summary>
    Private pos As Integer = -1
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer

    ''' <summary>
    ''' Each call moves pos to the next row that passes every active filter, jumping back to Start
    ''' to skip rejected rows, and sets EOF once the rows run out.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
Start:
        pos = pos + 1
        ' Rows run from 0 to MaxRowSV. Past the end, pos goes back to -1, so a rerun starts at row
        ' 0 and Detail1_Format, seeing -1, writes nothing.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False

        ' True converts to -1, which matches the value set in ReportStart. InStr returns 0
        ' (Nothing) when PassB is not found in the upper-cased Asset field, and the row is then
        ' skipped; for example, PassB "LAP" keeps "Laptop 3" because "LAPTOP 3" contains it at
        ' position 1.
        If Asset_filter = True Then
            If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), PassB) = Nothing Then
                GoTo Start
            End If
        End If

        ' The same substring test applies to Used_by, Serial and Asset_Tag, and every active
        ' filter must match for the row to print.
        If Used_By_filter = True Then
            If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), PassC) = Nothing Then
                GoTo Start
            End If
        End If


        If Serial_filter = True Then
            If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), PassD) = Nothing Then
                GoTo Start
            End If
        End If

        If Tag_filter = True Then
            If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), PassE) = Nothing Then
                GoTo Start
            End If
        End If

        ' With pre-tagging on, a row is kept only if Datagridview_Global has a row whose first
        ' cell is True and whose second cell equals this asset_id; for example, asset_id 42 needs
        ' a ticked grid row holding 42.
        If Asset_Pre_Tag_Active = True Then
            Dim Prefect As Integer = 0
            Dim NewID As Integer
            NewID = DB_Family_View_Single.ViewSV("asset_id", pos)
            For RowIndex As Integer = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global(0, RowIndex).Value = True AndAlso Datagridview_Global(1, RowIndex).Value = NewID Then
                    Prefect = True
                    Exit For
                End If
            Next
            ' Prefect is an Integer, so the True stored above is -1, and this test against False
            ' checks for 0, meaning no match was found.
            If Prefect = False Then GoTo Start
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Page numbering is handed to Report_Page_Number each time the footer is formatted.
        Report_Page_Number(Page_Number, Me)
    End Sub


    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' The title, logo and header line are prepared just before the report header prints.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' pos is -1 once FetchData has signalled EOF, so no row is read then.
        If pos = -1 Then Exit Sub

        ' All five fields are cleared first, so a column whose code matches no case below prints
        ' blank instead of the previous row's text.
        F_Asset.Text = ""
        Column4.Text = "" : Column2.Text = "" : Column3.Text = "" : Column1.Text = ""
        Dim TmpAssetID As Integer = 0
        Dim Column1_Variable As String = ""

        Dim Column1_Asset As String = ""
        Dim Column2_Asset As String = ""
        Dim Column3_Asset As String = ""
        Dim Column4_Asset As String = ""

        TmpAssetID = DB_Family_View_Single.ViewSV("asset_id", pos)


        ' Asset_Total_Sort builds the text shown in F_Asset from the Quanity and asset fields.
        Column1_Asset = Asset_Common.Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", pos), DB_Family_View_Single.ViewSV("asset", pos))
        Dim Column2_notes As String = DB_Family_View_Single.ViewSV("Asset_tag", pos)
        Dim Column3_notes As String = DB_Family_View_Single.ViewSV("serial", pos)
        Dim Column4_notes As String = ""

        Dim LRow As Object
        ' Lookups run only for ids above 0; a zero id, or no matching setup row, leaves the name
        ' blank.
        Dim Tmp_category As Integer = DB_Family_View_Single.ViewSV("Category_id", pos)
        If Tmp_category > 0 Then
            LRow = DataRow_Retrieve_Data.LRow2("Category_id=" & Tmp_category)
            If LRow.length > 0 Then Column4_notes = DB_Common.Vrow(LRow(0)("category"))
        End If

        Dim Tmp_status As String = ""
        Dim Column5_category As Integer = DB_Family_View_Single.ViewSV("status_id", pos)
        If Column5_category > 0 Then
            LRow = DataRow_Retrieve_Data.LRow3("status_id=" & Column5_category)
            If LRow.length > 0 Then Tmp_status = DB_Common.Vrow(LRow(0)("status"))
        End If


        Dim Tmp_location As String = ""
        Dim Column6_category As Integer = DB_Family_View_Single.ViewSV("location_id", pos)
        If Column6_category > 0 Then
            LRow = DataRow_Retrieve_Data.LRow4("location_id=" & Column6_category)
            If LRow.length > 0 Then Tmp_location = DB_Common.Vrow(LRow(0)("location"))
        End If

        Dim Tmp_used_by As String = DB_Family_View_Single.ViewSV("Used_By", pos)
        ' The value is formatted as currency with negatives in parentheses and digits grouped, so
        ' -1234.5 shows as a bracketed amount with a thousands separator.
        Dim Column7_asset_value As String = FormatCurrency(CDec(DB_Family_View_Single.ViewSV("asset_value", pos)), , , True, True)
        ' All four dates go through Date_Short_Time, so every date column uses the same format.
        Dim Column8_added As String = Date_Short_Time((DB_Family_View_Single.ViewSV("added", pos)))
        Dim Column8_complianc As String = Date_Short_Time((DB_Family_View_Single.ViewSV("compliance", pos)))
        Dim Column8_acquisition As String = Date_Short_Time((DB_Family_View_Single.ViewSV("Acquisition", pos)))
        Dim Column8_warranty As String = Date_Short_Time((DB_Family_View_Single.ViewSV("warranty", pos)))

        Dim Column9_notes As String = DB_Family_View_Single.ViewSV("notes", pos)


        F_Asset.Text = Column1_Asset
        ' pass3 picks Column1's content: -1 blank, 1 category, 2 status, 3 location, 4 used by, 5
        ' serial, 6 asset tag, 7 value, 8 added, 9 acquisition, 10 warranty, 11 compliance. pass4,
        ' pass5 and pass6 use the same codes for Column2 to Column4.
        Select Case pass3
            Case -1
                Column1.Text = ""
            Case 1
                Column1.Text = Column4_notes
            Case 2
                Column1.Text = Tmp_status
            Case 3
                Column1.Text = Tmp_location
            Case 4
                Column1.Text = Tmp_used_by
            Case 5
                Column1.Text = Column3_notes
            Case 6
                Column1.Text = Column2_notes
            Case 7
                Column1.Text = Column7_asset_value
            Case 8
                Column1.Text = Column8_added
            Case 9
                Column1.Text = Column8_acquisition
            Case 10
                Column1.Text = Column8_warranty
            Case 11
                Column1.Text = Column8_complianc
        End Select

        ' For example, pass4 = 7 puts the formatted value in Column2, and Setup_labels gives it
        ' the header "Value".
        Select Case pass4
            Case -1
                Column2.Text = ""
            Case 1
                Column2.Text = Column4_notes
            Case 2
                Column2.Text = Tmp_status
            Case 3
                Column2.Text = Tmp_location
            Case 4
                Column2.Text = Tmp_used_by
            Case 5
                Column2.Text = Column3_notes
            Case 6
                Column2.Text = Column2_notes
            Case 7
                Column2.Text = Column7_asset_value
            Case 8
                Column2.Text = Column8_added
            Case 9
                Column2.Text = Column8_acquisition
            Case 10
                Column2.Text = Column8_warranty
            Case 11
                Column2.Text = Column8_complianc
        End Select

        Select Case pass5
            Case -1
                Column3.Text = ""
            Case 1
                Column3.Text = Column4_notes
            Case 2
                Column3.Text = Tmp_status
            Case 3
                Column3.Text = Tmp_location
            Case 4
                Column3.Text = Tmp_used_by
            Case 5
                Column3.Text = Column3_notes
            Case 6
                Column3.Text = Column2_notes
            Case 7
                Column3.Text = Column7_asset_value
            Case 8
                Column3.Text = Column8_added
            Case 9
                Column3.Text = Column8_acquisition
            Case 10
                Column3.Text = Column8_warranty
            Case 11
                Column3.Text = Column8_complianc
        End Select

        Select Case pass6
            Case -1
                Column4.Text = ""
            Case 1
                Column4.Text = Column4_notes
            Case 2
                Column4.Text = Tmp_status
            Case 3
                Column4.Text = Tmp_location
            Case 4
                Column4.Text = Tmp_used_by
            Case 5
                Column4.Text = Column3_notes
            Case 6
                Column4.Text = Column2_notes
            Case 7
                Column4.Text = Column7_asset_value
            Case 8
                Column4.Text = Column8_added
            Case 9
                Column4.Text = Column8_acquisition
            Case 10
                Column4.Text = Column8_warranty
            Case 11
                Column4.Text = Column8_complianc
        End Select

    End Sub

    ''' <summary>
    ''' Sets the four column headers from pass3 to pass6 using the same codes as Detail1_Format, so
    ''' any change to one mapping needs the same change in the other. A code outside -1 to 11 leaves
    ''' the label's existing text unchanged.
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
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format


    End Sub
End Class
