''' <summary>
''' Shows one person's finance entries for one project within a date range, plus a record count,
''' total, average, lowest and highest value. Load sets the title and date labels from the shared
''' PassA, PassB and PassC values and styles the grid. Shown then queries by pass1, pass2 and the
''' dates, adding each row to the grid and updating the statistics in the same loop. When no rows
''' come back, the grid is switched against dummy_grid and the summary labels are disabled. Errors
''' in Shown go to err, and the busy cursor is released afterwards.
''' </summary>
Public Class Dashboard_Finance_Analysis

    ''' <summary>
    ''' The scaling calls bracket InitializeComponent, one before the controls are created and one
    ''' after; keep that order.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Dashboard_Finance_Analysis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Dispose()

    End Sub

    Private Sub Dashboard_Finance_Analysis_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Every key press is passed on with the form's Tag text as the help key.
        Help_Setup.LoadHelpKey(e, CStr(Tag))

    End Sub

    Private Sub Dashboard_Finance_Analysis_Load(sender As Object, e As EventArgs) Handles Me.Load

        Analysis_Name.Text = "Analysis for " & PassC
        Date_Label.Text = PassA & " " & PassB

        ' The date and amount columns are tinted, and header visual styles are turned off so the
        ' custom header colour shows.
        Person_records.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Person_records.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan

        Person_records.EnableHeadersVisualStyles = False
        Person_records.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
        Change_To_Arial_10_Font(Person_records)

    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click

        Close()

    End Sub

    Private Sub Dashboard_Finance_Analysis_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    Private Sub Dashboard_Finance_Analysis_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            CursorBusy()

            Dim highestA As Decimal = -9999
            Dim lowestA As Decimal = 100000000
            Dim candidatesA As Integer = 0
            Dim candidate_valueC As Decimal = 0
            Dim AVERAGE As Decimal = 0
            Dim ind_value As Decimal
            Dim i As Integer

            ' Fix_actual_Dates runs on PassA and PassB before they are placed between # delimiters
            ' in the query.
            Fix_actual_Dates(PassA, PassB)
            OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE [finance_project_id]=" & pass2 & " AND [Person_id]=" & pass1 & " AND ([finance_date]>= #" & PassA & "# AND [finance_date]<=  #" & PassB & "#);")

            ' MaxRowSV is -1 when nothing matched, so the loop below runs zero times.
            If MaxRowSV = -1 Then
                highestA = 0
                lowestA = 0
            End If

            For i = 0 To MaxRowSV

                ind_value = ViewSV("Data", i)

                Dim n As Integer = Person_records.Rows.Add

                Person_records.Rows(n).Cells(0).Value = Date_Short_Time(ViewSV("finance_date", i))
                Person_records.Rows(n).Cells(1).Value = FormatCurrency(Val(ViewSV("data", i)), -1, TriState.UseDefault, TriState.True, TriState.True)

                ' Only positive values can become the lowest, while any value can become the
                ' highest.
                If (ind_value > 0) Then
                    If ind_value < lowestA Then
                        lowestA = ind_value
                    End If
                End If

                If ind_value > highestA Then
                    highestA = ind_value
                End If

                candidate_valueC = candidate_valueC + ind_value
                candidatesA = candidatesA + 1

            Next i

            ' Sentinels left unchanged mean no qualifying value was seen, so 0 is shown instead.
            If lowestA = 100000000 Then
                lowestA = 0
            End If

            If highestA = -9999 Then
                highestA = 0
            End If

            ' The average is set only when the total is positive. For example, 50, 0 and 20 give a
            ' total of 70, a count of 3, an average of about 23.33, a lowest of 20 and a highest
            ' of 50.
            If candidatesA > 0 Then
                If candidate_valueC > 0 Then
                    AVERAGE = (candidate_valueC / candidatesA)
                End If
            End If

            Records_Total.Text = CStr(candidatesA)

            Total_received.Text = FormatCurrency(candidate_valueC, -1, TriState.UseDefault, TriState.True, TriState.True)
            Average_received.Text = FormatCurrency(AVERAGE, -1, TriState.UseDefault, TriState.True, TriState.True)

            lowest.Text = FormatCurrency(lowestA, -1, TriState.UseDefault, TriState.True, TriState.True)
            Highest.Text = FormatCurrency(highestA, -1, TriState.UseDefault, TriState.True, TriState.True)

            If Person_records.Rows.Count = 0 Then
                Turn_Grid_On_Off(0, Person_records, dummy_grid)
                Label28.Enabled = False
                Label29.Enabled = False
                Label30.Enabled = False
                Label31.Enabled = False
                Label1.Enabled = False 'Records Total:
                Total_received.Enabled = False
                Average_received.Enabled = False
                lowest.Enabled = False
                Highest.Enabled = False
                Records_Total.Enabled = False
            End If

            Try
                ' On an empty grid, CurrentRow can be Nothing. The inner Try swallows that
                ' exception so it never reaches the outer handler.
                If Person_records.CurrentRow.Index > -1 Then
                    Person_records.Rows(Person_records.CurrentRow.Index).Selected = False
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception

            Dim historystore As String = ""

            err("Dashboard Analysing Finance Shown", ex, historystore, 0)

        End Try

        ' This sits outside the Try, so the cursor is freed whether or not an error occurred.
        CursorFree()

    End Sub

End Class

' pass1 = Person_ID
' pass2 = finance_project_id
' PassA = Forum Start Date
' PassB = Forum End Date
' PassC = Title of Forum
