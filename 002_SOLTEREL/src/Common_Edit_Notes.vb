''' <summary>
''' Edits a single free-text note tied to one date, for one of four memo kinds chosen by
''' Startup_Shutdown.pass1 (1 finance, 2 weekly, 3 roll, 4 roster). On load it makes sure a memo row
''' exists for the date id in pass2, fills memo_Dates with every date of the project in pass3 and
''' selects the entry for pass2. Open_file_Note reads the selected date's note into Text1, and
''' save_file writes it back. Saving happens when the user switches dates or closes the form, and
''' can also push the note to the cloud. The fields change, loaded, Current_memo_date and
''' Current_Date_For_Cloud carry state between these handlers, so Open_file_Note must run before any
''' save.
''' </summary>
Public Class Common_Edit_Notes
    ''' <summary>
    ''' change is -1 once Text1 has been edited since the last open, and loaded stays 0 until the
    ''' form has been shown; Current_memo_date holds the date id that save_file writes to.
    ''' </summary>
    Private cancel, loaded, Current_memo_date, change As Integer
    ''' <summary>
    ''' Holds the display text of the selected list entry, which save_file turns into the date used
    ''' for the cloud copy.
    ''' </summary>
    Private Current_Date_For_Cloud As String

    ''' <summary>
    ''' Saves when the text was edited, or when it is blank, so that a blank note has its row
    ''' removed. The form is then disposed.
    ''' </summary>
    Private Sub Finance_Edit_Notes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If change = -1 Or Len(Trim(Text1.Text)) = 0 Then save_file()
        Dispose()
    End Sub

    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Finance_Edit_Notes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim t As String
            t = ""

            ' Each memo kind keeps its own table and date-id column, so the query is chosen by
            ' pass1; with any other value t stays empty.
            If Startup_Shutdown.pass1 = 1 Then t = "SELECT * FROM [tbl_finance_memo] WHERE [finance_date_id]=" & Startup_Shutdown.pass2 & ";"
            If Startup_Shutdown.pass1 = 2 Then t = "SELECT * FROM [tbl_weekly_memo] WHERE [weekly_date_id]=" & Startup_Shutdown.pass2 & ";"
            If Startup_Shutdown.pass1 = 3 Then t = "SELECT * FROM [tbl_roll_memo] WHERE [roll_date_id]=" & Startup_Shutdown.pass2 & ";"
            If Startup_Shutdown.pass1 = 4 Then t = "SELECT * FROM [tbl_roster_memo] WHERE [date_id]=" & Startup_Shutdown.pass2 & ";"
            DB_Family_Edit_Single.OpenSE(t)
            ' A MaxRowSE of -1 means no memo row exists for this date, so an empty row holding
            ' only the date id is added and saved before the list is built.
            If Startup_Shutdown.MaxRowSE = -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.AddRowSE()
                If Startup_Shutdown.pass1 = 1 Then DB_Family_Edit_Single.RowDataSE("finance_date_id", Startup_Shutdown.pass2)
                If Startup_Shutdown.pass1 = 2 Then DB_Family_Edit_Single.RowDataSE("weekly_date_id", Startup_Shutdown.pass2)
                If Startup_Shutdown.pass1 = 3 Then DB_Family_Edit_Single.RowDataSE("roll_date_id", Startup_Shutdown.pass2)
                If Startup_Shutdown.pass1 = 4 Then DB_Family_Edit_Single.RowDataSE("date_id", Startup_Shutdown.pass2)
                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single.SaveSE()
                Current_memo_date = Startup_Shutdown.pass2
            End If

            ' Only the branch matching pass1 runs; it sets the caption and lists every date of the
            ' project pass3 with its date id as the item data.
            If Startup_Shutdown.pass1 = 1 Then
                Text = "Finance Notes"
                t = "SELECT * FROM [qry_finance_memo] WHERE Finance_project_id =" & Startup_Shutdown.pass3 & ";"
                DB_Family_View_Single.OpenSV(t)
                ' MaxRowSV is the last row index, so a result with no rows gives 0 To -1 and adds
                ' nothing.
                For i = 0 To Startup_Shutdown.MaxRowSV
                    ListBuild(memo_Dates, DB_Family_View_Single.ViewSV("finance_date", i), DB_Family_View_Single.ViewSV("finance_date_id", i))
                Next
            End If
            If Startup_Shutdown.pass1 = 2 Then
                Text = "Weekly Notes"
                t = "SELECT * FROM [qry_weekly_memo] WHERE Weekly_project_id =" & Startup_Shutdown.pass3 & ";"
                DB_Family_View_Single.OpenSV(t)
                For i = 0 To Startup_Shutdown.MaxRowSV
                    ListBuild(memo_Dates, DB_Family_View_Single.ViewSV("weekly_date", i), DB_Family_View_Single.ViewSV("weekly_date_id", i))
                Next
            End If
            If Startup_Shutdown.pass1 = 3 Then
                Text = "Roll Notes"
                t = "SELECT * FROM [qry_roll_memo] WHERE Roll_project_id =" & Startup_Shutdown.pass3 & ";"
                DB_Family_View_Single.OpenSV(t)
                For i = 0 To Startup_Shutdown.MaxRowSV
                    ListBuild(memo_Dates, DB_Family_View_Single.ViewSV("roll_date", i), DB_Family_View_Single.ViewSV("roll_date_id", i))
                Next
            End If
            If Startup_Shutdown.pass1 = 4 Then
                Text = "Roster Notes"
                t = "SELECT * FROM [qry_roster_memo] WHERE Roster_project_id =" & Startup_Shutdown.pass3 & ";"
                DB_Family_View_Single.OpenSV(t)
                For i = 0 To Startup_Shutdown.MaxRowSV
                    ListBuild(memo_Dates, DB_Family_View_Single.ViewSV("date1", i), DB_Family_View_Single.ViewSV("date_id", i))
                Next
            End If

            ' Selects the entry whose item data equals pass2; the SelectedIndexChanged this raises
            ' is ignored because loaded is still 0.
            For i = 0 To memo_Dates.Items.Count - 1
                If ListItemD(memo_Dates, i) = Startup_Shutdown.pass2 Then
                    memo_Dates.SelectedIndex = i
                    Current_Date_For_Cloud = ListDesc(memo_Dates, memo_Dates.SelectedIndex)
                    Exit For
                End If
            Next i
            Current_memo_date = Startup_Shutdown.pass2

            ' Loads the note for whichever entry ended up selected.
            Open_file_Note()

        Catch ex As Exception
            Dim str As String = ""
            err("Date Notes Load", ex, str, 0)
        End Try
    End Sub

    Sub Open_file_Note()
        Try

            Dim t As String

            t = ""
            ' Reads the id and text from the current selection, so the list must already be built
            ' and have an entry selected.
            Current_memo_date = ListItemD(memo_Dates, memo_Dates.SelectedIndex)
            Current_Date_For_Cloud = ListDesc(memo_Dates, memo_Dates.SelectedIndex)

            If Startup_Shutdown.pass1 = 1 Then t = "SELECT * FROM [tbl_finance_memo] WHERE [finance_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 2 Then t = "SELECT * FROM [tbl_weekly_memo] WHERE [weekly_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 3 Then t = "SELECT * FROM [tbl_roll_memo] WHERE [roll_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 4 Then t = "SELECT * FROM [tbl_roster_memo] WHERE [date_id]=" & Current_memo_date & ";"
            DB_Family_View_Single.OpenSV(t)
            ' With no row found the editor is cleared rather than left with the previous date's
            ' note.
            If Startup_Shutdown.MaxRowSV > -1 Then
                Text1.Text = DB_Family_View_Single.ViewSV("Notes", 0)
            Else
                Text1.Text = ""
            End If
            ' Assigning Text1.Text above raises TextChanged, which sets change to -1; resetting it
            ' here keeps a freshly loaded note from counting as an edit.
            change = 0
        Catch ex As Exception
            Dim str As String = ""
            err("Date Notes Open", ex, str, 0)
        End Try
    End Sub

    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click
        Try
            ' Prints the current text as shown, not the stored copy, using Times New Roman at size
            ' 12.
            Dim tp As New TextPrint(Text1.Text)
            tp.Font = New System.Drawing.Font("Times New Roman", 12)
            tp.Print()
        Catch ex As Exception
            MsgBox("An error occurred trying to print this document", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Common_Edit_Notes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' From here on, a date selected in the list triggers save and reload; the caret goes to
        ' the start of the note.
        loaded = -1
        Text1.SelectionStart = 0
        Text1.Focus()
    End Sub

    Private Sub memo_Dates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles memo_Dates.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        ' The save goes to Current_memo_date, which still holds the date being left, so the old
        ' note is stored before Open_file_Note moves on to the new one.
        If change = -1 Or Len(Trim(Text1.Text)) = 0 Then save_file()
        Open_file_Note()
        Text1.SelectionStart = 0
        Text1.Focus()
    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
        ' Any edit, including one made by code, marks the note as changed.
        change = -1
    End Sub

    Sub save_file()
        Try

            Dim t As String
            t = ""

            If Startup_Shutdown.pass1 = 1 Then t = "SELECT * FROM [tbl_finance_memo] WHERE [finance_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 2 Then t = "SELECT * FROM [tbl_weekly_memo] WHERE [weekly_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 3 Then t = "SELECT * FROM [tbl_roll_memo] WHERE [roll_date_id]=" & Current_memo_date & ";"
            If Startup_Shutdown.pass1 = 4 Then t = "SELECT * FROM [tbl_roster_memo] WHERE [date_id]=" & Current_memo_date & ";"

            DB_Family_Edit_Single.OpenSE(t)

            ' Removes every row for this date, so a save always replaces the note and never leaves
            ' two copies.
            If Startup_Shutdown.MaxRowSE > -1 Then DB_Family_Edit_Single.DeleteAllRowsSE()

            ' Blank or whitespace-only text adds no new row, so clearing the text deletes the
            ' note; nonblank text is stored trimmed.
            If Len(Trim(Text1.Text)) > 0 Then
                DB_Family_Edit_Single.AddRowSE()
                If Startup_Shutdown.pass1 = 1 Then
                    DB_Family_Edit_Single.RowDataSE("finance_date_id", Current_memo_date)
                    DB_Family_Edit_Single.RowDataSE("Notes", Trim(Text1.Text))
                End If
                If Startup_Shutdown.pass1 = 2 Then
                    DB_Family_Edit_Single.RowDataSE("weekly_date_id", Current_memo_date)
                    DB_Family_Edit_Single.RowDataSE("Notes", Trim(Text1.Text))
                End If
                If Startup_Shutdown.pass1 = 3 Then
                    DB_Family_Edit_Single.RowDataSE("roll_date_id", Current_memo_date)
                    DB_Family_Edit_Single.RowDataSE("Notes", Trim(Text1.Text))
                End If
                If Startup_Shutdown.pass1 = 4 Then
                    DB_Family_Edit_Single.RowDataSE("date_id", Current_memo_date)
                    DB_Family_Edit_Single.RowDataSE("Notes", Trim(Text1.Text))
                End If
                DB_Family_Edit_Single.UpdateRowSE()
            End If
            ' Commits both the delete and any new row.
            DB_Family_Edit_Single.SaveSE()

            Inform_Cloud_Aware_Has_changed()

            ' Cloud_Active set to -1 turns on the cloud copy; the trimmed text, which may be
            ' empty, is sent for the project pass3.
            If Cloud_Active = -1 Then
                Dim cloud_date As String
                ' The list entry text is converted to a date and formatted, and each slash is
                ' replaced by an underscore to build the cloud date key.
                cloud_date = DB_Date_Format(Date_Short_Time(Current_Date_For_Cloud)).Replace("/", "_")
                If Startup_Shutdown.pass1 = 1 Then
                    Create_Cloud_Finance_Edit_Notes(cloud_date, Trim(Text1.Text), Startup_Shutdown.pass3)
                End If
                If Startup_Shutdown.pass1 = 2 Then
                    Create_Cloud_Weekly_Edit_Notes(cloud_date, Trim(Text1.Text), Startup_Shutdown.pass3)
                End If
                If Startup_Shutdown.pass1 = 3 Then
                    Create_Cloud_Roll_Edit_Notes(cloud_date, Trim(Text1.Text), Startup_Shutdown.pass3)
                End If
                If Startup_Shutdown.pass1 = 4 Then
                    Create_Cloud_Roster_Edit_Notes(cloud_date, Trim(Text1.Text), Startup_Shutdown.pass3)
                End If
            End If

        Catch ex As Exception
            Dim str As String = ""
            err("Date Notes Save", ex, str, 0)
        End Try
    End Sub

End Class
