''' <summary>
''' The assets of the library on loan (qry_library_on_loan), with their due date; overdue ones in
''' red, or only those when Only_Overdue is ticked. Return hands the chosen asset back as
''' Library_Manage_BarCode_Return does (loan removed, history closed, status On Shelf or On Hold
''' when someone reserved it). pass10 comes back -1 when something was returned.
''' </summary>
Public Class Library_Manage_Loans
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Manage_Loans_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Library_Manage_Loans_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Loans)
        Load_Loans()
    End Sub

    Sub Load_Loans()
        Loans.Rows.Clear()
        OpenSV("SELECT * FROM [qry_library_on_loan] WHERE [library_id] = " & library_id & ";")
        For i As Integer = 0 To MaxRowSV
            Dim due As Date = CDate(ViewSV("Loan_Date", i)).AddDays(Val(ViewSV("Loan_days", i) & ""))
            If Only_Overdue.Checked And due >= Today Then Continue For
            Dim r As Integer = Loans.Rows.Add(ViewSV("asset_id", i), ViewSV("title", i), ViewSV("name", i) & " " & ViewSV("surname", i),
                                              Date_Short_Time(ViewSV("Loan_Date", i)), Date_Short_Time(due))
            If due < Today Then Loans.Rows(r).DefaultCellStyle.ForeColor = Color.Red
        Next
        btn_Return.Enabled = Loans.Rows.Count > 0
    End Sub

    Private Sub Only_Overdue_CheckedChanged(sender As Object, e As EventArgs) Handles Only_Overdue.CheckedChanged
        Load_Loans()
    End Sub

    Private Sub btn_Return_Click(sender As Object, e As EventArgs) Handles btn_Return.Click
        If Loans.CurrentRow Is Nothing Then Exit Sub
        Dim keyid As Integer = Loans.CurrentRow.Cells(0).Value
        Dim detail As String = Loans.CurrentRow.Cells(1).Value & ""
        If MsgBox("Return '" & detail & "' to the library?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        Try
            Dim person As Integer
            OpenSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & keyid & ";")
            If MaxRowSE = -1 Then Exit Sub
            person = ViewSE("person_id", 0)
            DeleteAllRowsSE()
            SaveSE()
            Dim E_flag As String = "", E_Detail As String = "", E_FAIL As String = "", E_find1 As Integer
            Find_Duplicate_Assets(E_flag, keyid, E_Detail, E_find1, E_FAIL)
            Dim on_hold As Integer = 0
            OpenSV("SELECT * FROM [tbl_library_on_hold] WHERE " & E_flag & ";")
            If MaxRowSV > -1 Then
                pass3 = 0
                pass1 = keyid
                PassA = detail
                Library_On_Hold_Next_Person.ShowDialog()
                If pass3 = -1 Then on_hold = -1
            End If
            OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & keyid & ";")
            If MaxRowSE > -1 Then EditSE("Status", 0, If(on_hold = -1, 3, 1)) : SaveSE()
            OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & keyid & " AND [Person_id] =" & person & " order by history_id Desc;")
            If MaxRowSE > -1 Then EditSE("Loan_return", 0, Date_Short_Time(Now)) : SaveSE()
            If Cloud_Active = -1 Then Create_Cloud_Library("5☺" & keyid & "☺" & on_hold & "☺" & Convert_Date_For_Cloud(Now()))
            pass10 = -1
            Load_Loans()
        Catch ex As Exception
            err("Library Manage Loans Return", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
