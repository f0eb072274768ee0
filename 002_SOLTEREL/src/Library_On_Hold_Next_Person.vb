''' <summary>
''' A dialog for contacting the people queued on hold for one library asset. On load it copies the
''' asset name and id from the shared PassA and pass1, then Load_Reserve fills the Reserved grid
''' with one row per person on hold. Each contact button reads the selected row, passes values to a
''' shared SMS, email or phone dialog through module-level globals, and, when that dialog reports
''' success, stamps the matching time in tbl_library_on_hold, optionally sends a cloud record, and
''' reloads the grid. On close, pass3 tells the caller whether a contact succeeded while on_hold was
''' checked.
''' </summary>
Public Class Library_On_Hold_Next_Person
    ''' <summary>
    ''' Copied from pass1 at load and used in every tbl_library_on_hold lookup, since the contact
    ''' handlers overwrite pass1 afterwards.
    ''' </summary>
    Private asset_Id As Int32
    ''' <summary>
    ''' Set True after a successful phone contact and read only when the form closes.
    ''' </summary>
    Private ph_done As Int32
    Private asset_name As String

    Private Sub Library_On_Hold_Next_Person_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes rather than leaving that to the caller.
        Me.Dispose()
    End Sub
    Private Sub Library_On_Hold_Next_Person_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' Auto scaling is set before InitializeComponent builds the controls and rescaling after,
        ' so the two calls bracket control creation.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Library_On_Hold_Next_Person_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The caller must set PassA to the asset name and pass1 to its id before showing this
            ' form.
            Asset_label.Text = "Asset : " & PassA
            asset_name = PassA
            asset_Id = pass1

            Help_Setup.LoadHelp(Me)
            Common_Scaling.Change_To_Arial_10_Font(Reserved)
            Load_Reserve()

        Catch ex As Exception
            Err("Library Next Person Load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' pass3 stays 0 unless on_hold is checked and an SMS, email or phone contact succeeded,
        ' giving -1; an unchecked box returns 0 even after contacting someone.
        pass3 = 0
        If on_hold.Checked Then
            If Individual_SMS_Sent = True Or Individual_Email_Sent = True Or ph_done Then
                pass3 = -1
            End If
        End If
        Me.Close()
    End Sub
    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        Try
            ' The handler acts only when the grid has a current row.
            If Reserved.CurrentRow.Index > -1 Then
                ' A positive Secure_Test result ends the handler before any shared value is
                ' changed.
                If Secure_Test(45) > 0 Then Exit Sub

                pass1 = 0
                Sms_Mode = 3
                ' Columns 4, 5 and 6 hold the name, surname id and person id, in the order
                ' Load_Reserve adds them.
                Dim package As String = Reserved(4, Reserved.CurrentRow.Index).Value
                PassA = "Contacting " & package & " about " & asset_name
                pass2 = Val(Reserved(5, Reserved.CurrentRow.Index).Value) '** Surname Id
                Dim id2 As Int32 = Val(Reserved(6, Reserved.CurrentRow.Index).Value) '** Person_Id
                Individual_SMS_ID = id2
                Individual_SMS_Message = package & ", the church library item '" & asset_name & "' that wa" +
                                         "s reserved for you is ready for pick up"
                ' Cleared first, so only the SMS dialog can make it True.
                Individual_SMS_Sent = 0
                B_Flexible_Sms_Control.ShowDialog()
                ' The recipient and message globals are reset once the dialog returns.
                Individual_SMS_ID = 0
                Individual_SMS_Message = 0
                If Individual_SMS_Sent = True Then
                    ' Finds the hold row for this asset and person; if none exists (MaxRowSE is
                    ' -1), nothing is stamped but the grid still reloads.
                    OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id &
                          " AND [Person_id]=" & id2 & ";")
                    If MaxRowSE > -1 Then
                        ' Writes the current time into sms_sent of the first matching row.
                        EditSE("sms_sent", 0, Now)
                        SaveSE()
                        If Cloud_Active = True Then
                            Dim vv As String = Convert_Date_For_Cloud(Now)
                            ' Cloud record type 7 joins person id, asset id and date with the ☺
                            ' separator; email uses 8 and phone uses 9.
                            Create_Cloud_Library("7☺" & id2 & "☺" & asset_Id & "☺" & vv)
                        End If
                    End If
                    ' Reloading shows the new SMS time in place of "No".
                    Load_Reserve()
                End If


            End If

        Catch ex As Exception
            Err("Library Next Person Reserved SMS", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        Try
            If Reserved.CurrentRow.Index > -1 Then
                If Secure_Test(30) > 0 Then Exit Sub

                pass1 = 0
                Email_Mode = 3
                Dim package As String = Reserved(4, Reserved.CurrentRow.Index).Value
                PassA = "Contacting " & package & " about " & asset_name
                pass2 = Val(Reserved(5, Reserved.CurrentRow.Index).Value) '** Surname Id
                Dim id2 As Int32 = Val(Reserved(6, Reserved.CurrentRow.Index).Value) '** Person_Id
                Individual_Email_ID = id2
                Individual_Email_Message = package & ", the church library item '" & asset_name & "' tha" +
                                           "t was reserved for you is ready for pick up"
                ' Same flow as the SMS button, with a fixed subject line added for the email
                ' dialog.
                Individual_Email_Subject = "Library Item Now Available"
                Individual_Email_Sent = 0
                B_Flexible_Email_Control.ShowDialog()
                Individual_Email_ID = 0
                Individual_Email_Message = 0
                If Individual_Email_Sent = True Then
                    OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id &
                          " AND [Person_id]=" & id2 & ";")
                    If MaxRowSE > -1 Then
                        EditSE("email_sent", 0, Now)
                        SaveSE()
                        If Cloud_Active = True Then
                            Dim vv As String = Convert_Date_For_Cloud(Now)
                            ' Cloud record type 8 marks an email contact.
                            Create_Cloud_Library("8☺" & id2 & "☺" & asset_Id & "☺" & vv)
                        End If
                    End If
                    Load_Reserve()
                End If


            End If

        Catch ex As Exception
            Err("Library Next Person Reserved Email", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_address_phone_Click(sender As Object, e As EventArgs) Handles btn_address_phone.Click
        Try
            PassA = Reserved(4, Reserved.CurrentRow.Index).Value
            pass1 = Val(Reserved(6, Reserved.CurrentRow.Index).Value) '** Person_Id
            ' The person id is saved here because the phone dialog returns its result in pass1,
            ' which is then compared with True (-1).
            Dim id As Int32 = pass1
            Library_Phone_Contact.ShowDialog()

            If pass1 = True Then
                ' Remembered for the close check, since phone contact has no shared sent flag.
                ph_done = True
                OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_Id &
                      " AND [Person_id]=" & id & ";")
                If MaxRowSE > -1 Then
                    ' Stamps the phone_call time in the same way the other buttons stamp sms_sent
                    ' and email_sent.
                    EditSE("phone_call", 0, Now)
                    SaveSE()
                    If Cloud_Active = True Then
                        Dim vv As String = Convert_Date_For_Cloud(Now)
                        Create_Cloud_Library("9☺" & id & "☺" & asset_Id & "☺" & vv)
                    End If
                End If
                Load_Reserve()
            End If
        Catch ex As Exception
            Err("Library Next Person Reserved Phone", ex, "", 0)
        End Try
    End Sub
    Public Sub Load_Reserve()
        Dim filter1 As String = ""
        Dim current_status As String = ""
        Dim dup_asset_name As String = ""
        ' The grid is cleared first so a reload after a contact does not duplicate rows.
        Reserved.Rows.Clear()
        Dim oldest_reserve_date As Int32
        ' filter1 starts empty and becomes the WHERE clause below; Find_Duplicate_Assets receives
        ' it together with the asset id.
        Find_Duplicate_Assets(filter1, asset_Id, dup_asset_name, oldest_reserve_date, current_status)

        OpenSV("SELECT * FROM [qry_library_on_hold_load] WHERE " & filter1 & ";")
        ' When MaxRowSV is -1 the query found nothing and the loop is skipped.
        For L As Int32 = 0 To MaxRowSV
            Dim rd As String = Date_short_AND_Time(ViewSV("on_hold_date", L))
            Dim uu As Int32 = ViewSV("surname_id", L)
            Dim ridow As Int32 = ViewSV("person_id", L)
            Dim ed As String = Date_Short_Time(ViewSV("email_sent", L))
            Dim sd As String = Date_Short_Time(ViewSV("sms_sent", L))
            Dim pd As String = Date_Short_Time(ViewSV("phone_call", L))
            ' An empty formatted date becomes "No", so a person never emailed shows No in that
            ' column.
            If Len(ed) = 0 Then ed = "No"
            If Len(sd) = 0 Then sd = "No"
            If Len(pd) = 0 Then pd = "No"


            Dim nam As String = ViewSV("name", L) & " " & ViewSV("surname", L)
            ' The column order is hold date, email, SMS, phone, full name, surname id, person id.
            Reserved.Rows.Add({rd, ed, sd, pd, nam, uu, ridow})
        Next

        ' The contact buttons are enabled only when at least one person is on hold.
        If Reserved.Rows.Count > 0 Then
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
            btn_address_phone.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
            btn_address_phone.Enabled = False
        End If


    End Sub
    Private Sub Reserved_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Reserved.CellContentClick

    End Sub

    Private Sub on_hold_CheckedChanged(sender As Object, e As EventArgs) Handles on_hold.CheckedChanged

    End Sub
End Class
