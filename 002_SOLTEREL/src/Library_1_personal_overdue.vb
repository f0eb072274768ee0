' Lists a person's overdue library loans: ReportStart loads their on-loan rows and today's day
' serial, then each FetchData call skips to the next loan already due and fills the detail fields
' from it.
Imports GrapeCity.ActiveReports


Public Class Library_1_personal_overdue
    ''' <summary>
    ''' Row index; starting at -1 makes the first fetch read row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Todays_Serial As Integer

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Library_personal_overdue_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Borrow_date, due_date As String
        Dim Days As Integer
        Dim Due_Days As New Object
        Dim due_Serial As Integer
        Dim dummy_date As DateTime
beginning_of_sub:

        pos += 1

        ' Resetting pos lets the report run again from row 0.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False        'Keep telling the report that we haven't finished yet. 

        Borrow_date = Date_Short_Time(CStr(ViewSV("Loan_date", pos)))
        Days = CInt(ViewSV("loan_days", pos))
        dummy_date = DateAdd("d", Days, Borrow_date)
        Due_Days = dummy_date.Day
        ' Rebuilding from year, month and day drops the time of day.
        due_Serial = CInt(DateSerial(Year(dummy_date), Month(dummy_date), CInt(Due_Days)).ToOADate)

        ' Loans not yet due are skipped; e.g. lent 1 March for 14 days makes it due 15 March, so
        ' it is skipped on 10 March but shown on 15 March.
        If Todays_Serial < due_Serial Then
            GoTo beginning_of_sub
        End If
        due_date = Date_Short_Time(CStr(dummy_date))
        Id.Text = CStr(ViewSV("asset_id", pos))
        ISBN.Text = CStr(ViewSV("ISBN", pos))
        Days = CInt(ViewSV("loan_days", pos))
        due.Text = due_date
        Borrowed.Text = Borrow_date
        title.Text = CStr(ViewSV("title", pos))
        Exit Sub

    End Sub

    Private Sub Library_personal_overdue_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & CStr(library_id) & " AND [Person_id]=" & CStr(pass1) & ";")
        Dim Due_Days As New Object
        Dim Today_Date As DateTime = Now
        Due_Days = Today_Date.Day
        ' Whole-day serial compared with each loan's due serial.
        Todays_Serial = CInt(DateSerial(Year(Now), Month(Now), CInt(Due_Days)).ToOADate)
    End Sub


End Class
