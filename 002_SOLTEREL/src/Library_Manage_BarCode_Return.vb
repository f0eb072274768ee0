''' <summary>
''' Handles library returns scanned by barcode. Keys typed into bar_entry are buffered in Bar_Code,
''' and Enter parses the buffer as a number followed by an X. When the number matches a row in
''' tbl_library_asset, the title goes into last_asset and Return_asset does the return work. That
''' work removes the loan, checks on-hold records, sets the asset status, stamps the newest history
''' row and optionally sends a cloud record. The asset_id field and the last_asset text carry the
''' scanned asset from the key handler into Return_asset, so both must be set before it runs.
''' </summary>
Public Class Library_Manage_BarCode_Return
    ''' <summary>
    ''' Set by the key handler just before Return_asset is called and read back by Return_asset as
    ''' the key for every query.
    ''' </summary>
    Dim asset_id As Integer
    ''' <summary>
    ''' Focus goes to bar_entry whenever the form is activated, so scanner keystrokes land in the
    ''' entry box.
    ''' </summary>
    Private Sub Library_Manage_BarCode_Return_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        bar_entry.Focus()
    End Sub
    Private Sub Library_Manage_BarCode_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Sub New()

        ' The two scale calls bracket InitializeComponent: one runs before the controls exist and
        ' one after.
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Manage_BarCode_Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Library_Manage_BarCode_Return_RightToLeftLayoutChanged(sender As Object, e As EventArgs) Handles Me.RightToLeftLayoutChanged

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub bar_entry_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    Private Sub bar_entry_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub bar_entry_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles bar_entry.KeyPress
        Dim code_text As String, find_x As Integer, code_type As Integer, D_key As Integer

        Try
            ' Enter (code 13) ends a scan. Marking it handled keeps the Enter key out of
            ' bar_entry.
            If Asc(e.KeyChar) = 13 Then
                e.Handled = True
                CursorBusy()

                ' An empty buffer just resets both boxes and returns focus for the next scan.
                If Len(Bar_Code.Text) = 0 Then
                    Bar_Code.Text = ""
                    bar_entry.Text = ""
                    CursorFree()
                    bar_entry.Focus()
                    Exit Sub
                End If

                code_text = UCase(Bar_Code.Text)

                ' Finds the first X. Only a found X sets code_type to -1, so find_x stays 0 when
                ' there is none.
                For I = 1 To Len(code_text)
                    If Mid(code_text, I, 1) = "X" Then
                        find_x = I
                        code_type = -1
                        Exit For

                    End If

                Next I

                ' Rejects a code with no X (find_x 0) or one that starts with X (find_x 1, as in
                ' "X12"), since no digits would precede it.
                If find_x < 2 Then
                    play_Barcode_error_sound()
                    MsgBox("Not a Pastoral Care Bar code", vbInformation + vbOKOnly, Pc)
                    bar_entry.Text = ""
                    Bar_Code.Text = ""
                    CursorFree()
                    bar_entry.Focus()
                    Exit Sub
                End If

                ' Val returns a Double, so the size check comes before assigning to an Integer. A
                ' code like "99999999999X" is discarded silently instead of overflowing.
                If Val(Mid(code_text, 1, find_x - 1)) > Integer.MaxValue Then
                    bar_entry.Text = ""
                    Bar_Code.Text = ""
                    bar_entry.Focus()
                    CursorFree()
                    Exit Sub
                End If

                ' For "123X", find_x is 4 and Mid takes "123", giving D_key 123.
                D_key = Val(Mid(code_text, 1, find_x - 1))
                ' A zero key such as "0X" is discarded silently.
                If D_key < 1 Then
                    bar_entry.Text = ""
                    Bar_Code.Text = ""
                    bar_entry.Focus()
                    CursorFree()
                    Exit Sub
                End If

                If code_type = -1 Then


                    asset_id = D_key

                    OpenSV("SELECT * FROM [tbl_library_asset] where asset_id=" & D_key & ";")

                    If MaxRowSV > -1 Then
                        last_asset.ForeColor = DefaultForeColor
                        last_asset.BackColor = DefaultBackColor
                        last_asset.Font = New Font(last_asset.Font, FontStyle.Regular)
                        ' Return_asset reads this title as the asset description, so it must be
                        ' set before the call.
                        last_asset.Text = DB_Family_View_Single.ViewSV("title", 0)

                        Call Return_asset()

                        Bar_Code.Text = ""
                        bar_entry.Text = ""
                        bar_entry.Focus()
                        CursorFree()


                    Else
                        ' Unknown asset: last_asset turns red and bold with the error text, and
                        ' the buffer is cleared.
                        CursorFree()
                        last_asset.BackColor = Color.Red
                        last_asset.ForeColor = Color.White
                        last_asset.Font = New Font(last_asset.Font, FontStyle.Bold)
                        play_Barcode_error_sound()
                        last_asset.Text = "Asset Id doesn't exist within the Database"
                        bar_entry.Text = ""
                        Bar_Code.Text = ""
                        CursorFree()
                        bar_entry.Focus()

                    End If

                End If
                Exit Sub

            End If
            ' Any other key adds to the buffer only if it is a digit or an uppercase X (code 88).
            ' The key is not marked handled, so bar_entry still shows it.
            If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Or Asc(e.KeyChar) = 88 Then
                Bar_Code.Text = Bar_Code.Text & e.KeyChar
            End If

        Catch ex As Exception
            Dim sMessage As String

            '------------------------------------------------------
            ' Add a message that (you) want to appear in the Log 
            sMessage = ""
            '------------------------------------------------------
            Call err("Roll Bar code return process", ex, sMessage, 0)
        End Try

    End Sub
    Sub Return_asset()

        Dim keyid As Integer, detail As String
        Dim LE_person_Id As Integer

        Dim E_flag As String = "", E_find1 As Integer, E_FAIL As String = "", E_Detail As String = ""
        Dim flag64 As Integer
        Dim hit_no_button As Integer

        Try
            ' Both values come from the key handler: the parsed key and the title now shown in
            ' last_asset.
            keyid = asset_id
            detail = last_asset.Text

            '           check asset is currently on loan

            OpenSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & keyid & ";")

            If MaxRowSE > -1 Then


                ' The borrower's person_id is kept before the loan rows are deleted, because the
                ' history lookup below needs it.
                LE_person_Id = DB_Family_Edit_Single.ViewSE("person_id", 0)

                DeleteAllRowsSE()
                SaveSE()

            Else


                ' An asset not on loan ends the return here, leaving status, history and the cloud
                ' untouched.
                MsgBox("The asset " & detail & " has not been loaned to anybody", vbInformation + vbOKOnly, Pc)

                Exit Sub

            End If


            ' Find_Duplicate_Assets fills E_flag, which is used as the entire WHERE clause of the
            ' on-hold query.
            Call Find_Duplicate_Assets(E_flag, keyid, E_Detail, E_find1, E_FAIL)


            OpenSV("SELECT * FROM [tbl_library_on_hold] WHERE " & E_flag & ";")

            If MaxRowSV = -1 Then

                flag64 = 0

            Else
                flag64 = -1

            End If

            ' pass3 is reset to 0, and pass1 and PassA hand the asset to the dialog, which reports
            ' its choice back through pass3. With 0 the asset goes on the shelf; with -1 it stays
            ' reserved. Both set hit_no_button, and any other value keeps flag64 at -1.
            If flag64 = -1 Then

                pass3 = 0
                pass1 = keyid
                PassA = detail
                Call Library_On_Hold_Next_Person.ShowDialog()

                If pass3 = 0 Then
                    flag64 = 0
                    hit_no_button = -1
                End If

                'Reserved = Not On Shelf
                If pass3 = -1 Then
                    flag64 = -1
                    hit_no_button = -1
                End If


            End If

            ' update asset status
            OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & keyid & ";")
            If MaxRowSE > -1 Then

                ' Status 1 goes with the on-shelf path and 3 with the reserved path.
                If flag64 = 0 Then
                    EditSE("Status", 0, 1)
                Else

                    EditSE("Status", 0, 3)


                End If

                SaveSE()

            End If

            ' update loan table

            OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & keyid & " AND [Person_id] =" & LE_person_Id & " order by history_id Desc;")


            ' The history rows are sorted by history_id descending, so row 0 is this borrower's
            ' most recent loan of the asset, and it gets the return time.
            If MaxRowSE > -1 Then

                EditSE("Loan_return", 0, Date_Short_Time(Now))

                SaveSE()

            End If


            If Cloud_Active = -1 Then

                ' The cloud record joins the code 5, the asset key, flag64 and the converted
                ' current time with a ☺ separator.
                Create_Cloud_Library("5☺" & keyid & "☺" & flag64 & "☺" & Convert_Date_For_Cloud(Now()))

            End If




            ' Inform user

            If flag64 = 0 Then
                ' hit_no_button stays 0 only when no on-hold record was found, so the plain
                ' on-shelf message applies.
                If hit_no_button = 0 Then
                    MsgBox("Asset '" & detail & "' has now been returned to the 'On Shelf' status", vbInformation + vbOKOnly, Pc)
                Else
                    MsgBox("Asset '" & detail & "' has now been returned to the 'On Shelf' status. Please note that you chose not to contact anybody that the asset was available.", vbInformation + vbOKOnly, Pc)
                End If

            Else
                MsgBox("Success - Asset " & detail & " has been returned and the person who has it reserved has been notified", vbInformation + vbOKOnly, Pc)

            End If
            ' pass4 is set to -1 only when a return runs to the end, not on the not-on-loan exit
            ' or after an exception.
            pass4 = -1
        Catch ex As Exception
            Dim sMessage As String

            '------------------------------------------------------
            ' Add a message that (you) want to appear in the Log 
            sMessage = ""
            '------------------------------------------------------
            Call err("Library Return Asset", ex, sMessage, 0)
        End Try
    End Sub

    Private Sub bar_entry_TextChanged_1(sender As Object, e As EventArgs) Handles bar_entry.TextChanged

    End Sub

    ''' <summary>
    ''' Focus goes to bar_entry again on first show, since activation may come before the controls
    ''' are ready for input.
    ''' </summary>
    Private Sub Library_Manage_BarCode_Return_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        bar_entry.Focus()
    End Sub

    Private Sub last_asset_Click(sender As Object, e As EventArgs) Handles last_asset.Click

    End Sub
End Class
