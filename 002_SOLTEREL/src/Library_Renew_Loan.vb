''' <summary>
''' Shows the current loan of one asset to one person and lets the user renew it with a new start
''' date and length. On load, the caller's pass1 and pass2 become the asset and person ids, and
''' PassA and PassB fill the asset and borrower labels. The form then reads the loan from
''' Tbl_Library_loan and lists hold entries for the asset's duplicates. On renew, if the date or
''' days differ from the values remembered at load, it rewrites the loan row, closes the latest
''' history row and adds a new one. It may also send a cloud message, then returns results through
''' pass1 and PassA to PassC.
''' </summary>
Public Class Library_Renew_Loan
    ''' <summary>
    ''' These two fields keep the loan date and days read at load so Renew can tell whether the user
    ''' changed anything.
    ''' </summary>
    Dim memory_loan_date As String
    Dim memory_loan_days As Integer
    Dim Id_Asset As Integer
    Dim pr_id As Integer

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Renew.Click
        ' Val gives 0 for blank or non-numeric text, so an empty box is rejected along with zero.
        If Val(loan_days.Text) < 1 Then
            MsgBox("Please enter a loan period in days greater than zero", MsgBoxStyle.Information, Pc)
            loan_days.Focus()
            Exit Sub
        End If


        ' change_to_loan starts at 0 and becomes -1 if either the short-date form of the start
        ' date or the day count differs; with no change the database is left alone.
        Dim change_to_loan As Integer
        If Date_Short_Time(memory_loan_date) <> Date_Short_Time(Loan_date_to_Borrow.Value) Then
            change_to_loan = -1
        End If

        If memory_loan_days <> Val(loan_days.Text) Then
            change_to_loan = -1
        End If


        If change_to_loan = -1 Then
            OpenSE("SELECT * FROM [Tbl_Library_loan] where ([asset_id] =" & Id_Asset & " And [person_id]=" & pr_id & ");")

            If MaxRowSE > -1 Then
                EditSE("Loan_date", 0, Date_Short_Time(Loan_date_to_Borrow.Value))
                EditSE("loan_days", 0, Val(loan_days.Text))
                SaveSE()
            End If


            ' Sorting by history_id descending puts the newest history row at index 0, so only
            ' that row gets the new start date as its return date.
            OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & Id_Asset & " AND [Person_id] =" & pr_id & " order by history_id Desc;")
            If MaxRowSE > -1 Then
                EditSE("Loan_return", 0, Date_Short_Time(Loan_date_to_Borrow.Value))
                SaveSE()
            End If

            Dim history_primary As Integer

            OpenSE("SELECT * FROM [Tbl_Library_history] ;")
            ' A new history row is added only when get_unique_id returns -1, using the id it
            ' placed in history_primary.
            If get_unique_id(history_primary, 58) = -1 Then
                AddRowSE()
                RowDataSE("person_id", pr_id)
                RowDataSE("asset_id", Id_Asset)
                RowDataSE("history_id", history_primary)
                RowDataSE("Loan_date", Date_Short_Time(Loan_date_to_Borrow.Value))
                UpdateRowSE()
                SaveSE()
            End If


            If Cloud_Active = -1 Then
                Dim availability As Integer = 0

                ' The Dummy_Key of the row just added is sent in the cloud message; availability
                ' stays 0 if that row is not found.
                OpenSV("SELECT * FROM [Tbl_Library_history] where [history_id] = " & history_primary & ";")
                If MaxRowSV > -1 Then
                    availability = ViewSV("Dummy_Key", 0)
                End If

                Dim change_cloud_date As String = Convert_Date_For_Cloud(Loan_date_to_Borrow.Value)

                Create_Cloud_Library("6☺" & Id_Asset & "☺" & pr_id & "☺" & change_cloud_date & "☺" & Val(loan_days.Text) & "☺" & availability)
            End If

            PassA = Date_Short_Time(Loan_date_to_Borrow.Value)
            PassB = Trim(loan_days.Text)
            ' PassC is the new due date: a 14-day loan gives a date two weeks after the start.
            PassC = Date_Short_Time(DateAdd("d", Val(PassB), PassA))
        End If

        ' pass1 = 0 tells the caller Renew was pressed, even when nothing changed; Cancel sets -1
        ' instead.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Library_Renew_Loan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Renew_Loan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_To_Arial_10_Font(Reserved)

        ' pass1 and pass2 must hold the asset and person ids before the form loads.
        Id_Asset = pass1
        pr_id = pass2


        Asset_id.Text = Id_Asset
        asset.Text = PassA
        borrower.Text = PassB

        Dim loan_date As String
        Dim generate_loan_limit As Integer
        OpenSV("SELECT * FROM [Tbl_Library_loan] where ([asset_id] =" & Id_Asset & " And [person_id]=" & pr_id & ");")
        If MaxRowSV > -1 Then
            loan_date = ViewSV("Loan_date", 0)
            generate_loan_limit = ViewSV("loan_days", 0)
            Dim due_date As Date
            ' The due date is the stored loan date plus loan_days, so a 10-day loan is due ten
            ' days after borrowing.
            due_date = DateAdd("d", generate_loan_limit, loan_date)

            Date_Borrowed.Text = loan_date
            Borrowed_Period.Text = generate_loan_limit
            Due_Back.Text = Date_Short_Time(due_date)

            Loan_date_to_Borrow.Value = CDate(loan_date)
            ' The remembered values are set only when a loan row exists; otherwise they keep their
            ' defaults.
            memory_loan_date = loan_date
            memory_loan_days = generate_loan_limit
            loan_days.Text = generate_loan_limit

        End If

        Dim dup_cat As String = ""
        Dim dup_subcat As String = ""
        Dim dup_title As String = ""

        ' dup_cat comes back as the condition used in the WHERE clause of the hold query below.
        Call Find_Duplicate_Assets(dup_cat, Id_Asset, dup_subcat, 0, dup_title)

        OpenSV("SELECT * FROM [qry_library_on_hold_load] WHERE " & dup_cat & ";")
        Dim reserved_date As String
        Dim email_sent As String
        Dim sms_sent As String
        Dim phoned As String
        Dim person_name As String



        ' When the query returns no rows, MaxRowSV is -1 and the loop body never runs.
        For I As Integer = 0 To MaxRowSV
            reserved_date = Date_short_AND_Time(ViewSV("on_hold_date", I))
            email_sent = Date_Short_Time(ViewSV("email_sent", I))
            sms_sent = Date_Short_Time(ViewSV("sms_sent", I))
            phoned = Date_Short_Time(ViewSV("phone_call", I))

            Dim length As Integer
            length = Len(email_sent)
            ' An empty formatted date means no contact was recorded, so the grid shows "No".
            If length = 0 Then
                email_sent = "No"
            End If

            length = Len(sms_sent)
            If length = 0 Then
                sms_sent = "No"
            End If
            length = Len(phoned)
            If length = 0 Then
                phoned = "No"
            End If
            person_name = ViewSV("name", I) & " " & ViewSV("surname", I)

            Reserved.Rows.Add(reserved_date, email_sent, sms_sent, phoned, person_name)

        Next
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub


    Private Sub loan_days_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles loan_days.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub loan_days_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loan_days.TextChanged

    End Sub

End Class
