''' <summary>
''' Notes attached to the weekly records (708): each dated note of the weekly project, in date order, from the
''' memo query that Common_Edit_Notes lists a project's notes with (qry_weekly_memo for the project in pass3,
''' as the weekly screen hands it to Common_Edit_Notes).
''' </summary>
Public Class Weekly_Date_Record_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_weekly_memo] WHERE Weekly_project_id =" & pass3 & ";")
        Dim notes As New List(Of String())
        Dim has_notes As Boolean = Dtset_S_V.Tables("QRY_1").Columns.Contains("Notes")
        For row = 0 To MaxRowSV
            notes.Add(New String() {Common_Dates.Date_Short_Time(CStr(ViewSV("weekly_date", row))), "", "", If(has_notes, CStr(ViewSV("Notes", row)), "")})
        Next
        Stat_Rows = notes.OrderBy(Function(n) If(IsDate(n(0)), CDate(n(0)), Date.MinValue)).ToList()
    End Sub
End Class
