''' <summary>
''' Loans several assets by bar code, as Library_Manage_BarCode_Return returns them: a person card
''' (id then "P" or "$") chooses the borrower, then each asset code (id then "X") is loaned to them
''' for the asset's loan days, else the library's borrowing period: a loan row, a history row
''' (id from get_unique_id 58), the asset's borrowed count up one, status On Loan, their reserve cleared. pass4 comes back -1 when
''' something was loaned.
''' </summary>
Public Class Library_Manage_BarCode_Loan
    Dim person_id As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Manage_BarCode_Loan_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        bar_entry.Focus()
    End Sub

    Private Sub Library_Manage_BarCode_Loan_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Show_Result(label As Label, text As String, failed As Boolean)
        label.Text = text
        label.BackColor = If(failed, Color.Red, DefaultBackColor)
        label.ForeColor = If(failed, Color.White, DefaultForeColor)
        If failed Then play_Barcode_error_sound()
    End Sub

    Private Sub bar_entry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles bar_entry.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then
            If Char.IsDigit(e.KeyChar) Or "XP$".Contains(Char.ToUpper(e.KeyChar)) Then Bar_Code.Text &= Char.ToUpper(e.KeyChar)
            Exit Sub
        End If
        e.Handled = True
        Dim code As String = Bar_Code.Text
        Bar_Code.Text = ""
        bar_entry.Text = ""
        Dim mark As Integer = code.IndexOfAny({"X"c, "P"c, "$"c})
        If mark < 1 OrElse Val(code.Substring(0, mark)) > Integer.MaxValue Then
            Show_Result(last_asset, "Not a Pastoral Care Bar code", True)
            Exit Sub
        End If
        Dim id As Integer = Val(code.Substring(0, mark))
        Try
            If code(mark) <> "X"c Then
                OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [Person_ID]=" & id & ";")
                If MaxRowSV = -1 Then Show_Result(last_person, "Person doesn't exist within the Database", True) : Exit Sub
                person_id = id
                Show_Result(last_person, ViewSV("Name", 0) & " " & ViewSV("Surname", 0), False)
            ElseIf person_id = 0 Then
                Show_Result(last_asset, "Scan the borrower's card first", True)
            Else
                Loan_Asset(id)
            End If
        Catch ex As Exception
            err("Library Bar code loan", ex, "", 0)
        End Try
    End Sub

    Private Sub Loan_Asset(asset_id As Integer)
        OpenSV("SELECT * FROM [tbl_library_asset] WHERE [asset_id]=" & asset_id & ";")
        If MaxRowSV = -1 OrElse ViewSV("library_id", 0) <> library_id Then Show_Result(last_asset, "Asset Id doesn't belong to this library", True) : Exit Sub
        Dim title As String = ViewSV("title", 0)
        Dim days As Integer = Val(ViewSV("loan_days", 0) & "")
        OpenSV("SELECT * FROM [qry_library_loan_check] WHERE [asset_id] =" & asset_id & ";")
        If MaxRowSV > -1 Then Show_Result(last_asset, "'" & title & "' is already on loan", True) : Exit Sub
        If days < 1 Then
            OpenSV("SELECT * FROM [tbl_library_name] WHERE [library_ID]=" & library_id & ";")
            If MaxRowSV > -1 Then days = Val(ViewSV("borrowing_period", 0) & "")
        End If
        OpenSE("SELECT * FROM [tbl_library_loan] ;")
        AddRowSE()
        RowDataSE("Loan_date", Date_Short_Time(Now))
        RowDataSE("loan_days", days)
        RowDataSE("person_id", person_id)
        RowDataSE("asset_id", asset_id)
        UpdateRowSE()
        SaveSE()
        Dim history_id As Integer
        If get_unique_id(history_id, 58) = -1 Then
            OpenSE("SELECT * FROM [Tbl_Library_history] ;")
            AddRowSE()
            RowDataSE("person_id", person_id)
            RowDataSE("asset_id", asset_id)
            RowDataSE("history_id", history_id)
            RowDataSE("Loan_date", Date_Short_Time(Now))
            UpdateRowSE()
            SaveSE()
        End If
        If Cloud_Active = -1 Then Create_Cloud_Library("3☺" & person_id & "☺" & asset_id & "☺" & days & "☺" & Convert_Date_For_Cloud(Now) & "☺" & history_id & "☺0")
        OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_id & " AND [person_id]=" & person_id & ";")
        DeleteAllRowsSE()
        SaveSE()
        OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & asset_id & ";")
        If MaxRowSE > -1 Then EditSE("borrowed_amount", 0, ViewSE("borrowed_amount", 0) + 1) : EditSE("Status", 0, 2) : SaveSE()
        Show_Result(last_asset, title & " - due " & Date_Short_Time(Today.AddDays(days)), False)
        pass4 = -1
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
