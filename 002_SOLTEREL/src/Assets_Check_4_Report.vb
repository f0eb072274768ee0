' Prints an asset list report: ReportStart loads the asset query and turns non-empty PassB to
' PassE values into column filters, FetchData walks the rows through the shared pos index and
' skips rows that fail a filter or the grid check, and Detail1_Format writes the current row into
' the detail section. pass2 decides, in both the header label and the detail field, whether serial
' numbers or asset tags are shown. FetchData and Detail1_Format both read ViewSV at pos, so they
' must agree on it.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Assets_Check_4_Report
	''' <summary>
	''' Index of the row currently handed to the report; -1 means there is no current row, both
	''' before the first fetch and after the last.
	''' </summary>
	Private pos As Integer = -1
	Private Asset_filter As Integer
	Private Used_By_filter As Integer
	Private Serial_filter As Integer
	Private Tag_filter As Integer
	Private Asset_notes As String

#Region "Report Setup"
	Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '**************************************************** 
        ' Section/report Name(s) on Assets_Check_4_Report.Designer 
        '****************************************************
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        '--- Setup error data table(s) and set modual filter data
        Report_Setup.Setup_Report_Data_Tables()

		' A pass2 of 0 shows serial numbers and any other value shows asset tags; Detail1_Format
		' makes the same choice, so the label matches the values.
		If pass2 = 0 Then
			l_Serial.Text = "Serial #"
		Else
			l_Serial.Text = "Asset Tag"
		End If
		
        '**************************** Modual Filter Create **************************** 
        'Reset filter variables
        Asset_filter = 0
		' These are reset on every start so that a filter from an earlier run does not stay on
		' when its Pass value is now empty.
		Used_By_filter = 0
		Serial_filter = 0
		Tag_filter = 0
		
        'Load filter values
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
		
		'********************************************** set up view build for report
		OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
		
		OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
		
		OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
		
		' With an empty PassA every asset row is loaded; otherwise PassA is inserted as the whole
		' WHERE condition. Rows are ordered by asset either way.
		If Len(PassA) = 0 Then
			OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
		Else
			OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
		End If
		
	End Sub
	
	''' <summary>
	''' Each call delivers at most one row: the loop advances pos until a row passes every check,
	''' then exits and leaves pos on that row for Detail1_Format.
	''' </summary>
	Private Sub PC_Report_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' pos is raised before the bound test, so with a MaxRowSV of 2, rows 0 to 2 can be shown
        ' and the fetch that reaches 3 ends the report.
        Do
            '*********************************** Start of PC report Record loop ***********************************
            'Loading data
            pos = pos + 1

            '******************************************** Assets ***************************************************

            '**************************** Increment through records ****************************	
            If pos > MaxRowSV Then
                'no more records we are done
                eArgs.EOF = True
                ' Going back to -1 lets a later run start again at row 0 and tells Detail1_Format
                ' there is no row.
                pos = -1
                Exit Do
            Else
                eArgs.EOF = False
            End If

            '**************************** Asset Modual Filter **************************** 
            If Asset_filter = -1 Then
                ' A row is kept only if its upper-cased Asset value contains PassB. InStr returns
                ' 0 when it does not, and Continue Do moves on to the next row.
                If InStr(UCase(ViewSV("Asset", pos)), PassB) = 0 Then
                    Continue Do
                End If
            End If

            If Used_By_filter = -1 Then
                If InStr(UCase(ViewSV("Used_by", pos)), PassC) = 0 Then
                    Continue Do
                End If
            End If

            If Serial_filter = -1 Then
                If InStr(UCase(ViewSV("Serial", pos)), PassD) = 0 Then
                    Continue Do
                End If
            End If

            If Tag_filter = -1 Then
                If InStr(UCase(ViewSV("Asset_Tag", pos)), PassE) = 0 Then
                    Continue Do
                End If
            End If

            '********** Asset Check login before passing data to report (must be last)
            If Asset_Pre_Tag_Active = -1 Then
                Dim sFound As Integer = 0
                Dim sSearch As Integer
                sSearch = ViewSV("asset_id", pos)
                ' The row is kept only when some grid row has its first column checked and its
                ' second column equal to this asset_id, so an empty grid skips every row.
                For sC1 = 0 To Datagridview_Global.Rows.Count - 1 STEP 1
                    If Datagridview_Global.Item(0, sC1).Value = True Then
                        If Datagridview_Global.Item(1, sC1).Value = sSearch Then
                            sFound = -1
                            Exit For
                        End If
                    End If
                Next sC1
                'if true continue if false then skip
                If sFound = 0 Then
                    Continue Do
                End If
            End If

            '************************************ End of PC report Record loop ************************************
            Exit Do
        Loop
	End Sub
	
	Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
		'****************************** Page info ********************
        Report_Setup.Report_Page_Number(Page_Number, Me)
	End Sub
	
	Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        '****************************************************
        ' Report Header
        '****************************************************
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
	
	Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
		'************************ Detail lines until end of table.
		If pos = -1 Then
			Exit Sub
		End If
        '********************** Asset Report
        Asset_Found.Text = ""
        f_Serial.Text = ""
		
		Dim a_Total As String
		
		a_Total = Asset_Common.Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))
        '**********************
        Dim work_string As String
		Dim work_string2 As String
		
		work_string = ViewSV("Asset_tag", pos)
		work_string2 = ViewSV("serial", pos)
		
		If pass2 = 0 Then
			f_Serial.Text = work_string2
		Else
			f_Serial.Text = work_string
		End If
		
		Asset_Found.Text = a_Total
	End Sub
#End Region
End Class
