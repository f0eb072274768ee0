''' <summary>
''' Shows the loan history and the on-hold (reservation) list for one library asset, and lets staff
''' remove loan records or contact a borrower or reserver by email, SMS or phone. The caller passes
''' the asset id in pass1 and the title in PassA; Shown copies them in, then load_History and
''' Load_Reserve fill the two grids. Both loaders get their WHERE condition from
''' Find_Duplicate_Assets, so every copy of the same item is covered. Which grid last took focus is
''' kept in current_focus, and the three contact buttons act on the current row of that grid. After
''' a successful contact, the on-hold row is stamped and, when Cloud_Active is set, the change is
''' queued with Create_Cloud_Library.
''' </summary>
Public Class Library_Asset_History
    ''' <summary>
    ''' Asset id taken from pass1 in Shown; later queries on tbl_library_on_hold use it, so it must
    ''' keep that value after loading.
    ''' </summary>
    Dim asset_Id As Integer
    ''' <summary>
    ''' Count of ticked rows in the history grid's column 0, kept in step by CellContentClick and
    ''' reset to 0 after a removal.
    ''' </summary>
    Dim tag_total As Integer
    ''' <summary>
    ''' 1 means the history grid has focus and 2 means the reserved grid has focus; it stays 0 until
    ''' a grid with rows gains focus, and while it is 0 the contact buttons do nothing.
    ''' </summary>
    Dim current_focus As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Library_Asset_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Library_Asset_History_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Library_Asset_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadHelp(Me)
        ' Both grids get the same font before any rows are added in Shown.
        Call Change_To_Arial_10_Font(Assets_History)
        Call Change_To_Arial_10_Font(Reserved)
    End Sub
    Private Sub Library_Asset_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            Call Help_Setup.LoadHelp(Me)
            ' pass1 and PassA are shared globals set by the opening form; they are read here,
            ' before any contact handler overwrites them.
            asset_Id = pass1
            D_Title.Text = PassA
            D_Asset_ID.Text = pass1
            ' Clears any selection on the history grid before it is reloaded; the row count is
            ' checked first so that CurrentRow is not read on an empty grid.
            If Assets_History.Rows.Count > 0 Then
                If Assets_History.CurrentRow.Index > -1 Then
                    Assets_History.Rows.Item(Assets_History.CurrentRow.Index).Selected = False
                End If
            End If
            Call load_History()
            Call Load_Reserve()
            ' Reserved rows take priority for focus, because that grid's GotFocus handler sets
            ' current_focus and enables the contact buttons; if both grids are empty, no focus is
            ' set and current_focus stays 0.
            If Reserved.Rows.Count > 0 Then
                Reserved.Focus()
            ElseIf Assets_History.Rows.Count > 0 Then
                Call Assets_History.Focus()
            End If

        Catch ex As Exception
            Call err("Library Asset History Load", ex, "", 0)
        End Try
    End Sub
    Public Sub Load_Reserve()
        Dim library_string As String = ""
        Dim library_isbn As String = ""
        Dim library_title As String = ""
        Reserved.Rows.Clear()
        Dim copies_total As Integer
        ' library_string comes back from Find_Duplicate_Assets as the condition that matches
        ' asset_Id and its duplicate copies; it is used here without the parentheses that
        ' load_History adds.
        Call Find_Duplicate_Assets(library_string, asset_Id, library_isbn, copies_total, library_title)
        Call OpenSV("SELECT * FROM [qry_library_on_hold_load] WHERE " & library_string & ";")
        Dim datetime As String
        Dim surname_id As Integer
        Dim person_id As Integer
        Dim email_sent As String
        Dim sms_sent As String
        Dim phone_call As String
        Dim name_Display As String
        ' When the query returns nothing, MaxRowSV is -1 and the loop does not run, leaving an
        ' empty grid and a total of 0.
        For a1 = 0 To MaxRowSV
            datetime = Date_short_AND_Time(ViewSV("on_hold_date", a1))
            surname_id = ViewSV("surname_id", a1)
            person_id = ViewSV("person_id", a1)
            email_sent = Date_Short_Time(ViewSV("email_sent", a1))
            sms_sent = Date_Short_Time(ViewSV("sms_sent", a1))
            phone_call = Date_Short_Time(ViewSV("phone_call", a1))
            ' An empty formatted date means that contact has not been made, so the column shows
            ' "No" instead; the contact handlers replace it by stamping the date and calling
            ' Load_Reserve again.
            If Len(email_sent) = 0 Then email_sent = "No"
            If Len(sms_sent) = 0 Then sms_sent = "No"
            If Len(phone_call) = 0 Then phone_call = "No"
            name_Display = ViewSV("name", a1) & " " & ViewSV("surname", a1)
            ' Column order matters: the contact handlers read the name from column 4, surname_id
            ' from column 5 and person_id from column 6.
            Reserved.Rows.Add(datetime, email_sent, sms_sent, phone_call, name_Display, surname_id, person_id)
        Next
        reserve_total.Text = Reserved.Rows.Count
    End Sub
    Public Sub load_History()

        Dim person_id As Integer
        Dim surname_id As Integer
        Dim backup_date As Integer
        Dim user As String

        Dim library_string As String = ""
        Dim library_isbn As String = ""
        Dim library_title As String = ""
        Dim copies_total As Integer
        Call Find_Duplicate_Assets(library_string, asset_Id, library_isbn, copies_total, library_title)
        ' Wrapping the condition in parentheses keeps it together as one clause inside the WHERE.
        library_string = "(" & library_string & ")"
        ' A title is shown only when more than one copy exists; with one copy the label reads
        ' "None".
        If copies_total > 1 Then
            D_Copy.Text = Trim(library_title)
        Else
            D_Copy.Text = "None"
        End If
        Assets_History.Rows.Clear()
        Call OpenSV("SELECT * FROM [qry_library_asset_history] WHERE " & library_string & ";")
        Dim borrowed As String
        Dim returned As String
        Dim date1 As Date
        Dim date2 As Date
        Dim difference As String
        For a1 = 0 To MaxRowSV
            user = ViewSV("name", a1) & " " & ViewSV("surname", a1)
            person_id = ViewSV("person_id", a1)
            surname_id = ViewSV("surname_id", a1)
            ' Each row's asset_id is kept in a local, so the form-level asset_Id keeps the value
            ' set in Shown for Load_Reserve and the on-hold queries in the contact handlers.
            Dim row_asset_id As Integer = ViewSV("asset_id", a1)
            Dim isbn As String = ViewSV("ISBN", a1)
            borrowed = Date_Short_Time(ViewSV("Loan_date", a1))
            returned = Date_Short_Time(ViewSV("Loan_return", a1))
            ' Days on loan are counted inclusively, and only when both dates are present. For
            ' example, a loan on the 1st returned on the 3rd gives DateDiff 2 + 1 = 3, and a
            ' same-day return gives 1; an open loan leaves the cell blank.
            If Len(borrowed) > 0 And Len(returned) > 0 Then
                date1 = CType(ViewSV("Loan_date", a1), Date)
                date2 = CType(ViewSV("Loan_return", a1), Date)
                difference = DateDiff(DateInterval.Day, date1, date2) + 1
            Else
                difference = ""
            End If
            ' dummy_key is the history record's key; it is stored in column 7 so that
            ' btn_remove_Click can delete the record by it.
            backup_date = ViewSV("dummy_key", a1)
            ' Column 0 is the tick box, starting unticked; columns 6, 8 and 9 (name, person_id,
            ' surname_id) are read by the contact handlers.
            Assets_History.Rows.Add(False, row_asset_id, isbn, borrowed, returned, difference, user, backup_date, person_id, surname_id)
        Next
        History_total.Text = Assets_History.Rows.Count
    End Sub
    Private Sub Assets_History_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Assets_History.CellContentClick
        If Assets_History.Rows.Count > 0 Then
            ' Only clicks in the tick column count. The value is flipped in code, rather than by
            ' the grid's own edit, so that tag_total changes by exactly one per click.
            If Assets_History.CurrentCell.ColumnIndex = 0 Then
                If Assets_History.CurrentRow.Index > -1 Then

                    If Assets_History.Item(0, Assets_History.CurrentRow.Index).Value = False Then
                        Assets_History.Item(0, Assets_History.CurrentRow.Index).Value = True
                        tag_total = tag_total + 1
                    Else
                        Assets_History.Item(0, Assets_History.CurrentRow.Index).Value = False
                        tag_total = tag_total - 1
                    End If
                    ' The remove button stays enabled while any row is ticked. For example,
                    ' ticking two rows gives 2, and unticking one leaves 1, so the button stays
                    ' on.
                    If tag_total > 0 Then
                        btn_remove.Enabled = True
                    Else
                        btn_remove.Enabled = False
                    End If

                End If
            End If
        End If
    End Sub
    Private Sub Assets_History_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Assets_History.CellValidating

    End Sub
    Private Sub Assets_History_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Assets_History.CellValueChanged

    End Sub
    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        Dim found As Integer
        ' First pass only checks whether any row is ticked; found stays 0 if none is, and the user
        ' is told to select rows.
        For row1 = 0 To (Assets_History.Rows.Count - 1)
            If Assets_History.Item(0, row1).Value = True Then
                found = -1
                Exit For
            End If
        Next
        If found = 0 Then
            MsgBox("Please select which records that you wish to remove", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim ans As Integer = MsgBox("Please confirm that you wish to remove the records that have been tagged", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        ' 7 is the MsgBox result for No, so answering No cancels the removal.
        If ans = 7 Then Exit Sub
        Dim entry_id As Integer
        Dim cloud_string As String = ""
        For row1 = 0 To (Assets_History.Rows.Count - 1)
            If Assets_History.Item(0, row1).Value = True Then
                ' Each ticked row is deleted from tbl_library_history by the dummy_key held in
                ' column 7.
                entry_id = Val(Assets_History.Item(7, row1).Value)
                Call OpenSE("SELECT * FROM [tbl_library_history] WHERE [dummy_key]=" & entry_id & ";")
                Call DeleteAllRowsSE()
                Call SaveSE()
                If Cloud_Active = True Then
                    ' Deleted keys are joined with "#" into one cloud message. For example, keys
                    ' 12 and 15 give "12#15", sent as "10☺12#15".
                    If Len(cloud_string) = 0 Then
                        cloud_string = entry_id
                    Else
                        cloud_string = cloud_string & "#" & entry_id
                    End If
                End If
            End If
        Next
        If Cloud_Active = True And Len(cloud_string) > 0 Then
            Call Convert_Date_For_Cloud(Now())
            Call Create_Cloud_Library("10☺" & cloud_string)
        End If
        ' Ticks disappear when the grid is reloaded, so the count and the button are reset to
        ' match.
        btn_remove.Enabled = False
        tag_total = 0
        Call load_History()

        ans = MsgBox("All items selected have been removed", MsgBoxStyle.Information, Pc)
    End Sub
    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        Dim contact_method As String
        Dim person_id As Integer
        Dim dummy_id As Integer
        Dim cloud_string As String

        Try
            ' Reserved-grid path: the message tells the reserver the item is ready, and a sent
            ' email is recorded against the on-hold row.
            If current_focus = 2 Then
                ' A positive Secure_Test result stops the action before any globals are changed.
                If Secure_Test(30) > 0 Then Exit Sub
                pass1 = 0
                Email_Mode = 3
                contact_method = Reserved.Item(4, Reserved.CurrentRow.Index).Value
                PassA = "Contacting " & contact_method & " about " & D_Title.Text
                pass2 = Val(Reserved.Item(5, Reserved.CurrentRow.Index).Value)
                person_id = Val(Reserved.Item(6, Reserved.CurrentRow.Index).Value)
                ' The email dialog takes its recipient, text and subject from these shared globals
                ' and reports the result in Individual_Email_Sent; the globals are cleared after
                ' the dialog closes.
                Individual_Email_ID = person_id
                Individual_Email_Message = contact_method & ", the church library item '" & D_Title.Text & "' that was reserved for you is ready for pick up"
                Individual_Email_Subject = "Library Item Now Available"
                Individual_Email_Sent = 0
                B_Flexible_Email_Control.ShowDialog()
                Individual_Email_ID = 0
                Individual_Email_Message = 0
                If Individual_Email_Sent = True Then
                    ' The on-hold row is found by this form's asset_Id and the reserver's
                    ' person_id; it is stamped only if it exists.
                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id & " AND [Person_id]=" & person_id & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("email_sent", 0, Now())
                        Call SaveSE()
                        If Cloud_Active = True Then
                            cloud_string = Convert_Date_For_Cloud(Now())
                            ' Cloud record type 8 carries person, asset and the converted
                            ' timestamp, separated by "☺".
                            Call Create_Cloud_Library("8☺" & person_id & "☺" & asset_Id & "☺" & cloud_string)
                        End If
                    End If
                    Call Load_Reserve()
                End If
            End If
            ' History-grid path: the borrower is contacted with only the title as the subject, and
            ' nothing is recorded afterwards.
            If current_focus = 1 Then
                If Secure_Test(30) > 0 Then Exit Sub
                pass1 = 0
                Email_Mode = 3
                contact_method = Assets_History.Item(6, Assets_History.CurrentRow.Index).Value
                PassA = "Contacting " & contact_method & " about " & D_Title.Text
                ' On this grid, surname_id is in column 9 and person_id is in column 8, which
                ' differs from the reserved grid's columns.
                pass2 = Val(Assets_History.Item(9, Assets_History.CurrentRow.Index).Value)
                person_id = Val(Assets_History.Item(8, Assets_History.CurrentRow.Index).Value)
                Individual_Email_ID = person_id
                Individual_Email_Message = ""
                Individual_Email_Subject = D_Title.Text
                Individual_Email_Sent = 0
                B_Flexible_Email_Control.ShowDialog()
                Individual_Email_ID = 0
                Individual_Email_Message = 0
                Individual_Email_Sent = 0
            End If
        Catch ex As Exception
            Call err("Library Asset History Email", ex, "", 0)
        End Try
    End Sub
    Private Sub Reserved_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Reserved.CellContentClick

    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        Dim contact_method As String
        Dim person_id As Integer
        Dim cloud_string As String
        Try
            ' Same flow as the email handler, but it uses the SMS dialog, passes 45 to
            ' Secure_Test, stamps sms_sent and uses cloud record type 7.
            If current_focus = 2 Then
                If Secure_Test(45) > 0 Then Exit Sub
                pass1 = 0
                Sms_Mode = 3
                contact_method = Reserved.Item(4, Reserved.CurrentRow.Index).Value
                PassA = "Contacting " & contact_method & " about " & D_Title.Text
                pass2 = Val(Reserved.Item(5, Reserved.CurrentRow.Index).Value)
                person_id = Val(Reserved.Item(6, Reserved.CurrentRow.Index).Value)
                Individual_SMS_ID = person_id
                Individual_SMS_Message = contact_method & ", the church library item '" & D_Title.Text & "' that was reserved for you is ready for pick up"
                Individual_SMS_Sent = 0
                B_Flexible_Sms_Control.ShowDialog()
                Individual_SMS_ID = 0
                Individual_SMS_Message = 0
                If Individual_SMS_Sent = True Then
                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id & " AND [Person_id]=" & person_id & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("sms_sent", 0, Now())
                        Call SaveSE()
                        If Cloud_Active = True Then
                            cloud_string = Convert_Date_For_Cloud(Now())
                            Call Create_Cloud_Library("7☺" & person_id & "☺" & asset_Id & "☺" & cloud_string)
                        End If
                    End If
                    Call Load_Reserve()
                End If
            End If
            If current_focus = 1 Then
                If Secure_Test(45) > 0 Then Exit Sub
                pass1 = 0
                Sms_Mode = 3
                contact_method = Assets_History.Item(6, Assets_History.CurrentRow.Index).Value
                PassA = "Contacting " & contact_method & " about " & D_Title.Text
                pass2 = Val(Assets_History.Item(9, Assets_History.CurrentRow.Index).Value)
                person_id = Val(Assets_History.Item(8, Assets_History.CurrentRow.Index).Value)
                Individual_SMS_ID = person_id
                ' For a borrower, the SMS text starts as just the item title.
                Individual_SMS_Message = D_Title.Text
                Individual_SMS_Sent = 0
                B_Flexible_Sms_Control.ShowDialog()
                Individual_SMS_ID = 0
                Individual_SMS_Message = 0
                Individual_SMS_Sent = 0
            End If
        Catch ex As Exception
            Call err("Library Asset History SMS", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_address_phone_Click(sender As Object, e As EventArgs) Handles btn_address_phone.Click
        Try

            Dim person_id As Integer
            If current_focus = 2 Then
                PassA = Reserved.Item(4, Reserved.CurrentRow.Index).Value
                ' pass1 carries the person id into the phone dialog and comes back as the outcome,
                ' so the id is copied to person_id before the dialog is shown.
                pass1 = Val(Reserved.Item(6, Reserved.CurrentRow.Index).Value)
                person_id = pass1
                Call Library_Phone_Contact.ShowDialog()
                ' A True result means the call was logged; the on-hold row's phone_call is stamped
                ' and cloud record type 9 is queued.
                If pass1 = True Then
                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id & " AND [Person_id]=" & person_id & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("phone_call", 0, Now())
                        Call SaveSE()
                    End If
                    If Cloud_Active = True Then
                        Dim cloud_string As String = Convert_Date_For_Cloud(Now())
                        Call Create_Cloud_Library("9☺" & person_id & "☺" & asset_Id & "☺" & cloud_string)
                    End If
                    Call Load_Reserve()
                End If
            End If
            If current_focus = 1 Then
                PassA = Assets_History.Item(6, Assets_History.CurrentRow.Index).Value
                pass1 = Val(Assets_History.Item(8, Assets_History.CurrentRow.Index).Value)
                person_id = pass1
                ' pass3 is set only while the phone dialog is open for a borrower, and cleared to
                ' 0 afterwards.
                pass3 = 89
                Call Library_Phone_Contact.ShowDialog()
                pass3 = 0
            End If
        Catch ex As Exception
            Call err("Library Asset History Phone", ex, "", 0)
        End Try
    End Sub
    Private Sub Reserved_GotFocus(sender As Object, e As EventArgs) Handles Reserved.GotFocus
        ' Deselecting the other grid's current row keeps only one grid looking selected; the row
        ' count check avoids reading CurrentRow on an empty grid.
        If Assets_History.Rows.Count > 0 Then
            If Assets_History.CurrentRow.Index > -1 Then Assets_History.Rows.Item(Assets_History.CurrentRow.Index).Selected = False
        End If
        ' current_focus changes only when this grid has rows; otherwise the buttons are disabled
        ' and the previous value is kept.
        If Reserved.Rows.Count > 0 Then
            current_focus = 2
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
            btn_address_phone.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
            btn_address_phone.Enabled = False
        End If
    End Sub
    Private Sub Assets_History_GotFocus(sender As Object, e As EventArgs) Handles Assets_History.GotFocus
        ' Mirror of Reserved_GotFocus: it sets focus mode 1 for the history grid.
        If Reserved.Rows.Count > 0 Then
            If Reserved.CurrentRow.Index > -1 Then Reserved.Rows.Item(Reserved.CurrentRow.Index).Selected = False
        End If
        If Assets_History.Rows.Count > 0 Then
            current_focus = 1
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
            btn_address_phone.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
            btn_address_phone.Enabled = False
        End If
    End Sub
End Class
