''' <summary>
''' A dialog that moves the dates stored in several tables into a year the user types, keeping each
''' date's month and day. The same pass repeats for each table and column: OpenSE loads the table,
''' rows 0 to MaxRowSE are read with ViewSE and rewritten with EditSE, and SaveSE stores the changes
''' before the next table is opened. The order of passes matters only in that each save finishes one
''' table before the next is loaded.
''' </summary>
Public Class Upgrade_Dialogue

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim YEAR1 As Integer
        Dim DATE1 As Date
        Dim NEWDATE As Date
        ' Val returns 0 for text that is not a number, so blank or non-numeric input fails the
        ' range check below.
        YEAR1 = Val(New_Year.Text)
        ' 1 to 9999 is the range a Date can hold, so shifting a date into any year outside it
        ' would fail.
        If YEAR1 < 1 Or YEAR1 > 9999 Then
            MsgBox("Enter a year from 1 to 9999.")
            Exit Sub
        End If
        DB_Family_Edit_Single.OpenSE("tbl_roll_date")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("roll_date", A1)
            ' Only year, month and day are kept, so any time of day becomes midnight. A day
            ' missing from the new year, such as 29 February moved to 2019, becomes the month's last day.
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("roll_date", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_finance_date")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("finance_date", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("finance_date", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_weekly_date")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("weekly_date", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("weekly_date", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_roster_date")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("date1", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("date1", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_library_history")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("Loan_Date", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("loan_date", A1, NEWDATE)
        Next
        SaveSE()

        ' The same table is opened a second time so that this pass can shift its return dates,
        ' after the loan dates were saved above.
        DB_Family_Edit_Single.OpenSE("tbl_library_history")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("Loan_Return", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("Loan_Return", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_library_loan")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("Loan_Date", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("Loan_Date", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_Visitation")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("date1", A1)
            NEWDATE = DATE1.AddYears(YEAR1 - DATE1.Year).Date
            EditSE("Date1", A1, NEWDATE)
        Next
        SaveSE()

        DB_Family_Edit_Single.OpenSE("tbl_Visitation_Request")
        For A1 = 0 To MaxRowSE
            DATE1 = ViewSE("Request_Date", A1)
            ' This table keeps the time of day. The day is clamped to the month's length, so 29
            ' February 2020 10:30 moved to 2019 becomes 28 February 2019 10:30.
            NEWDATE = New Date(YEAR1, DATE1.Month, Math.Min(DATE1.Day, Date.DaysInMonth(YEAR1, DATE1.Month)), DATE1.Hour, DATE1.Minute, DATE1.Second)
            EditSE("Request_Date", A1, NEWDATE)
        Next
        SaveSE()
        ' Shown only after every pass has finished; tables saved earlier keep their new dates even
        ' if a later pass stops.
        MsgBox("Done!")



    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Upgrade_Dialogue_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Upgrade_Dialogue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
