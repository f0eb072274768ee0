Imports GrapeCity.ActiveReports

''' <summary>
''' Report 608: the notes attached to the dated records of a finance project (tbl_finance_memo),
''' for the project (pass2, PassB) and dates (Report_lower_Date to Report_Upper_Date) chosen in
''' Pre_Flight_Finance_Records_Notes, one date and its notes a line, oldest first.
''' </summary>
Public Class Finance_Date_Record_Report
    Private notes As New DataTable
    Private pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Finance_Date_Record_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' The options keep the dates as the SQL of the other reports wants them (DB_Date_Format).
        Dim first As Date = Date.ParseExact(Report_lower_Date, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim last As Date = Date.ParseExact(Report_Upper_Date, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        Report_Name.Text = "Notes attached to records - " & PassB & " (" & Date_Short_Time(first) & " - " & Date_Short_Time(last) & ")"
        Dim command As New OleDb.OleDbCommand("SELECT * FROM [tbl_finance_memo] WHERE [Finance_project_id]=? AND [finance_date]>=? AND [finance_date]<=? ORDER BY [finance_date];", adoconnection)
        command.Parameters.AddWithValue("@project", pass2)
        command.Parameters.AddWithValue("@from", first)
        command.Parameters.AddWithValue("@to", last.AddDays(1).AddSeconds(-1))
        notes.Clear()
        Call New OleDb.OleDbDataAdapter(command).Fill(notes)
        pos = -1
    End Sub

    Private Sub Finance_Date_Record_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        Do
            pos += 1
            eArgs.EOF = pos >= notes.Rows.Count
            If eArgs.EOF Then pos = -1 : Exit Sub
        Loop While Len(Trim(Vrow(notes.Rows(pos)("Notes")) & "")) = 0
        Date_Text.Text = Date_Short_Time(Vrow(notes.Rows(pos)("finance_date")))
        Notes_Text.Text = Vrow(notes.Rows(pos)("Notes")) & ""
    End Sub
End Class
