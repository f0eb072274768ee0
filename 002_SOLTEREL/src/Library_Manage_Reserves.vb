''' <summary>
''' Lists the reservations for the current library, lets staff tick and delete them, and records
''' when a member has been told by SMS, email or phone that a reserved item is ready. Load_Reserve
''' rebuilds the grid from a query, and each handler that changes data calls it again so the grid
''' shows the stored rows afterwards. The grid's column order is shared state: the removal and
''' contact handlers read asset id, title, name, person id and surname id by fixed column index.
''' Contact handlers pass data to their dialogs through shared globals and read the outcome back
''' after ShowDialog. On success they stamp the matching on-hold row and, when cloud sync is on,
''' send a cloud library message.
''' </summary>
Public Class Library_Manage_Reserves
    ''' <summary>
    ''' Number of rows currently ticked in column 0. The cell click handler keeps it in step, and it
    ''' is reset to zero whenever the grid is rebuilt, since new rows start unticked.
    ''' </summary>
    Dim remove_count As Integer

    ''' <summary>
    ''' Disposes the form as it closes, releasing its controls.
    ''' </summary>
    Private Sub Library_Manage_Reserves_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Key presses go to the help handler with the form's Tag, the same value the Help button
    ''' passes.
    ''' </summary>
    Private Sub Library_Manage_Reserves_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' The two scale calls bracket InitializeComponent, so one runs before the controls exist
        ' and the other after they are created.
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Manage_Reserves_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try
            Call Change_To_Arial_10_Font(reserved)

            Call LoadHelp(Me)

            Call Load_Reserve()

        Catch Ex As Exception
            Dim strLocation As String = ""

            ' Any exception from font, help or grid loading is reported through err under this
            ' location label rather than escaping the Load event.
            Call err("Library Manage Reserves Load", Ex, strLocation, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch for the current library_id. It clears the rows and the tick
    ''' count, queries the reserved-load view, and adds one row per result in the column layout the
    ''' other handlers depend on.
    ''' </summary>
    Public Sub Load_Reserve()

        reserved.Rows.Clear()
        remove_count = 0

        OpenSV("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & library_id & ";")

        Dim I As Integer
        Dim incremental_amount As String
        Dim data_row As String
        Dim on_hold_date As String
        Dim email As String
        Dim sms As String
        Dim phone As String
        Dim person_id As Integer
        Dim surnam_id As Integer
        Dim Reserved_For As String
        Dim emailC As String
        Dim smsC As String
        Dim phoneC As String
        Dim Status As String

        ' The loop runs inclusively up to MaxRowSV, the last row index of the query result.
        For I = 0 To Startup_Shutdown.MaxRowSV

            incremental_amount = ViewSV("asset_id", I)
            data_row = ViewSV("title", I)
            on_hold_date = Date_short_AND_Time(ViewSV("on_hold_date", I))
            email = ViewSV("email_sent", I)
            sms = ViewSV("sms_sent", I)
            phone = ViewSV("phone_call", I)
            person_id = ViewSV("person_id", I)
            surnam_id = ViewSV("surname_id", I)

            Reserved_For = ViewSV("name", I) & " " & ViewSV("surname", I)

            ' A sent column counts as done when it holds any text, such as the time written by the
            ' contact handlers; an empty value gives No.
            If Len(email) > 0 Then
                emailC = "Yes"
            Else
                emailC = "No"
            End If

            If Len(sms) > 0 Then
                smsC = "Yes"
            Else
                smsC = "No"
            End If

            If Len(phone) > 0 Then
                phoneC = "Yes"
            Else
                phoneC = "No"
            End If

            Status = ""

            ' Numeric status codes 1 to 6 map to text; any other value leaves Status blank.
            Select Case ViewSV("status", I)
                Case 1
                    Status = "On Shelf"
                Case 2
                    Status = "On Loan"
                Case 3
                    Status = "On Hold"
                Case 4
                    Status = "In Repair"
                Case 5
                    Status = "Lost"
                Case 6
                    Status = "Archived"
            End Select

            ' Column order is tick, asset id, status, title, on-hold date, email, SMS, phone,
            ' member name, person id and surname id. The removal and contact handlers read columns
            ' 1, 3, 8, 9 and 10 by index, so reordering breaks them.
            reserved.Rows.Add(False, incremental_amount, Status, data_row, on_hold_date, emailC, smsC, phoneC, Reserved_For, person_id, surnam_id)
        Next I

        ' The contact buttons act on the current row, so they are enabled only when the grid has
        ' at least one reservation.
        If reserved.Rows.Count > 0 Then
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
            btn_address_phone.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
            btn_address_phone.Enabled = False
        End If


    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As System.EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Toggles the tick box in column 0 by hand and moves remove_count by one, so Remove is enabled
    ''' only while at least one row is ticked. For example, ticking two rows and then unticking one
    ''' leaves a count of 1 with Remove still enabled.
    ''' </summary>
    Private Sub reserved_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles reserved.CellContentClick

        If reserved.Rows.Count > 0 Then
            If reserved.CurrentCell.ColumnIndex = 0 Then
                If reserved.CurrentRow.Index > -1 Then
                    If reserved.Item(0, reserved.CurrentRow.Index).Value() = False Then
                        reserved.Item(0, reserved.CurrentRow.Index).Value = True
                        remove_count = remove_count + 1
                    Else
                        reserved.Item(0, reserved.CurrentRow.Index).Value = False
                        remove_count = remove_count - 1
                    End If
                    If remove_count > 0 Then
                        btn_remove.Enabled = True
                    Else
                        btn_remove.Enabled = False
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes each ticked reservation from tbl_library_on_hold, one asset and person pair at a
    ''' time, batches the cloud notices and then reloads the grid.
    ''' </summary>
    Private Sub btn_remove_Click(sender As System.Object, e As System.EventArgs) Handles btn_remove.Click

        Dim remove_count As Integer
        Dim ok_status As Integer
        Dim x As Integer
        Dim asset_id As Integer
        Dim Cloud_Asset_id As String
        Dim person_id As Integer
        Dim cloud_person_id As Integer

        Try

            ' This local remove_count starts at 0 and becomes -1 once a ticked row is found, so
            ' here it records only whether any row is ticked.
            For x = 0 To reserved.Rows.Count - 1
                If reserved.Item(0, x).Value() = True Then
                    remove_count = -1
                    Exit For
                End If
            Next x

            If remove_count = 0 Then
                MsgBox("Please select which records that you wish to remove", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ok_status = MsgBox("Please confirm that you wish to remove the records that have been tagged", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)

            If ok_status = vbNo Then
                Exit Sub
            End If

            Cloud_Asset_id = ""

            For x = 0 To reserved.Rows.Count - 1
                If reserved.Item(0, x).Value() = True Then
                    asset_id = Val(reserved.Item(1, x).Value())
                    person_id = Val(reserved.Item(9, x).Value())

                    ' Each ticked row removes the on-hold records that match both its asset id and
                    ' its person id, then saves.
                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id]=" & asset_id & " AND [Person_id]= " & person_id & ";")
                    DeleteAllRowsSE()
                    SaveSE()

                    If Cloud_Active = True Then
                        ' Pending ids are flushed as one code 11 message when the member changes.
                        ' Suppose the ticked rows are assets 12 and 15 for person 3, then asset 20
                        ' for person 7. The third row sends 11☺12#15☺3, and the send after the
                        ' loop gives 11☺20☺7. Only adjacent rows of the same member are grouped.
                        If Len(Cloud_Asset_id) > 0 And person_id <> cloud_person_id Then
                            Call Convert_Date_For_Cloud(Now())
                            Call Create_Cloud_Library("11☺" & Cloud_Asset_id & "☺" & cloud_person_id)
                            Cloud_Asset_id = ""
                        End If
                        cloud_person_id = person_id
                        If Len(Cloud_Asset_id) = 0 Then
                            Cloud_Asset_id = asset_id
                        Else
                            ' Ticked asset ids of the same member are sent in one cloud message
                            ' joined by "#". For example, assets 12 and 15 give "12#15".
                            Cloud_Asset_id = Cloud_Asset_id & "#" & asset_id
                        End If
                    End If

                End If
            Next x

            ' Sends the last batch, which is still pending after the loop.
            If Cloud_Active = True Then
                If Len(Cloud_Asset_id) > 0 Then
                    Call Convert_Date_For_Cloud(Now())
                    Call Create_Cloud_Library("11☺" & Cloud_Asset_id & "☺" & cloud_person_id)
                End If
            End If

            ' Sets the shared pass4 flag and disables Remove before the reload, since the rebuilt
            ' grid has no ticked rows.
            pass4 = True
            btn_remove.Enabled = False
            Call Load_Reserve()

            ok_status = MsgBox("All items selected have been removed", MsgBoxStyle.Information, Pc)

        Catch Ex As Exception
            Dim strLocation As String = ""

            Call err("Library Manage Reserves Remove", Ex, strLocation, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Sends a ready-for-pickup SMS to the member in the current row through the shared SMS dialog.
    ''' If the dialog reports success, sms_sent is stamped on the matching on-hold record, so the
    ''' grid shows Yes after the reload.
    ''' </summary>
    Private Sub btn_address_sms_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_sms.Click

        Dim pass3 As String
        Dim pass5 As String

        Dim asset_id As Integer
        Dim person_id As Integer

        Try
            If reserved.CurrentRow.Index > -1 Then

                ' A result above zero from Secure_Test ends the handler before anything is set up.
                If Secure_Test(45) > 0 Then
                    Exit Sub
                End If

                ' These globals are the dialog's input: the member, the surname id, heading text
                ' in PassA and the prepared message. The dialog writes its outcome into
                ' Individual_SMS_Sent.
                pass1 = 0 ' number of people selected
                Sms_Mode = 3 ' contact groups individuals

                pass5 = reserved.Item(8, reserved.CurrentRow.Index).Value
                pass3 = reserved.Item(3, reserved.CurrentRow.Index).Value
                person_id = Val(reserved.Item(9, reserved.CurrentRow.Index).Value())
                pass2 = Val(reserved.Item(10, reserved.CurrentRow.Index).Value()) ' surname_id
                asset_id = Val(reserved.Item(1, reserved.CurrentRow.Index).Value())

                PassA = "Contacting " & pass5 & " about " & pass3
                Individual_SMS_ID = person_id ' Member To Be Sent Completed Message
                Individual_SMS_Message = pass5 & ", the church library item '" & pass3 & "' that was reserved for you is ready for pick up"
                Individual_SMS_Sent = 0

                B_Flexible_Sms_Control.ShowDialog()

                Individual_SMS_ID = 0
                Individual_SMS_Message = 0

                If Individual_SMS_Sent = True Then

                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_id & " AND [Person_id]=" & person_id & ";")

                    ' If no matching on-hold row remains, nothing is stamped or sent to the cloud,
                    ' but the grid still reloads.
                    If MaxRowSE > -1 Then

                        EditSE("sms_sent", 0, Now()) ' Used so they do not receive a sms notice for the same reserve again
                        SaveSE()

                        If Cloud_Active = True Then
                            Dim MyDate4 As String

                            MyDate4 = Convert_Date_For_Cloud(Now())
                            ' Cloud message code 7 carries the person id, the asset id and the
                            ' cloud-formatted time.
                            Call Create_Cloud_Library("7☺" & person_id & "☺" & asset_id & "☺" & MyDate4)
                        End If

                    End If

                    Call Load_Reserve()

                End If
            End If

        Catch Ex As Exception
            Dim strLocation As String = ""

            Call err("Library Next Person Reserved SMS", Ex, strLocation, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow as the SMS handler, but with a different Secure_Test code, a subject
    ''' line, the email_sent column and cloud code 8.
    ''' </summary>
    Private Sub btn_address_email_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_email.Click

        Dim pass3 As String
        Dim pass5 As String
        Dim asset_id As Integer
        Dim person_id As Integer

        Try
            If reserved.CurrentRow.Index > -1 Then

                If Secure_Test(30) > 0 Then
                    Exit Sub
                End If

                pass1 = 0 ' number of people selected
                Email_Mode = 3 ' contact groups individuals

                pass5 = reserved.Item(8, reserved.CurrentRow.Index).Value
                pass3 = reserved.Item(3, reserved.CurrentRow.Index).Value
                person_id = Val(reserved.Item(9, reserved.CurrentRow.Index).Value())
                pass2 = Val(reserved.Item(10, reserved.CurrentRow.Index).Value()) ' surname_id
                PassA = "Contacting " & pass5 & " about " & pass3
                asset_id = Val(reserved.Item(1, reserved.CurrentRow.Index).Value())

                Individual_Email_ID = person_id ' Member To Be Sent Completed Message
                Individual_Email_Message = pass5 & ", the church library item '" & pass3 & "' that was reserved for you is ready for pick up"
                Individual_Email_Subject = "Library Item Now Available"
                Individual_Email_Sent = 0

                B_Flexible_Email_Control.ShowDialog()

                Individual_Email_ID = 0
                Individual_Email_Message = 0

                If Individual_Email_Sent = True Then

                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_id & " AND [Person_id]=" & person_id & ";")

                    If MaxRowSE > -1 Then

                        EditSE("email_sent", 0, Now()) ' Used so they do not receive an email notice for the same reserve again
                        SaveSE()

                        If Cloud_Active = True Then
                            Dim MyDate4 As String

                            MyDate4 = Convert_Date_For_Cloud(Now())
                            Call Create_Cloud_Library("8☺" & person_id & "☺" & asset_id & "☺" & MyDate4)
                        End If
                    End If

                    Call Load_Reserve()

                End If
            End If

        Catch Ex As Exception
            Dim strLocation As String = ""

            Call err("Library Next Person Reserved Email", Ex, strLocation, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the phone contact dialog for the current row's member. When the dialog reports a call,
    ''' phone_call is stamped and cloud code 9 is sent.
    ''' </summary>
    Private Sub btn_address_phone_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_phone.Click

        Dim asset_id As Integer
        Dim person_id As Integer

        Try
            If reserved.CurrentRow.Index > -1 Then

                PassA = reserved.Item(8, reserved.CurrentRow.Index).Value
                pass1 = Val(reserved.Item(9, reserved.CurrentRow.Index).Value()) ' Used to toggle to only show PEOPLE
                asset_id = Val(reserved.Item(1, reserved.CurrentRow.Index).Value())

                ' person_id is copied before the dialog opens because pass1 is read back
                ' afterwards as the dialog's outcome.
                person_id = pass1

                Library_Phone_Contact.ShowDialog()

                If pass1 = True Then

                    Call OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_id & " AND [Person_id]=" & person_id & ";")

                    If MaxRowSE > -1 Then

                        EditSE("phone_call", 0, Now()) ' Used so they do not receive a phone call for the same reserve again
                        SaveSE()

                        If Cloud_Active = True Then
                            Dim MyDate4 As String

                            MyDate4 = Convert_Date_For_Cloud(Now())
                            Call Create_Cloud_Library("9☺" & person_id & "☺" & asset_id & "☺" & MyDate4)
                        End If

                    End If

                    Call Load_Reserve()

                End If
            End If

        Catch Ex As Exception
            Dim strLocation As String = ""

            Call err("Library Next Person Reserved Phone", Ex, strLocation, 0)
        End Try

    End Sub
End Class
