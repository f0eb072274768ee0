''' <summary>
''' Feeds an ActiveReports section report one record per key. At report start it collects the
''' Dummy_Key of each row in the first table of Dtset_S_V whose Person_id equals pass1. Each
''' FetchData call then moves pos to the next key and fills the text fields from the first matching
''' row.
''' </summary>
Public Class Library_2_personal_on_loan
    Dim pos As Integer = -1 ' Global paint
    Dim F_key() As Integer

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub
    Private Sub Library_personal_on_loan_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        pos = pos + 1
        ' With no keys UBound is -1, so the first fetch ends the report with no records.
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            ' Resetting pos lets a rerun begin again at index 0.
            pos = -1
            Exit Sub
        End If
        ' I get the rows of the person I want  '
        Dim rows = LRow("dummy_key =" & F_key(pos))
        If rows.length > 0 Then
            Me.Id.Text = Vrow(rows(0)("asset_id"))
            Me.ISBN.Text = Vrow(rows(0)("ISBN"))
            Dim date1 As String = Vrow(rows(0)("Loan_date"))
            Dim loan_days As Integer = Vrow(rows(0)("loan_days"))
            ' The due date is the loan date plus loan_days days, so a 14-day loan is due two weeks
            ' after it was borrowed.
            Dim date2 As String = Date_Short_Time(DateAdd("d", loan_days, date1))
            Me.due.Text = date2
            Me.Borrowed.Text = date1
            Me.title.Text = Vrow(rows(0)("title"))
        End If
    End Sub

    Private Sub Library_personal_on_loan_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Me.F_key = {}
        'Build up the Array of asset on loan  '
        Dim k_pass = Dtset_S_V.Tables(0).Select("Person_id=" & pass1)
        For Each row As DataRow In k_pass
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
        Next row

    End Sub
End Class
