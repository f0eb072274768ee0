''' <summary>
''' Weekly record analysis (706): for each item ticked in the monthly analysis dialog (money and attendance,
''' Get_Weekly_Monthy_Filters), over the period it chose (dates, calendar year or financial year, as
''' Weekly_Raw_Data_Report1 works it out) in the project's weekly records (Qry_weekly_output_anlaysis): how
''' many records, their total and average, and the highest and lowest amounts.
''' </summary>
Public Class Weekly_Analysis_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        Dim date_start As String = "", date_finish As String = ""
        If Weekly_Monthly_Sub.Weekly_Monthly_date_Check = True Then
            date_start = Weekly_Monthly_Sub.Weekly_Monthly_date1_from()
            date_finish = Weekly_Monthly_Sub.Weekly_Monthly_date1_to()
            Common_Dates.Correct_Date_Order(date_start, date_finish)
        ElseIf Weekly_Monthly_Sub.Weekly_Monthly_year_Check = True Then
            date_start = "01/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year
            date_finish = If(Roster_Date_Ausy_USA = 1, "31/12/", "12/31/") & Weekly_Monthly_Sub.Weekly_Monthly_year
        ElseIf Weekly_Monthly_Sub.Weekly_Monthly_financial_Check = True Then
            date_start = If(Roster_Date_Ausy_USA = 1, "01/07/", "07/01/") & Weekly_Monthly_Sub.Weekly_Monthly_year - 1
            date_finish = If(Roster_Date_Ausy_USA = 1, "30/06/", "06/30/") & Weekly_Monthly_Sub.Weekly_Monthly_year
        End If
        Report_Name.Text = date_start & " to " & date_finish & " (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title & " project)"
        Common_Dates.Fix_actual_Dates(date_start, date_finish)

        Dim items(20) As Integer, names(20) As String, types(20) As Integer, graphs(20) As Integer, flt As String = ""
        Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(items, names, types, flt, graphs)
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] " &
                                    "WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID() & ") AND " &
                                    "([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Stat_Rows = New List(Of String())
        For i = 0 To 20
            If Len(names(i)) = 0 Then Continue For
            Dim amounts As New List(Of Single)
            For row = 0 To MaxRowSV
                If CInt(ViewSV("group_id", row)) = items(i) Then amounts.Add(CSng(ViewSV("amount", row)))
            Next
            If amounts.Count = 0 Then
                Stat_Rows.Add(New String() {names(i), "no records", ""})
            Else
                Stat_Rows.Add(New String() {names(i), amounts.Count & " records", "", "Total " & amounts.Sum() & "    Average " & Math.Round(amounts.Average(), 2) &
                                            "    Highest " & amounts.Max() & "    Lowest " & amounts.Min()})
            End If
        Next
    End Sub
End Class
