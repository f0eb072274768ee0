''' <summary>
''' Produces an asset compliance report that lists each asset with its serial number or asset tag
''' and its compliance date. ReportStart opens the asset query, optionally narrowed by the PassA
''' condition, and sets filter flags from PassB to PassE. FetchData then steps the shared row index
''' pos through the loaded rows, skipping any row that fails those text filters or the pre-tag grid
''' selection. Detail1_Format reads the row at pos to fill the detail fields, and pos returns to -1
''' at the end of the data.
''' </summary>
Public Class Assets_Compliance_Report

	''' <summary>
	''' Index of the current row in the loaded asset view; -1 means there is no current row, either
	''' before the first row or after the last.
	''' </summary>
	Private pos As Integer = -1
	Private Asset_filter As Integer
	Private Used_By_filter As Integer
	Private Serial_filter As Integer
	Private Tag_filter As Integer
	Private Asset_notes As String
	Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

		Report_Setup.Setup_Report_Data_Tables()

		' Pass2 chooses the identifier column: 0 shows serial numbers and any other value shows
		' asset tags, the same choice Detail1_Format makes for the field.
		If Pass2 = 0 Then l_Serial.Text = "Serial #" Else l_Serial.Text = "Asset Tag"


		Asset_filter = 0
		Used_By_filter = 0
		Serial_filter = 0
		Tag_filter = 0

		' A flag is set only when its search text is non-empty; True stored in an Integer becomes
		' -1, which still compares equal to True in FetchData.
		If Len(PassB) > 0 Then Asset_filter = True
		If Len(PassC) > 0 Then Used_By_filter = True
		If Len(PassD) > 0 Then Serial_filter = True
		If Len(PassE) > 0 Then Tag_filter = True

		DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
		DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
		DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
		' An empty PassA loads every asset; otherwise PassA is placed into the query as its WHERE
		' condition.
		If Len(PassA) = 0 Then
			DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
		Else
			DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
		End If

	End Sub

	Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

		Do While 1 = 1 'this finds a valid row to display
			pos = pos + 1
			' Rows 0 through MaxRowSV are read, so the data ends once pos passes MaxRowSV.
			If pos > MaxRowSV Then 'test for last row in the table
				'there is no more data to read so drop out if the loop
				eArgs.EOF = True
				' Resetting pos lets Detail1_Format see that there is no current row.
				pos = -1
				Exit Do
			Else
				eArgs.EOF = False

				' Each active filter needs the upper-cased column value to contain its search
				' text, and a row that fails any one filter is skipped.
				If Asset_filter = True Then
					If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), PassB) = 0 Then
						GoTo Skip_Record
					End If
				End If
				If Used_By_filter = True Then
					If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), PassC) = 0 Then
						GoTo Skip_Record
					End If
				End If
				If Serial_filter = True Then
					If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), PassD) = 0 Then
						GoTo Skip_Record
					End If
				End If
				If Tag_filter = True Then
					If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), PassE) = 0 Then
						GoTo Skip_Record
					End If
				End If

				' With pre-tagging active, a row is kept only if its asset_id matches column 1 of
				' a grid row whose column 0 is checked.
				If Asset_Pre_Tag_Active = True Then

					Dim temp_test As Integer = 0
					Dim temp1 As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
					For i = 0 To Datagridview_Global.Rows.Count - 1
						If Datagridview_Global(0, i).Value = True Then
							If Datagridview_Global(1, i).Value = temp1 Then
								temp_test = True
								Exit For
							End If
						End If
					Next
					If temp_test = 0 Then GoTo Skip_Record

				End If

				Exit Do

			End If
Skip_Record:
		Loop

	End Sub

	Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

		Report_Setup.Report_Page_Number(Page_Number, Me)

	End Sub

	Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint

		Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

	End Sub

	Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

		If pos = -1 Then Exit Sub

		Asset_Found.Text = ""
		f_Serial.Text = ""
		f_Compliance.Text = ""

		' The displayed name is built from both the quantity and asset columns.
		Dim asset_name As String = Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", pos), DB_Family_View_Single.ViewSV("asset", pos))

		Dim asset_tag As String = DB_Family_View_Single.ViewSV("Asset_tag", pos)
		Dim serial As String = DB_Family_View_Single.ViewSV("serial", pos)
		Dim compliance As String = Date_Short_Time(DB_Family_View_Single.ViewSV("compliance", pos))

		If Pass2 = 0 Then
			f_Serial.Text = serial
		Else
			f_Serial.Text = asset_tag
		End If

		Asset_Found.Text = asset_name
		f_Compliance.Text = compliance


	End Sub
End Class
