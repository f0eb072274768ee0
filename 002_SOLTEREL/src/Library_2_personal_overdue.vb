' Lists one person's overdue loans in an ActiveReports section report. ReportStart runs first and
' collects the Dummy_Key of each row for Person_id = pass1 whose due date is before today.
' FetchData then runs once per report record, stepping through those keys and filling the text
' fields for each.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Public Class Library_2_personal_overdue

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format


    End Sub

    ''' <summary>
    ''' Index into F_key; it starts at -1 so the first fetch reads element 0, and it is reset at end
    ''' of data so the report can run again.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Library_personal_overdue_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' With no overdue keys, UBound is -1, so the first fetch ends the report.
        If pos > UBound(f_key) Then
            eArgs.EOF = True
            pos = -1
        Else
            Dim Current_Dt = LRow("dummy_key =" & f_key(pos))
            If Current_Dt.length > 0 Then
                Id.Text = Vrow(current_Dt(0)("asset_id"))
                ISBN.Text = Vrow(current_Dt(0)("ISBN"))
                Dim new_Date As String = Vrow(current_Dt(0)("Loan_date"))
                Dim new_d As Integer = Vrow(current_Dt(0)("loan_days"))
                ' The due date is the loan date plus loan_days.
                Dim original_date = Common_Dates.Date_Short_Time(DateAdd("d", new_d, new_Date))
                due.Text = original_date
                Borrowed.Text = new_Date
                title.Text = Vrow(current_Dt(0)("title"))
            End If
        End If
    End Sub
    Dim Todays_Serial As Integer
    Dim F_key(-1) As Integer
    Private Sub Library_personal_overdue_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Clears keys left from any earlier run.
        ReDim F_key(-1)
        Dim thisDay As Object = Now.Day
        Todays_Serial = DateSerial(Year(Now), Month(Now), thisDay).ToOADate
        Dim new_Date As String
        Dim new_d As Integer
        For Each rw In Dtset_S_V.Tables(0).Select("Person_id=" & pass1)
            new_Date = Mrow(rw, "Loan_date")
            new_d = Mrow(rw, "loan_days")
            Dim original_date = DateAdd("d", new_d, new_Date)
            thisDay = original_date.day
            Dim Borrow_Serial As Integer = DateSerial(Year(original_date), Month(original_date), thisDay).ToOADate
            ' Strictly greater: a loan due today is not overdue until tomorrow.
            If Todays_Serial > Borrow_Serial Then
                ReDim Preserve F_key(UBound(F_key) + 1)
                F_key(UBound(F_key)) = Mrow(rw, "Dummy_Key")
            End If
        Next
    End Sub

End Class
