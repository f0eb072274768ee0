' Validates and saves the setup form's settings when it closes. FormClosing runs only while cancel
' is 0. It first checks the email and SMS fields, and the first missing value shows a message,
' sets e.Cancel and leaves. It then calls a save routine for each section whose change flag is -1,
' and checks the tracking grids just before saving them. Each save opens a table with OpenGSE,
' edits row 0 or clears and rebuilds the rows, then calls SaveGSE, and copies the new values into
' the shared program-wide variables. FormClosed then disposes the logo image and the form.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the SMS controls from row 0 of tbl_Sms_setup, one field per control.
    ''' </summary>
    Private Sub SMS_Setup()
        DB_Global_View_Single.OpenGSV("tbl_Sms_setup")
        Dim option_is As String = DB_Global_Edit_Single.ViewGSE("SMS_option", 0)
        ' The stored option is trimmed and compared with "1", "2" and "3", so " 2" selects
        ' Option2. Any other value, including an empty one, leaves all three radio buttons as they
        ' were.
        If Trim(option_is) = "1" Then
            Option1.Checked = True
        End If
        If Trim(option_is) = "2" Then
            Option2.Checked = True
        End If
        If Trim(option_is) = "3" Then
            Option3.Checked = True
        End If
        sms_name.Text = DB_Global_Edit_Single.ViewGSE("SMS_Name", 0)
        sms_password.Text = DB_Global_Edit_Single.ViewGSE("SMS_Password", 0)
        Sms_address.Text = DB_Global_Edit_Single.ViewGSE("SMS_Return_Number", 0)
        Area_code.Text = DB_Global_Edit_Single.ViewGSE("SMS_Area", 0)
        Cost.Text = DB_Global_Edit_Single.ViewGSE("SMS_Cost", 0)
        First_digits.Text = DB_Global_Edit_Single.ViewGSE("SMS_First_Digits", 0)
        Local_Area.Text = DB_Global_Edit_Single.ViewGSE("SMS_Local_Area", 0)
        low_amount.Text = DB_Global_Edit_Single.ViewGSE("SMS_Low_Amount", 0)
    End Sub

    ''' <summary>
    ''' Writes every SMS control back to row 0 of tbl_Sms_setup. FormClosing calls it only when
    ''' SMS_Change is -1, and only after the SMS fields pass validation.
    ''' </summary>
    Private Sub SMS_Save()
        DB_Global_Edit_Single.OpenGSE("tbl_Sms_setup")
        ' Stays "" if no option is checked. If more than one is checked, the later test wins, so
        ' Option3 takes priority.
        Dim temp As String = ""
        If Option1.Checked = True Then
            temp = "1"
        End If
        If Option2.Checked = True Then
            temp = "2"
        End If
        If Option3.Checked = True Then
            temp = "3"
        End If
        ' A user name that contains "@", or that is longer than 20 characters once trimmed, is
        ' blanked in the textbox itself. The blank is then saved, and the security prompt below
        ' sees it as empty.
        If InStr(sms_name.Text, "@") > 0 Then
            sms_name.Text = ""
        End If
        If Len(Trim(sms_name.Text)) > 20 Then
            sms_name.Text = ""
        End If

        ' The return number is trimmed and then has every space removed, so " 04 12 345 " is
        ' stored as "0412345".
        Dim A As String = Trim(Sms_address.Text)
        A = A.Replace(" ", "")
        DB_Global_Edit_Single.EditGSE("SMS_option", 0, temp)
        DB_Global_Edit_Single.EditGSE("SMS_Name", 0, Trim(sms_name.Text))
        DB_Global_Edit_Single.EditGSE("SMS_Password", 0, Trim(sms_password.Text))
        DB_Global_Edit_Single.EditGSE("SMS_Return_Number", 0, A)
        DB_Global_Edit_Single.EditGSE("SMS_Area", 0, Trim(Area_code.Text))
        DB_Global_Edit_Single.EditGSE("SMS_Cost", 0, Trim(Cost.Text))
        DB_Global_Edit_Single.EditGSE("SMS_First_Digits", 0, Trim(First_digits.Text))
        DB_Global_Edit_Single.EditGSE("SMS_Local_Area", 0, Trim(Local_Area.Text))
        DB_Global_Edit_Single.EditGSE("SMS_Low_Amount", 0, Trim(low_amount.Text))
        DB_Global_Edit_Single.SaveGSE()
        ' Both local .dat files are deleted after the table is saved, whether or not they exist.
        If System.IO.File.Exists(local_setting_path & "SMS_Setup_Remember.dat") = True Then
            System.IO.File.Delete(local_setting_path & "SMS_Setup_Remember.dat")
        End If
        If System.IO.File.Exists(local_setting_path & "SMS_Setup.dat") = True Then
            System.IO.File.Delete(local_setting_path & "SMS_Setup.dat")
        End If
        ' The information message appears only when security_mode is 0, the name and password are
        ' both non-empty and sms_password_Cha is True. The name is tested after the blanking
        ' above.
        If security_mode = 0 Then
            If Len(sms_name.Text) > 0 And Len(sms_password.Text) > 0 Then
                If sms_password_Cha = True Then
                    MsgBox("Please note you have security within Pastoral Care turned 'OFF' and you have just setup an SMS account, it is strongly recommended that you turn security 'ON' so that only those people with the correct security level can send SMS's", 64, "SMS Information")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Disposes the logo image first, then the form itself, once closing can no longer be
    ''' cancelled.
    ''' </summary>
    Private Sub Global_setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Name_Tag_Logo.Dispose()
        Dispose()
    End Sub

    ''' <summary>
    ''' Validation and saving happen here so a failed check can keep the form open. Each check sets
    ''' e.Cancel and exits on its first failure, so only one message is shown per close attempt.
    ''' </summary>
    Private Sub Global_setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Holds the MsgBox return value and is reused as the loop index for the tracking
            ' grids.
            Dim X As Integer
            ' When cancel is not 0, nothing is checked or saved and the form simply closes.
            If cancel = 0 Then
                ' The email address and name are required only when an SMTP server has been
                ' entered. Style 64 shows the information icon.
                If Len(Trim(smtp.Text)) > 0 Then
                    If Len(Trim(Email_Address.Text)) = 0 Then
                        X = MsgBox("You need to enter 'Your Email' address setting for email'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Email_Name.Text)) = 0 Then
                        X = MsgBox("You need to enter 'Your Name' in the setting for email'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' With server authentication ticked, both the user name and the password must be
                ' filled in. Only the password check moves focus to its box.
                If Server_Authentication.Checked = True Then
                    If Len(Trim(Mail_User_Name.Text)) = 0 Then
                        MsgBox("Please enter the Username needed to access your internet mail server in the email setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Mail_Password.Text)) = 0 Then
                        MsgBox("Please enter the 'Password' needed to access your internet mail server in the email setup area", 64, Pc)
                        Mail_Password.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' A port number is required only when automatic port/SSL is off.
                If Auto_Port_SSL.Checked = False Then
                    If Len(Trim(Port.Text)) = 0 Then
                        MsgBox("Please enter the 'Port' number used for sending emails through in the email setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' The SMS block applies once either the user name or the password has text. After
                ' that, the return number, cost, area code and low-credit amount are all required.
                If Len(Trim(sms_name.Text)) > 0 Or Len(Trim(sms_password.Text)) > 0 Then
                    If Len(Trim(sms_name.Text)) = 0 Then
                        X = MsgBox("You need to enter a SMS User Name before exiting this setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(sms_password.Text)) = 0 Then
                        X = MsgBox("You need to enter a SMS Password before exiting this setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Sms_address.Text)) = 0 Then
                        X = MsgBox("You need to enter a return mobile number in the SMS area before saving this file, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Cost.Text)) = 0 Then
                        X = MsgBox("You need to enter the cost amount per SMS sent", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Area_code.Text)) = 0 Then
                        X = MsgBox("You need to enter your international area code in the SMS setup area, Australia is 61, New Zealand is 64", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Val reads the leading number, so "abc" or "0.00" gives 0 and is rejected,
                    ' while "2.50" passes.
                    If Val(low_amount.Text) = 0 Then
                        X = MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The local area code is required only when Option1 is selected.
                    If Option1.Checked = True Then
                        If Len(Trim(Local_Area.Text)) = 0 Then
                            X = MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area", 64, Pc)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                End If
                ' Each change flag uses -1 for true. The saves run in this fixed order before the
                ' tracking grids are checked, so a grid error can stop the close after earlier
                ' sections are already written. The shown save routines do not reset their flags,
                ' so those sections are written again on the next attempt.
                If audio_note_change = -1 Then
                    audio_save()
                End If
                If startup_table_change = -1 Then
                    startup_change()
                End If
                If Email_Change = -1 Then
                    Email_Save()
                End If
                If email_Sender_change = -1 Then
                    email_sender_save()
                End If
                If Church_Name_Change = -1 Then
                    church_Name_Save()
                End If
                If Email_tracking_change = -1 Then
                    For X = 0 To Email_tracking.Rows.Count - 1
                        ' A row counts as entered if any of its first three cells holds non-blank
                        ' text. Fully blank rows, such as the grid's new row, are skipped. An
                        ' entered row must then have all three cells filled.
                        If Len(Trim(Email_tracking.Rows(X).Cells(0).Value)) > 0 Or Len(Trim(Email_tracking.Rows(X).Cells(1).Value)) > 0 Or Len(Trim(Email_tracking.Rows(X).Cells(2).Value)) > 0 Then
                            If Len(Trim(Email_tracking.Rows(X).Cells(0).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a Email tracking record without entering a persons surname, please add the persons surname before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                            If Len(Trim(Email_tracking.Rows(X).Cells(1).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a Email tracking record without entering a persons given name, please add the persons given name before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                            If Len(Trim(Email_tracking.Rows(X).Cells(2).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a Email tracking record without entering the persons email address, please add the persons email address before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                        End If
                    Next
                    ' Runs only after every row passes, so a partly filled row never reaches the
                    ' table.
                    Email_tracking_Save()
                End If
                If SMS_Change = -1 Then
                    SMS_Save()
                End If
                ' Applies the same row rule as the email grid, with the mobile number in the third
                ' cell.
                If sms_tracking_change = -1 Then
                    For X = 0 To SMS_Tracking.Rows.Count - 1
                        If Len(Trim(SMS_Tracking.Rows(X).Cells(0).Value)) > 0 Or Len(Trim(SMS_Tracking.Rows(X).Cells(1).Value)) > 0 Or Len(Trim(SMS_Tracking.Rows(X).Cells(2).Value)) > 0 Then
                            If Len(Trim(SMS_Tracking.Rows(X).Cells(0).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a SMS tracking record without entering a persons surname, please add the persons surname before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                            If Len(Trim(SMS_Tracking.Rows(X).Cells(1).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a SMS tracking record without entering a persons given name, please add the persons given name before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                            If Len(Trim(SMS_Tracking.Rows(X).Cells(2).Value)) = 0 Then
                                e.Cancel = True
                                MsgBox("You have entered a SMS tracking record without entering the persons mobile number, please add the persons email mobile number before continuing", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                        End If
                    Next
                    sms_tracking_Save()
                End If
                If mapping_change = -1 Then
                    mapping_save()
                End If
                If splash_change = -1 Then
                    splash_save()
                End If
                ' The selected index is captured before update_label and restored after it, so the
                ' list keeps its selection. update_in_process stays at -1 for the duration of the
                ' call. Label_change is cleared here, unlike most other flags.
                If Current_label_pos > -1 Then
                    If Label_change = -1 Then
                        Dim Y As Integer = Labels.SelectedIndex
                        update_in_process = -1
                        update_label(Current_label_pos, Labels.SelectedItem.ToString)
                        Labels.SelectedIndex = Y
                        update_in_process = 0
                        Label_change = 0
                    End If
                End If
                ' Runs regardless of the block above, after any pending label edit has been
                ' applied.
                If Need_to_update_label_to_DB = -1 Then
                    Save_Label()
                End If
                ' Follows the same capture, update and restore sequence as the label block, using
                ' the name tag list.
                If Current_Tag_pos > -1 Then
                    If Tag_change = -1 Then
                        Dim Y As Integer = NameTag.SelectedIndex
                        update_in_process = -1
                        update_tag(Current_Tag_pos, NameTag.SelectedItem.ToString)
                        NameTag.SelectedIndex = Y
                        update_in_process = 0
                        Tag_change = 0
                    End If
                End If
                If Need_to_update_tag_to_DB = -1 Then
                    Save_Name_tag()
                End If

            End If
        Catch ex As Exception
            ' Any exception ends the remaining saves and is passed to err with an empty message.
            ' e.Cancel is still False at that point, so the form goes on to close.
            Dim EM As String = ""
            err("Global Setup Close", ex, EM, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Stores the sender setting as -1 or 0 in Spare4_integer of Tbl_startup row 0, and mirrors it
    ''' in Email_Pre_Sender_Setup.
    ''' </summary>
    Public Sub email_sender_save()
        DB_Global_Edit_Single.OpenGSE("Tbl_startup")
        If Enable_Sender.Checked = True Then
            Email_Pre_Sender_Setup = -1
            DB_Global_Edit_Single.EditGSE("Spare4_integer", 0, -1)
        Else
            Email_Pre_Sender_Setup = 0
            DB_Global_Edit_Single.EditGSE("Spare4_integer", 0, 0)
        End If
        DB_Global_Edit_Single.SaveGSE()
    End Sub

    ''' <summary>
    ''' The setting is kept only as a file: it exists when the box is ticked and is deleted when the
    ''' box is cleared. The one line written into it is not what marks the setting.
    ''' </summary>
    Public Sub splash_save()
        Dim batchFilePath As String = Global_Path & "\Splash_Transition.dat"
        If Splash_Transition.Checked = True Then
            Disable_splash_transition = -1
            ' An existing file is left untouched, so ticking the box again does not rewrite it.
            If Not System.IO.File.Exists(batchFilePath) Then
                Dim sw As System.IO.StreamWriter
                sw = New System.IO.StreamWriter(batchFilePath)
                sw.WriteLine("Transition OFF")
                sw.Close()
                sw.Dispose()
            End If
        Else
            Disable_splash_transition = 0
            If System.IO.File.Exists(batchFilePath) Then
                System.IO.File.Delete(batchFilePath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the general start-up options to row 0 of Tbl_startup and updates the matching global
    ''' variables.
    ''' </summary>
    Public Sub startup_change()
        DB_Global_Edit_Single.OpenGSE("Tbl_startup")
        If Audio_note_Active.Checked = True Then
            Play_audio_note = -1
            DB_Global_Edit_Single.EditGSE("audio_prompt", 0, -1)
        Else
            Play_audio_note = 0
            DB_Global_Edit_Single.EditGSE("audio_prompt", 0, 0)
        End If
        ' The stored value is the reverse of the checkbox: ticked gives 0 and unticked gives -1.
        If Aussy.Checked = True Then
            address_format = 0
        Else
            address_format = -1
        End If

        ' Enforces a minimum of 5. "3" or "abc" (which Val reads as 0) become 5 in both the
        ' textbox and compacting_total, while "12" stays 12.
        If Val(compact_A.Text) < 5 Then compact_A.Text = 5
        compacting_total = Val(compact_A.Text)

        DB_Global_Edit_Single.EditGSE("address_format", 0, address_format)
        DB_Global_Edit_Single.EditGSE("compacting_total", 0, compacting_total)
        DB_Global_Edit_Single.EditGSE("Backup_Path", 0, Backup_Default_Path)
        DB_Global_Edit_Single.EditGSE("Export_Path", 0, Export_Default_Path)
        DB_Global_Edit_Single.EditGSE("Export_Path_Option", 0, Default_Export.Checked)
        DB_Global_Edit_Single.EditGSE("Disable_Portrait", 0, Disable_portrait.Checked)
        If no_printer.Checked = True Then
            No_printer_installed = -1
        Else
            No_printer_installed = 0
        End If
        If Address_book_option.Checked = True Then
            Main_menu_decease_archive = -1
        Else
            Main_menu_decease_archive = 0
        End If

        DB_Global_Edit_Single.EditGSE("Spare1_integer", 0, No_printer_installed)
        DB_Global_Edit_Single.EditGSE("Main_Menu_Address_book", 0, Main_menu_decease_archive)

        ' F_Family ticked stores 0, which sets Format_Family_Mode to -1. Unticked stores -1, which
        ' sets it to 0.
        Dim X As Integer
        If F_Family.Checked = True Then
            X = 0
        Else
            X = -1
        End If
        DB_Global_Edit_Single.EditGSE("Default_Format", 0, X)
        Default_Report_Format = X
        If Default_Report_Format = 0 Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If
        Disable_portrait_display = Disable_portrait.Checked
        Export_Path_Option = Default_Export.Checked
        ' The colour is stored by name through Get_Color_Name, and the same name becomes
        ' Current_Active_Tab_colour.
        Dim Temp As String = Get_Color_Name(Active_colour)
        DB_Global_Edit_Single.EditGSE("Active_colour", 0, Temp)
        Current_Active_Tab_colour = Temp
        DB_Global_Edit_Single.SaveGSE()
    End Sub

    ''' <summary>
    ''' Saves three map tables in turn, each with its own OpenGSE and SaveGSE, and copies the scale
    ''' texts into the map globals at the end.
    ''' </summary>
    Public Sub mapping_save()
        DB_Global_Edit_Single.OpenGSE("Tbl_Map_Landmark")
        ' The landmark table is emptied and rebuilt in grid order. A row is kept only if all three
        ' cells have non-zero length. The length is not trimmed, so a single space counts as
        ' filled.
        DB_Global_Edit_Single.DeleteAllRowsGSE()

        For X As Integer = 0 To Mapping_landmark.Rows.Count - 1
            Dim A As String = Mapping_landmark.Rows(X).Cells(0).Value
            Dim b As String = Mapping_landmark.Rows(X).Cells(1).Value
            Dim c As String = Mapping_landmark.Rows(X).Cells(2).Value
            If Len(A) > 0 And Len(b) > 0 And Len(c) > 0 Then
                DB_Global_Edit_Single.AddRowGSE()
                DB_Global_Edit_Single.RowDataGSE("Landmark", A)
                DB_Global_Edit_Single.RowDataGSE("Map", b)
                DB_Global_Edit_Single.RowDataGSE("Ref", c)
                DB_Global_Edit_Single.UpdateRowGSE()
            End If
        Next
        DB_Global_Edit_Single.SaveGSE()

        DB_Global_Edit_Single.OpenGSE("tbl_map_config")

        ' This flag is also inverted: ticked stores 0 and sets Map_Alpha_top to 0, while unticked
        ' stores True and sets it to -1.
        If Alpha_top.Checked = True Then
            DB_Global_Edit_Single.EditGSE("Alpha_top", 0, 0)
            Map_Alpha_top = 0
        Else
            DB_Global_Edit_Single.EditGSE("Alpha_top", 0, True)
            Map_Alpha_top = -1
        End If

        DB_Global_Edit_Single.EditGSE("grid_width", 0, Trim(map_km.Text))
        DB_Global_Edit_Single.EditGSE("top_scale", 0, Trim(map_top.Text))
        DB_Global_Edit_Single.EditGSE("side_scale", 0, Trim(map_side.Text))
        If bypass_y.Checked = True Then
            DB_Global_Edit_Single.EditGSE("bypass_i", 0, True)
            Map_bypass_I_O = -1
        Else
            DB_Global_Edit_Single.EditGSE("bypass_i", 0, False)
            Map_bypass_I_O = 0
        End If

        DB_Global_Edit_Single.SaveGSE()

        ' The Position Legend's layout: map_pos row x as the table's row x, column y as Row<y>, as the start reads it.
        DB_Global_Edit_Single.OpenGSE("tbl_Map_layout")
        DB_Global_Edit_Single.DeleteAllRowsGSE()
        ' Rebuilds a 9 by 11 layout: rows 0 to 8 of map_pos become nine table rows, each with
        ' fields Row0 to Row10.
        For X As Integer = 0 To 8
            DB_Global_Edit_Single.AddRowGSE()
            For Y As Integer = 0 To 10
                DB_Global_Edit_Single.RowDataGSE("Row" & Y, map_pos(X, Y))
            Next
            DB_Global_Edit_Single.UpdateRowGSE()
        Next
        DB_Global_Edit_Single.SaveGSE()
        ' The globals take the trimmed texts only after all three tables have been saved.
        Map_top_scale = Trim(map_top.Text)
        Map_side_scale = Trim(map_side.Text)
        Map_scale_width = Trim(map_km.Text)
    End Sub

    ''' <summary>
    ''' Clears tbl_audio_note and writes one row per list item, taking the file name and description
    ''' from ListItemD12 and ListDesc. An empty list leaves the table empty.
    ''' </summary>
    Public Sub audio_save()

        DB_Global_Edit_Single.OpenGSE("tbl_audio_note")
        DB_Global_Edit_Single.DeleteAllRowsGSE()
        For X As Integer = 0 To Audio_Notes.Items.Count - 1
            DB_Global_Edit_Single.AddRowGSE()
            DB_Global_Edit_Single.RowDataGSE("File_Name", ListItemD12(Audio_Notes, X))
            DB_Global_Edit_Single.RowDataGSE("Description", ListDesc(Audio_Notes, X))
            DB_Global_Edit_Single.UpdateRowGSE()
        Next
        DB_Global_Edit_Single.SaveGSE()
    End Sub

    ''' <summary>
    ''' Clears the table and adds only entered rows, using the same any-of-three test as
    ''' FormClosing, so fully blank rows are dropped.
    ''' </summary>
    Public Sub Email_tracking_Save()

        DB_Global_Edit_Single.OpenGSE("Tbl_email_tracking")
        DB_Global_Edit_Single.DeleteAllRowsGSE()
        For X As Integer = 0 To Email_tracking.Rows.Count - 1
            If Len(Trim(Email_tracking.Rows(X).Cells(0).Value)) > 0 Or Len(Trim(Email_tracking.Rows(X).Cells(1).Value)) > 0 Or Len(Trim(Email_tracking.Rows(X).Cells(2).Value)) > 0 Then
                DB_Global_Edit_Single.AddRowGSE()
                DB_Global_Edit_Single.RowDataGSE("Surname", Email_tracking.Rows(X).Cells(0).Value)
                DB_Global_Edit_Single.RowDataGSE("Given", Email_tracking.Rows(X).Cells(1).Value)
                DB_Global_Edit_Single.RowDataGSE("Email", Email_tracking.Rows(X).Cells(2).Value)
                ' Column 3 goes through Val, so a blank or non-numeric tag is stored as 0.
                DB_Global_Edit_Single.RowDataGSE("Tag", Val(Email_tracking.Item(3, X).Value))
                DB_Global_Edit_Single.UpdateRowGSE()
            End If
        Next
        DB_Global_Edit_Single.SaveGSE()
    End Sub

    ''' <summary>
    ''' Does the same for SMS tracking, storing the third cell as Mobile.
    ''' </summary>
    Public Sub sms_tracking_Save()

        DB_Global_Edit_Single.OpenGSE("Tbl_sms_tracking")
        DB_Global_Edit_Single.DeleteAllRowsGSE()
        For X As Integer = 0 To SMS_Tracking.Rows.Count - 1
            If Len(Trim(SMS_Tracking.Rows(X).Cells(0).Value)) > 0 Or Len(Trim(SMS_Tracking.Rows(X).Cells(1).Value)) > 0 Or Len(Trim(SMS_Tracking.Rows(X).Cells(2).Value)) > 0 Then
                DB_Global_Edit_Single.AddRowGSE()
                DB_Global_Edit_Single.RowDataGSE("Surname", SMS_Tracking.Rows(X).Cells(0).Value)
                DB_Global_Edit_Single.RowDataGSE("Given", SMS_Tracking.Rows(X).Cells(1).Value)
                DB_Global_Edit_Single.RowDataGSE("Mobile", SMS_Tracking.Rows(X).Cells(2).Value)
                ' As in the email grid, Val turns a blank or non-numeric tag into 0.
                DB_Global_Edit_Single.RowDataGSE("Tag", Val(SMS_Tracking.Item(3, X).Value))
                DB_Global_Edit_Single.UpdateRowGSE()
            End If
        Next
        DB_Global_Edit_Single.SaveGSE()
    End Sub

    ''' <summary>
    ''' Passes every key press, together with the form's Tag, to LoadHelpKey.
    ''' </summary>
    Private Sub Global_setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

End Class
