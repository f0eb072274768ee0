' Lists one person's loan records. ReportStart collects the Dummy_Key of each table-0 row whose
' Person_id equals pass1. FetchData then steps a cursor through those keys, looks up each loan row
' and fills the report fields, so ReportStart must run first.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Library_2_personal_history
    ''' <summary>
    ''' Starts at -1 so the first fetch's increment lands on index 0.
    ''' </summary>
    Private pos As Integer = -1
    Dim start_date As Date
    Dim end_date As Date
    Dim F_key() As Integer
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Library_personal_history_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        pos += 1
        ' Past the last key the report ends and pos resets to -1, so a rerun starts over; with no
        ' keys this happens on the first fetch.
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        Dim qq = DataRow_Retrieve_Data.LRow3("dummy_key =" & F_key(pos))
        If qq.length > 0 Then
            Id.Text = DB_Common.Vrow(qq(0).Item("asset_id"))
            ISBN.Text = DB_Common.Vrow(qq(0).Item("ISBN"))
            title.Text = DB_Common.Vrow(qq(0).Item("title"))
            Borrowed.Text = Common_Dates.Date_Short_Time(DB_Common.Vrow(qq(0).Item("Loan_date")))
            returned.Text = Common_Dates.Date_Short_Time(DB_Common.Vrow(qq(0).Item("Loan_return")))
            If Len(Borrowed.Text) > 0 And Len(returned.Text) > 0 Then
                start_date = DB_Common.Vrow(qq(0).Item("Loan_date"))
                end_date = DB_Common.Vrow(qq(0).Item("Loan_return"))
                ' Inclusive day count: borrowed on the 1st and returned on the 3rd gives 2 + 1 =
                ' 3.
                Period.Text = DateDiff(DateInterval.Day, start_date, end_date) + 1
            Else
                Period.Text = ""
            End If
        End If
    End Sub

    Private Sub Library_personal_history_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' An empty array has UBound -1, so each Preserve below grows it by exactly one slot.
        ReDim F_key(-1)
        Dim pp = Dtset_S_V3.Tables(0).Select("Person_id=" & pass1)
        For Each RowD In pp
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(RowD, "Dummy_Key")
        Next

    End Sub
End Class
