' Shows one person's library record in four grids: current loans, overdue loans, reservations and
' past loan history. Load reads the person id from pass1, then sets fonts, header colours and
' column colours; Shown runs queries filtered by library_id and that id through OpenSV, reads each
' row with ViewSV and fills the grids. Each loan goes to the overdue grid or the loan grid by
' comparing today's date with its loan date plus its loan days. Closing the form disposes it, and
' key presses are passed to the help loader with the form's Tag.
Option Explicit On
Option Strict Off
Option Compare Binary
Public Class Dashboard_Library_Individual_Audit
    ''' <summary>
    ''' Person id copied from pass1 in Load and used by every query here; Load runs before Shown, so
    ''' it is set before any query runs.
    ''' </summary>
    Dim current_id As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The instance is disposed on closing, so each opening of this audit needs a new instance.
    ''' </summary>
    Private Sub Library_Individual_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()

    End Sub
    Private Sub Library_Individual_History_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent; keep that order so the first runs before
    ''' the designer creates the controls and the second after.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Library_Individual_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' pass1 must hold the person's id before the form loads; it is read only here.
        current_id = pass1
        Change_To_Arial_10_Font(Individual_History)
        Change_To_Arial_10_Font(Loan_Grid)
        Change_To_Arial_10_Font(over_due_grid)
        Change_To_Arial_10_Font(Reserved)
        Audit_label.Text = "Audit for " & PassA

        ' Column indexes assume the designer gives Loan_Grid and over_due_grid at least five
        ' columns, Reserved seven and Individual_History six, matching the values added per row
        ' later; column 0 (asset id) is tinted differently from the rest.
        With Loan_Grid
            .EnableHeadersVisualStyles = False 'Enable cell Visual Style Changing
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            .Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            .Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
        End With
        With over_due_grid
            .EnableHeadersVisualStyles = False 'Enable cell Visual Style Changing
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            .Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            .Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
        End With
        With Reserved
            .EnableHeadersVisualStyles = False 'Enable cell Visual Style Changing
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            .Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            .Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(6).DefaultCellStyle.BackColor = Color.LightCyan
        End With
        With Individual_History
            .EnableHeadersVisualStyles = False 'Enable cell Visual Style Changing
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            .Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            .Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
            .Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
        End With

    End Sub

    Private Sub Library_Individual_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            Dim TodayAdd As Object

            ' DateSerial rebuilds today from year, month and day, dropping the time, so ToOADate
            ' gives a whole day number that fits the Integer.
            TodayAdd = Now.Day
            Dim LowDate1 As Integer = DateSerial(Year(Now), Month(Now), CInt(TodayAdd)).ToOADate

            Dim asset_id, ISBN, title As String
            Dim DRow As Integer
            Dim Loan_date, Due_Back As String
            Dim Loan_days As Integer
            Dim HighDate1 As Integer

            ' The loop runs from 0 to MaxRowSV inclusive, treating it as the last row index.
            OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & CStr(library_id) & " AND [Person_id]=" & current_id & ";")
            For DRow = 0 To MaxRowSV 'loop through all records one by one
                asset_id = CStr(ViewSV("asset_id", DRow)) 'get asset_id
                ISBN = CStr(ViewSV("ISBN", DRow)) 'get ISBN 
                Loan_date = Date_Short_Time(CStr(ViewSV("Loan_date", DRow))) 'get Loan_date 
                Loan_days = CInt(ViewSV("loan_days", DRow)) 'get loan days 
                'due back   
                Dim dummy As Date
                ' Loan_date is the formatted string, converted back to a date implicitly (Option
                ' Strict Off); due back is loan date plus loan_days days.
                dummy = DateAdd("d", Loan_days, Loan_date)
                Due_Back = Date_Short_Time(dummy)

                'get title 
                title = CStr(ViewSV("title", DRow)) 'get title 
                ' HighDate1 is the due date as a whole day number, built the same way as LowDate1,
                ' so the comparison is by day only.
                TodayAdd = dummy.Day
                HighDate1 = DateSerial(Year(dummy), Month(dummy), CInt(TodayAdd)).ToOADate
                ' A loan is overdue only when today is past the due day. Example: loaned 1 March
                ' for 7 days gives due 8 March; on 10 March LowDate1 exceeds HighDate1 and the row
                ' goes to over_due_grid, while on 8 March the values are equal and it stays in
                ' Loan_Grid.
                If LowDate1 > HighDate1 Then
                    over_due_grid.Rows.Add(asset_id, ISBN, Loan_date, Due_Back, title)

                Else
                    Loan_Grid.Rows.Add(asset_id, ISBN, Loan_date, Due_Back, title)
                End If
            Next DRow

            OpenSV("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & CStr(library_id) & " AND [Person_id]=" & current_id & ";")
            For DRow = 0 To MaxRowSV 'loop through all records one by one
                asset_id = CStr(ViewSV("asset_id", DRow)) 'get asset_id
                Dim s_status As String
                ISBN = CStr(ViewSV("ISBN", DRow)) 'get ISBN 
                title = CStr(ViewSV("title", DRow)) 'get title 
                ' Each contact column is formatted with Date_Short_Time; an empty result means
                ' nothing was recorded and the grid shows "No" instead.
                Dim email As String = Date_Short_Time(CStr(ViewSV("email_sent", DRow)))
                Dim sms As String = Date_Short_Time(CStr(ViewSV("sms_sent", DRow)))
                Dim phone As String = Date_Short_Time(CStr(ViewSV("phone_call", DRow)))
                Dim email_sent As String
                Dim sms_sent As String
                Dim phone_made As String
                If Len(email) > 0 Then
                    email_sent = email
                Else : email_sent = "No"
                End If
                If Len(sms) > 0 Then
                    sms_sent = sms
                Else : sms_sent = "No"
                End If
                If Len(phone) > 0 Then
                    phone_made = phone
                Else : phone_made = "No"
                End If
                s_status = ""
                ' Status codes 1 to 6 map to labels; any other value leaves the status cell empty.
                Select Case ViewSV("status", DRow)
                    Case 1
                        s_status = "On Shelf"
                    Case 2
                        s_status = "On Loan"
                    Case 3
                        s_status = "On Hold"
                    Case 4
                        s_status = "In Repair"
                    Case 5
                        s_status = "Lost"
                    Case 6
                        s_status = "Archived"

                End Select
                ' Value order must match the Reserved column order: asset, ISBN, status, email,
                ' sms, phone, title.
                Reserved.Rows.Add(asset_id, ISBN, s_status, email_sent, sms_sent, phone_made, title)
            Next DRow

            load_History()

            'clear the selection of all grid on  form open 
            Individual_History.CurrentCell = Nothing
            ' Clearing CurrentCell stops the grids opening with their first cell selected.
            Loan_Grid.CurrentCell = Nothing
            over_due_grid.CurrentCell = Nothing
            Reserved.CurrentCell = Nothing
            ' Empty grids get grey header text; EnableHeadersVisualStyles must be False for the
            ' header style colour to show.
            If Individual_History.Rows.Count = 0 Then
                Individual_History.EnableHeadersVisualStyles = False 'Enable cell Visual Style
                Individual_History.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Individual_History.ClearSelection()
            End If
            If Loan_Grid.Rows.Count = 0 Then
                Loan_Grid.EnableHeadersVisualStyles = False
                Loan_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Loan_Grid.ClearSelection()
            End If
            If over_due_grid.Rows.Count = 0 Then
                over_due_grid.EnableHeadersVisualStyles = False
                over_due_grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                over_due_grid.ClearSelection()
            End If
            If Reserved.Rows.Count = 0 Then
                Reserved.EnableHeadersVisualStyles = False
                Reserved.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Reserved.ClearSelection()
            End If
        Catch ex As Exception
            Dim FunctionName As String = ""
            ' Any failure in the queries or row filling ends here; rows already added before the
            ' failure stay in the grids.
            Call err("Library Individual Audit Load", ex, FunctionName, 0)
        End Try

    End Sub
    Private Sub btn_remove_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Fills the history grid from the asset history query for this library and person; it clears
    ''' the grid first, so calling it again reloads instead of appending duplicates.
    ''' </summary>
    Sub load_History()

        'History grid
        Dim asset_id As Integer
        Dim ISBN, Title As String
        Dim loan_date, due_date As String
        Dim period As String
        Dim id As Integer
        Dim DRow As Integer

        Individual_History.Rows.Clear()
        OpenSV("SELECT * FROM [qry_library_asset_history] where [library_id] = " & CStr(library_id) & " AND [person_id]=" & current_id & ";")
        For DRow = 0 To MaxRowSV 'loop through all records one by one
            asset_id = CInt(ViewSV("asset_id", DRow)) 'get asset_id
            ISBN = CStr(ViewSV("ISBN", DRow)) 'get ISBN  
            loan_date = Date_Short_Time(CStr(ViewSV("Loan_date", DRow))) 'get Loan_date 
            due_date = Date_Short_Time(CStr(ViewSV("Loan_return", DRow))) 'get return date
            Title = CStr(ViewSV("Title", DRow)) 'get title
            ' A period is computed only when both the loan date and return date format to
            ' non-empty text; otherwise the cell is left blank.
            If Len(loan_date) > 0 And Len(due_date) > 0 Then

                ' The period uses the raw field values rather than the formatted strings.
                Dim date1 As Date = CDate(ViewSV("Loan_date", DRow))
                Dim date2 As Date = CDate(ViewSV("Loan_return", DRow))

                ' One day is added so both ends count. Example: loaned 1 March, returned 3 March
                ' gives DateDiff 2, shown as 3.
                period = CStr(DateDiff(DateInterval.Day, date1, date2) + 1)
            Else
                period = ""
            End If
            ' dummy_key is stored in the last column as the row's id.
            id = CInt(ViewSV("dummy_key", DRow))
            Individual_History.Rows.Add(asset_id, ISBN, loan_date, due_date, period, Title, id)

        Next DRow

    End Sub
    Private Sub Individual_History_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Individual_History.CellContentClick

    End Sub
    Private Sub Reserved_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Reserved.CellContentClick

    End Sub
End Class
