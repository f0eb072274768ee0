' Prints a landscape asset report with the asset name plus four configurable columns. ReportStart
' builds the layout, sets the column captions, turns each non-empty search string into a filter
' flag and loads the lookup tables and the main asset query. FetchData then moves the shared row
' index `pos` to the next row that passes every filter, or ends the report. Detail1_Format uses
' that same index to read the row and fill the columns. Both it and Setup_labels use one set of
' column codes, kept in the pass3 to pass6 settings.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel
Public Class Assets_4_Column_Landscape
    ''' <summary>
    ''' Index of the current row in the main asset view, shared by FetchData and Detail1_Format; -1
    ''' means no row is current, both before the first fetch and after the report reaches its end.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Filter flags hold 0 when off, or -1 once True is assigned, since True converts to -1 in an
    ''' Integer; the later "= True" checks compare against -1.
    ''' </summary>
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer


    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        Setup_labels()

        ' Flags are reset on every start so a filter from an earlier run is not carried over; a
        ' filter is only switched on when its search string has at least one character.
        Asset_filter = 0 : Used_By_filter = 0 : Serial_filter = 0 : Tag_filter = 0
        If Len(Startup_Shutdown.PassB) > 0 Then Asset_filter = True
        If Len(Startup_Shutdown.PassC) > 0 Then Used_By_filter = True
        If Len(Startup_Shutdown.PassD) > 0 Then Serial_filter = True
        If Len(Startup_Shutdown.PassE) > 0 Then Tag_filter = True

        ' Category, status and location setup tables are loaded before any detail is formatted,
        ' because Detail1_Format looks names up by id through LRow2, LRow3 and LRow4.
        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")

        ' An empty PassA loads every asset; otherwise its text is placed between WHERE and ORDER
        ' BY as-is, so it must already be a complete condition. Rows come back ordered by asset
        ' name either way.
        If Len(Startup_Shutdown.PassA) = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " + Startup_Shutdown.PassA + " ORDER BY tbl_asset.asset ASC;")
        End If

    End Sub

    ''' <summary>
    ''' Each call leaves `pos` on the next row that passes every filter, or sets EOF. The GoTo jumps
    ''' skip rejected rows inside a single call. For example, with MaxRowSV = 2 and no filters,
    ''' calls give `pos` 0, 1 and 2, and the fourth call reaches 3, sets EOF and resets `pos` to -1.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
Loop3:
        pos = pos + 1
        If pos > Startup_Shutdown.MaxRowSV Then
            eArgs.EOF = True
            pos = -1
        Else
            ' we have a row to preview
            eArgs.EOF = False
            ' Substring test: InStr returns 0 when PassB does not occur in the field. Only the
            ' field side is uppercased here, and PassB is used as stored.
            If Asset_filter = True Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), Startup_Shutdown.PassB) = 0 Then GoTo Loop3
            End If
            If Used_By_filter = True Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), Startup_Shutdown.PassC) = 0 Then GoTo Loop3
            End If
            If Serial_filter = True Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), Startup_Shutdown.PassD) = 0 Then GoTo Loop3
            End If
            If Tag_filter = True Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), Startup_Shutdown.PassE) = 0 Then GoTo Loop3
            End If

            ' When pre-tagging is active, a row is printed only if the shared grid has a row whose
            ' first cell is checked and whose second cell equals this asset_id. The loop stops at
            ' the first match, and no match skips the row.
            If Startup_Shutdown.Asset_Pre_Tag_Active = -1 Then
                Dim foundrow As Integer = 0
                Dim temp_ID As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
                For x = 0 To Startup_Shutdown.Datagridview_Global.Rows.Count - 1
                    If Startup_Shutdown.Datagridview_Global.Item(0, x).Value = True Then
                        If Startup_Shutdown.Datagridview_Global.Item(1, x).Value = temp_ID Then
                            ' foundrow is an Integer, so True stores -1 and the check below
                            ' compares it with False (0).
                            foundrow = True
                            Exit For
                        End If
                    End If
                Next
                If foundrow = False Then GoTo Loop3
            End If

        End If

    End Sub

    ''' <summary>
    ''' The page number is filled each time the footer is formatted, so every page shows its own
    ''' number.
    ''' </summary>
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    ''' <summary>
    ''' The header content is refreshed just before the report header prints.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' After EOF, `pos` is -1, so no view row is read for a detail format that has no current
        ' row.
        If pos <> -1 Then
            ' get the data to print
            F_Asset.Text = "" : Column4.Text = "" : Column2.Text = "" : Column3.Text = "" : Column1.Text = ""

            Dim temp_id As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
            ' The asset text shown is built by Asset_Total_Sort from the quantity and asset name,
            ' not the raw name alone.
            Dim temp_asset As String = Asset_Common.Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", pos), DB_Family_View_Single.ViewSV("asset", pos))
            Dim temp_tag As String = DB_Family_View_Single.ViewSV("Asset_tag", pos)
            Dim temp_serial As String = DB_Family_View_Single.ViewSV("serial", pos)

            Dim worktemp As Object
            Dim temp_Category As String = ""
            Dim temp_Category_id As Integer = DB_Family_View_Single.ViewSV("Category_id", pos)
            ' An id of 0 or less means no category; the name stays empty, and it also stays empty
            ' when the filter "Category_id=<id>" finds no row.
            If temp_Category_id > 0 Then
                worktemp = DataRow_Retrieve_Data.LRow2("Category_id=" + CStr(temp_Category_id))
                If worktemp.length > 0 Then
                    temp_Category = DB_Common.Vrow(worktemp(0)("category"))
                End If
            End If

            Dim temp_Status As String = ""
            Dim temp_status_id As Integer = DB_Family_View_Single.ViewSV("status_id", pos)
            If temp_status_id > 0 Then
                worktemp = DataRow_Retrieve_Data.LRow3("status_id=" + CStr(temp_status_id))
                If worktemp.length > 0 Then
                    temp_Status = DB_Common.Vrow(worktemp(0)("status"))
                End If
            End If

            Dim temp_Location As String = ""
            Dim temp_Location_id As Integer = DB_Family_View_Single.ViewSV("location_id", pos)
            If temp_Location_id > 0 Then
                worktemp = DataRow_Retrieve_Data.LRow4("location_id=" + CStr(temp_Location_id))
                If worktemp.length > 0 Then
                    temp_Location = DB_Common.Vrow(worktemp(0)("location"))
                End If
            End If

            Dim temp_used_by As String = DB_Family_View_Single.ViewSV("Used_By", pos)
            ' Value is shown as currency with digit grouping and parentheses for negatives; under
            ' a US culture, -1234.5 prints as ($1,234.50).
            Dim temp_value As String = FormatCurrency(CDec(DB_Family_View_Single.ViewSV("asset_value", pos)), UseParensForNegativeNumbers:=TriState.True, GroupDigits:=TriState.True)

            Dim temp_added As String
            temp_added = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("added", pos))
            Dim temp_compliance As String
            temp_compliance = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("compliance", pos))
            Dim temp_acquisition As String
            temp_acquisition = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("Acquisition", pos))
            Dim temp_warranty As String
            temp_warranty = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("warranty", pos))
            Dim temp_notes As String
            temp_notes = DB_Family_View_Single.ViewSV("notes", pos)

            F_Asset.Text = temp_asset

            ' Codes 1 to 11 pick which field fills the column and -1 blanks it; the same codes
            ' give the captions in Setup_labels, so both lists must change together. For example,
            ' pass3 = 7 puts the formatted value in Column1 under the caption "Value".
            Select Case Startup_Shutdown.pass3
                Case -1 : Column1.Text = ""
                Case 1 : Column1.Text = temp_Category
                Case 2 : Column1.Text = temp_Status
                Case 3 : Column1.Text = temp_Location
                Case 4 : Column1.Text = temp_used_by
                Case 5 : Column1.Text = temp_serial
                Case 6 : Column1.Text = temp_tag
                Case 7 : Column1.Text = temp_value
                Case 8 : Column1.Text = temp_added
                Case 9 : Column1.Text = temp_acquisition
                Case 10 : Column1.Text = temp_warranty
                Case 11 : Column1.Text = temp_compliance
            End Select


            ' Same code mapping as above, applied to Column2 through the pass4 setting.
            Select Case Startup_Shutdown.pass4
                Case -1 : Column2.Text = ""
                Case 1 : Column2.Text = temp_Category
                Case 2 : Column2.Text = temp_Status
                Case 3 : Column2.Text = temp_Location
                Case 4 : Column2.Text = temp_used_by
                Case 5 : Column2.Text = temp_serial
                Case 6 : Column2.Text = temp_tag
                Case 7 : Column2.Text = temp_value
                Case 8 : Column2.Text = temp_added
                Case 9 : Column2.Text = temp_acquisition
                Case 10 : Column2.Text = temp_warranty
                Case 11 : Column2.Text = temp_compliance
            End Select


            ' Same code mapping, applied to Column3 through the pass5 setting.
            Select Case Startup_Shutdown.pass5
                Case -1 : Column3.Text = ""
                Case 1 : Column3.Text = temp_Category
                Case 2 : Column3.Text = temp_Status
                Case 3 : Column3.Text = temp_Location
                Case 4 : Column3.Text = temp_used_by
                Case 5 : Column3.Text = temp_serial
                Case 6 : Column3.Text = temp_tag
                Case 7 : Column3.Text = temp_value
                Case 8 : Column3.Text = temp_added
                Case 9 : Column3.Text = temp_acquisition
                Case 10 : Column3.Text = temp_warranty
                Case 11 : Column3.Text = temp_compliance
            End Select

            ' Same code mapping, applied to Column4 through the pass6 setting.
            Select Case Startup_Shutdown.pass6
                Case -1 : Column4.Text = ""
                Case 1 : Column4.Text = temp_Category
                Case 2 : Column4.Text = temp_Status
                Case 3 : Column4.Text = temp_Location
                Case 4 : Column4.Text = temp_used_by
                Case 5 : Column4.Text = temp_serial
                Case 6 : Column4.Text = temp_tag
                Case 7 : Column4.Text = temp_value
                Case 8 : Column4.Text = temp_added
                Case 9 : Column4.Text = temp_acquisition
                Case 10 : Column4.Text = temp_warranty
                Case 11 : Column4.Text = temp_compliance
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Sets the four column captions from the pass3 to pass6 codes, once per report start. A code
    ''' missing from these cases leaves the caption as designed, while its detail column stays
    ''' blank.
    ''' </summary>
    Sub Setup_labels()
        Select Case Startup_Shutdown.pass3
            Case -1 : Column1_label.Text = ""
            Case 1 : Column1_label.Text = "Category"
            Case 2 : Column1_label.Text = "Status"
            Case 3 : Column1_label.Text = "Location"
            Case 4 : Column1_label.Text = "Used By"
            Case 5 : Column1_label.Text = "Serial #"
            Case 6 : Column1_label.Text = "Asset Tag"
            Case 7 : Column1_label.Text = "Value"
            Case 8 : Column1_label.Text = "Added Date"
            Case 9 : Column1_label.Text = "Acquisition Date"
            Case 10 : Column1_label.Text = "Warranty Expiry"
            Case 11 : Column1_label.Text = "Next Compliance"
        End Select


        Select Case Startup_Shutdown.pass4
            Case -1 : Column2_label.Text = ""
            Case 1 : Column2_label.Text = "Category"
            Case 2 : Column2_label.Text = "Status"
            Case 3 : Column2_label.Text = "Location"
            Case 4 : Column2_label.Text = "Used By"
            Case 5 : Column2_label.Text = "Serial #"
            Case 6 : Column2_label.Text = "Asset Tag"
            Case 7 : Column2_label.Text = "Value"
            Case 8 : Column2_label.Text = "Added Date"
            Case 9 : Column2_label.Text = "Acquisition Date"
            Case 10 : Column2_label.Text = "Warranty Expiry"
            Case 11 : Column2_label.Text = "Next Compliance"
        End Select


        Select Case Startup_Shutdown.pass5
            Case -1 : Column3_label.Text = ""
            Case 1 : Column3_label.Text = "Category"
            Case 2 : Column3_label.Text = "Status"
            Case 3 : Column3_label.Text = "Location"
            Case 4 : Column3_label.Text = "Used By"
            Case 5 : Column3_label.Text = "Serial #"
            Case 6 : Column3_label.Text = "Asset Tag"
            Case 7 : Column3_label.Text = "Value"
            Case 8 : Column3_label.Text = "Added Date"
            Case 9 : Column3_label.Text = "Acquisition Date"
            Case 10 : Column3_label.Text = "Warranty Expiry"
            Case 11 : Column3_label.Text = "Next Compliance"
        End Select

        ' The Column4 caption follows pass6, matching the Column4 detail mapping.
        Select Case Startup_Shutdown.pass6
            Case -1 : Column4_label.Text = ""
            Case 1 : Column4_label.Text = "Category"
            Case 2 : Column4_label.Text = "Status"
            Case 3 : Column4_label.Text = "Location"
            Case 4 : Column4_label.Text = "Used By"
            Case 5 : Column4_label.Text = "Serial #"
            Case 6 : Column4_label.Text = "Asset Tag"
            Case 7 : Column4_label.Text = "Value"
            Case 8 : Column4_label.Text = "Added Date"
            Case 9 : Column4_label.Text = "Acquisition Date"
            Case 10 : Column4_label.Text = "Warranty Expiry"
            Case 11 : Column4_label.Text = "Next Compliance"
        End Select
    End Sub
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

End Class
