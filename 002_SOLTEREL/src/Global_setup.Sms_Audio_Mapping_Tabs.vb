' Event handlers for the email, church name, SMS, audio note, mapping, label and tag areas of the
' global setup form. Most handlers do one small job: they set a per-area change flag such as
' Email_Change, SMS_Change, audio_note_change, mapping_change, Label_change, Tag_change or
' startup_table_change, or they pass keystrokes to a shared filter helper. The grid and list
' handlers reorder or delete rows of Email_tracking, SMS_Tracking, Mapping_landmark and
' Audio_Notes, and ask the user to confirm before any removal. A mapping reference edit takes two
' steps: CellValidating checks the text, upper-cases it into Final_ref and sets Update_record,
' then CellValidated writes it into the cell. Each audio note entry points to a file under
' Audio_Path, so deleting an entry also deletes its file.
Imports System.IO
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each email handler only raises Email_Change. All six email fields and the chunking check box
    ''' share this one flag, so an edit to any of them marks the whole email area as changed.
    ''' </summary>
    Private Sub Chunking_CheckedChanged(sender As Object, e As EventArgs) Handles Chunking.CheckedChanged
        Email_Change = True
    End Sub
    Private Sub Email_Address_TextChanged(sender As Object, e As EventArgs) Handles Email_Address.TextChanged
        Email_Change = True
    End Sub
    Private Sub Email_Name_TextChanged(sender As Object, e As EventArgs) Handles Email_Name.TextChanged
        Email_Change = True
    End Sub
    Private Sub Email_Delay_Email_TextChanged(sender As Object, e As EventArgs) Handles Email_Delay_Email.TextChanged
        Email_Change = True
    End Sub
    Private Sub Email_delay_Time_TextChanged(sender As Object, e As EventArgs) Handles Email_delay_Time.TextChanged
        Email_Change = True
    End Sub
    Private Sub Email_Restriction_Amount_TextChanged(sender As Object, e As EventArgs) Handles Email_Restriction_Amount.TextChanged
        Email_Change = True
    End Sub
    ''' <summary>
    ''' All seven church name boxes share this handler. It passes the key event, the key_order
    ''' sequence and this form to Check_Return_Esc_Move, so the boxes follow one common keyboard
    ''' order.
    ''' </summary>
    Private Sub Church1_KeyDown(sender As Object, e As KeyEventArgs) Handles Church1.KeyDown, Church2.KeyDown, Church3.KeyDown, Church4.KeyDown, Church5.KeyDown, Church6.KeyDown, Church7.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    ''' <summary>
    ''' One flag covers all seven church boxes and does not record which box changed.
    ''' </summary>
    Private Sub Church1_TextChanged(sender As Object, e As EventArgs) Handles Church1.TextChanged, Church2.TextChanged, Church3.TextChanged, Church4.TextChanged, Church5.TextChanged, Church6.TextChanged, Church7.TextChanged
        Church_Name_Change = True
    End Sub
    Private Sub track_given_TextChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        ' The empty check has to come first, because with no rows CurrentRow has no row to index
        ' in the next test.
        If Email_tracking.Rows.Count = 0 Then
            MsgBox("No records available for deleting", vbInformation, Pc)
            Exit Sub
        End If
        ' The current row counts only when it is also selected. A row that merely holds the cell
        ' cursor is refused, so the user must highlight it.
        If Email_tracking.Rows(Email_tracking.CurrentRow.Index).Selected = False Then
            MsgBox("Please select a row for deleting first", vbInformation, Pc)
            Exit Sub
        End If
        Dim responce As MsgBoxResult = MsgBox("Do you wish to remove the current selected record?", vbQuestion + vbYesNo, Pc)
        If responce = vbYes Then
            ' The flag is set only on a Yes answer, so cancelling leaves both the grid and its
            ' flag untouched.
            Email_tracking_change = True
            Email_tracking.Rows.RemoveAt(Email_tracking.CurrentRow.Index)
        End If
    End Sub
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' Email_tracking_change is set before GridMoveRowUp runs, so the flag is raised whether or
        ' not the move reports success.
        Email_tracking_change = True
        If GridMoveRowUp(Email_tracking) = True Then
            Email_tracking_change = True
        End If
    End Sub
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        ' Only a move that GridMoveRowDown reports as done marks the list changed; a refused move
        ' leaves the flag as it was.
        If GridMoveRowDown(Email_tracking) = True Then
            Email_tracking_change = True
        End If
    End Sub
    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
    End Sub
#Region "SMS START"
    ''' <summary>
    ''' CheckedChanged fires for the radio button being cleared as well as for the one being set, so
    ''' each option handler acts only when its own button becomes checked. Option1 fixes the
    ''' two-digit area code at "61" and First_digits at "04", locks both, and opens Local_Area for
    ''' entry. The message in btn_test_sms_Click names 61 as Australia.
    ''' </summary>
    Private Sub Option1_CheckedChanged(sender As Object, e As EventArgs) Handles Option1.CheckedChanged
        If Option1.Checked = True Then
            SMS_Change = True
            Area_code.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Area_code.MaxLength = 2
            Label21.Enabled = True
            Local_Area.Enabled = True
            Label20.Enabled = True
            Area_code.Text = "61"
            First_digits.Text = "04"
            First_digits.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Option2 fixes the area code at "64" and First_digits at "02", and also locks Local_Area, so
    ''' none of the three number parts can be edited.
    ''' </summary>
    Private Sub Option2_CheckedChanged(sender As Object, e As EventArgs) Handles Option2.CheckedChanged
        If Option2.Checked = True Then
            SMS_Change = True
            Area_code.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Label21.Enabled = False
            Local_Area.Enabled = False
            Label20.Enabled = False
            Area_code.Text = "64"
            Area_code.MaxLength = 2
            First_digits.Text = "02"
            First_digits.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
            ' The loading_sms check hides this notice while saved settings are being put back onto
            ' the form, so the message appears only when the user picks the option.
            If loading_sms <> True Then
                MsgBox("Please note that for New Zealand the service of converting txt to voice is not available in New Zealand, so the options for sending an SMS to a landline phone will be grayed out so that they cannot be selected. Full service of sending txt's to mobiles is available in New Zealand", vbInformation, Pc)
            End If
        End If
    End Sub
    Private Sub Option3_CheckedChanged(sender As Object, e As EventArgs) Handles Option3.CheckedChanged
        ' Option3 is the only option that leaves Area_code and First_digits open for typing. It
        ' raises MaxLength to 3 so a three-digit country code fits. Any text an earlier option
        ' wrote stays until the user edits it.
        If Option3.Checked = True Then
            SMS_Change = True
            Area_code.Enabled = True
            Label18.Enabled = True
            Label19.Enabled = True
            Area_code.MaxLength = 3
            Label21.Enabled = False
            Local_Area.Enabled = False
            Label20.Enabled = False
            First_digits.Enabled = True
            Label23.Enabled = True
            Label22.Enabled = True
            If loading_sms <> True Then
                MsgBox("Please note that for other countries the service of converting txt to voice is not available for landlines, so the options for sending an SMS to a landline phone will be grayed out so that they cannot be selected. Full service of sending txt's to mobiles is available in other countries", vbInformation, Pc)
            End If
        End If
    End Sub
    Private Sub Local_Area_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Local_Area.KeyPress
        ' Numbers_Only filters keystrokes for the numeric SMS fields. These calls pass False,
        ' while map_km below passes True.
        Numbers_Only(e, False)
    End Sub
    Private Sub Local_Area_TextChanged(sender As Object, e As EventArgs) Handles Local_Area.TextChanged
        SMS_Change = True
    End Sub
    Private Sub First_digits_KeyPress(sender As Object, e As KeyPressEventArgs) Handles First_digits.KeyPress
        Numbers_Only(e, False)
    End Sub
    Private Sub First_digits_TextChanged(sender As Object, e As EventArgs) Handles First_digits.TextChanged
        SMS_Change = True
    End Sub
    Private Sub low_amount_KeyDown(sender As Object, e As KeyEventArgs) Handles low_amount.KeyDown
    End Sub
    Private Sub low_amount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles low_amount.KeyPress
        Numbers_Only(e, False)
    End Sub
    Private Sub low_amount_TextChanged(sender As Object, e As EventArgs) Handles low_amount.TextChanged
        SMS_Change = True
    End Sub
    Private Sub sms_name_TextChanged(sender As Object, e As EventArgs) Handles sms_name.TextChanged
        SMS_Change = True
    End Sub
    Private Sub sms_password_TextChanged(sender As Object, e As EventArgs) Handles sms_password.TextChanged
        SMS_Change = True
    End Sub
    Private Sub Sms_address_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sms_address.KeyPress
        ' Character code 32 is a space, so spaces are dropped as they are typed. Letters and other
        ' characters still pass, which lets the field hold a description as well as a number.
        If Asc(e.KeyChar) = 32 Then e.Handled = True
    End Sub
    Private Sub Sms_address_TextChanged(sender As Object, e As EventArgs) Handles Sms_address.TextChanged
        SMS_Change = True
    End Sub
    Private Sub Cost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cost.KeyPress
        ' Cost accepts digits, backspace and one decimal point. A point is refused when the box is
        ' empty or already holds one: typing "." into "" or into "1.5" is blocked, while typing it
        ' into "12" gives "12.". The checks look at the whole Text, not at the caret position.
        On Error Resume Next
        If Asc(e.KeyChar) = 46 Then
            If Len(Trim(Cost.Text)) = 0 Then
                e.Handled = True
                Exit Sub
            End If
            If InStr(Cost.Text, ".") > 0 Then
                e.Handled = True
                Exit Sub
            End If
        End If
        ' An allowed point (46) and backspace (8) leave here before the digit range test, which
        ' would otherwise reject both because their codes are below 48.
        If Asc(e.KeyChar) = 46 Then Exit Sub
        If Asc(e.KeyChar) = 8 Then Exit Sub
        ' The comma (44) is refused here. Every other code outside 48 to 57, the digits "0" to
        ' "9", is refused by the range test below.
        If Asc(e.KeyChar) = 44 Then e.Handled = True
        If Asc(e.KeyChar) < 48 Then
            e.Handled = True
        ElseIf Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Cost_TextChanged(sender As Object, e As EventArgs) Handles Cost.TextChanged
        SMS_Change = True
    End Sub
    Private Sub Area_code_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Area_code.KeyPress
        Numbers_Only(e, False)
    End Sub
    Private Sub Area_code_TextChanged(sender As Object, e As EventArgs) Handles Area_code.TextChanged
        SMS_Change = True
    End Sub
    Private Sub btn_sms_setup_Click(sender As Object, e As EventArgs) Handles btn_sms_setup.Click
        ' Opens the help entry chosen by the string "24" passed to Help_Setup.load_specific_help.
        Help_Setup.load_specific_help("24")
    End Sub
    Private Sub btn_sms_account_Click(sender As Object, e As EventArgs) Handles btn_sms_account.Click
        sms_Register.ShowDialog()
    End Sub
    Private Sub SMS_btn_up_Click(sender As Object, e As EventArgs) Handles SMS_btn_up.Click
        ' The SMS tracking move buttons raise sms_tracking_change before moving and ignore the
        ' Boolean returned by the grid helper, so the flag is set even when no row moves.
        sms_tracking_change = True
        GridMoveRowUp(SMS_Tracking)
    End Sub
    Private Sub Sms_btn_down_Click(sender As Object, e As EventArgs) Handles Sms_btn_down.Click
        sms_tracking_change = True
        GridMoveRowDown(SMS_Tracking)
    End Sub
    Private Sub Sms_btn_Delete_Click(sender As Object, e As EventArgs) Handles Sms_btn_Delete.Click
        ' The guards run in the same order as the email delete: the grid must not be empty, the
        ' current row must also be selected, and the user must answer Yes.
        If SMS_Tracking.Rows.Count = 0 Then
            MsgBox("No records available for deleting", vbInformation, Pc)
            Exit Sub
        End If
        If SMS_Tracking.Rows(SMS_Tracking.CurrentRow.Index).Selected = False Then
            MsgBox("Please select a row for deleting first", vbInformation, Pc)
            Exit Sub
        End If
        Dim responce As MsgBoxResult = MsgBox("Do you wish to remove the current selected record?", vbQuestion + vbYesNo, Pc)
        If responce = vbYes Then
            sms_tracking_change = True
            SMS_Tracking.Rows.RemoveAt(SMS_Tracking.CurrentRow.Index)
        End If
    End Sub
    Private Sub btn_test_sms_Click(sender As Object, e As EventArgs) Handles btn_test_sms.Click
        ' The account checks run only when a user name or password has been typed; if both are
        ' blank, the test dialog opens straight away. Once either is present, each field below is
        ' checked in order, and the first failure shows its message and stops.
        If Len(Trim(sms_name.Text)) > 0 Or Len(Trim(sms_password.Text)) > 0 Then
            If Len(Trim(sms_name.Text)) = 0 Then
                MsgBox("You need to enter a SMS User Name before sending a test SMS", vbInformation, Pc)
                Exit Sub
            End If
            If Len(Trim(sms_password.Text)) = 0 Then
                MsgBox("You need to enter a SMS Password before sending a test SMS", vbInformation, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_address.Text)) = 0 Then
                MsgBox("You need to enter a return mobile number in the SMS area before sending a test SMS, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", vbInformation, Pc)
                Exit Sub
            End If
            If Len(Trim(Cost.Text)) = 0 Then
                MsgBox("You need to enter the cost amount per SMS sent", vbInformation, Pc)
                Exit Sub
            End If
            If Len(Trim(Area_code.Text)) = 0 Then
                MsgBox("You need to enter your international area code in the SMS setup area before sending a test SMS. Australia is 61, New Zealand is 64", vbInformation, Pc)
                Exit Sub
            End If
            ' Val reads the leading number, so blank or non-numeric text such as "abc" gives 0 and
            ' is rejected, while "5" passes.
            If Val(low_amount.Text) = 0 Then
                MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$ before sending a test SMS", vbInformation, Pc)
                Exit Sub
            End If
            ' Local_Area is required only under Option1, the one option that enables it.
            If Option1.Checked = True Then
                If Len(Trim(Local_Area.Text)) = 0 Then
                    MsgBox("You need to enter your local area code for landline telephones in Australia before sending a test SMS", vbInformation, Pc)
                    Exit Sub
                End If
            End If
        End If
        ' PassA receives the return address only when Val finds a positive leading number, for
        ' example "12345". A text description such as "Church" gives Val 0, so PassA becomes "".
        If Val(Sms_address.Text) > 0 Then
            PassA = Trim(Sms_address.Text)
        Else
            PassA = ""
        End If
        Global_SMS_Test.ShowDialog()
        ' SMS_Contact opens afterwards only when pass1 reads 0 after Global_SMS_Test has closed.
        If pass1 = 0 Then
            SMS_Contact.ShowDialog()
        End If
    End Sub
#End Region
    Private Sub Email_Tracking_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs)
    End Sub
    Private Sub SMS_Tracking_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs)
    End Sub
    Private Sub Email_Address_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_Address.Validating
        ' An empty address is allowed. A non-empty one that Test_Email_Format scores as 0 cancels
        ' validation, which keeps focus in the box until the text passes or is cleared.
        If Len(Trim(Email_Address.Text)) > 0 Then
            If Test_Email_Format(Trim(Email_Address.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btn_Make_Recording_Click(sender As Object, e As EventArgs) Handles btn_Make_Recording.Click
        ' pass1 is zeroed before the dialog so a value left by an earlier dialog is not read as
        ' the recorder's answer. Any pending list edits are saved through audio_save, and their
        ' flag is cleared, before the recorder opens.
        pass1 = 0
        If audio_note_change = True Then
            audio_save()
            audio_note_change = False
        End If
        Editor_Audio_Record.ShowDialog()
        ' When the recorder reports through pass1, the list is marked changed and refilled by
        ' load_audio_notes.
        If pass1 = True Then
            audio_note_change = True
            load_audio_notes()
        End If
    End Sub
    Private Sub Btn_Play_Click(sender As Object, e As EventArgs) Handles Btn_Play.Click
        If Audio_Notes.SelectedIndex > -1 Then
            ' The stored part returned by ListItemD12 is appended to Audio_Path to form the full
            ' file path. If that file is missing, the handler stops here with a message instead of
            ' handing the player a bad path.
            Dim Path1 As String = ListItemD12(Audio_Notes, True)
            If File.Exists(Audio_Path & Path1) = False Then
                MsgBox("This audio file no longer exists with Pastoral Care data files as unable to be played", vbInformation, Pc)
                Exit Sub
            End If
            ' Load reads the file synchronously, and Play then starts it on a separate thread, so
            ' the form stays responsive while the sound plays.
            Dim Playsound As New Media.SoundPlayer With {.SoundLocation = (Audio_Path & Path1)}
            Playsound.Load()
            Playsound.Play()
        Else
            MsgBox("Please select an audio note to play", vbInformation, Pc)
        End If
    End Sub

    Private Sub Btn_Audio_up_Click(sender As Object, e As EventArgs) Handles Btn_Audio_up.Click
        ' The audio list is marked changed only when Move_Up or Move_Down reports that an item
        ' moved.
        If Move_Up(Audio_Notes) = True Then
            audio_note_change = True
        End If
    End Sub
    Private Sub Btn_audio_down_Click(sender As Object, e As EventArgs) Handles Btn_audio_down.Click
        If Move_Down(Audio_Notes) = True Then
            audio_note_change = True
        End If
    End Sub

    Private Sub Btn_audio_delete_Click(sender As Object, e As EventArgs) Handles Btn_audio_delete.Click
        If Audio_Notes.SelectedIndex = -1 Then
            MsgBox("Please select a audio note to remove first", vbInformation, Pc)
            Exit Sub
        End If
        Dim responce As MsgBoxResult = MsgBox("Please confirm that you wish to remove the selected item", vbCritical + vbQuestion + vbYesNo, Pc)
        If responce = vbNo Then Exit Sub
        ' The index and the file part are read before RemoveAt, because after the removal the
        ' selection no longer points at this item.
        Dim Temp_Index As Integer = Audio_Notes.SelectedIndex
        Dim TempC As String = ListItemD12(Audio_Notes, True)
        Audio_in.Text = ""
        Audio_Notes.Items.RemoveAt(Audio_Notes.SelectedIndex)
        audio_note_change = True
        ' The file under Audio_Path is deleted along with the list entry, when that file exists.
        If File.Exists(Audio_Path & TempC) = True Then
            File.Delete(Audio_Path & TempC)
        End If
        ' The selection moves to the item before the removed one, or to the new first item when
        ' the first was removed. With three items, removing index 2 selects index 1, and removing
        ' index 0 selects index 0.
        If Audio_Notes.Items.Count > 0 Then
            If Temp_Index = 0 Then Temp_Index = 1
            Audio_Notes.SelectedIndex = Temp_Index - 1
        Else
            Audio_Notes.Text = ""
        End If
    End Sub
    Private Sub Audio_Notes_DoubleClick(sender As Object, e As EventArgs) Handles Audio_Notes.DoubleClick
        Btn_Play.PerformClick()
    End Sub
    Private Sub Audio_Notes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Audio_Notes.SelectedIndexChanged
        ' Selecting a note copies its display text into Audio_in for renaming. The rename box and
        ' audio_panel are enabled only while something is selected.
        If Audio_Notes.SelectedIndex > -1 Then
            Audio_in.Text = Audio_Notes.SelectedItem.ToString
        End If
        If Audio_Notes.SelectedIndex > -1 Then
            audio_panel.Enabled = True
            Audio_in.Enabled = True
        Else
            audio_panel.Enabled = False
            Audio_in.Enabled = False
        End If
    End Sub
    Private Sub Audio_note_Active_CheckedChanged(sender As Object, e As EventArgs) Handles Audio_note_Active.CheckedChanged
        ' Changes made while loading is True are ignored, so filling the check box from stored
        ' settings does not set startup_table_change.
        If loading <> True Then startup_table_change = True
    End Sub
    Private Sub Audio_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Audio_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the Enter key from reaching the text box, so it neither beeps
            ' nor inserts a line.
            e.SuppressKeyPress = True
            If Len(Trim(Audio_in.Text)) > 0 And Audio_Notes.SelectedIndex > -1 Then
                audio_note_change = True
                Dim index As Integer = Audio_Notes.SelectedIndex
                ' The renamed entry keeps the Value1 of the old ItemData3; only its display text
                ' comes from Audio_in. Trace with [A, B, C] and index 1: RemoveAt gives [A, C],
                ' Add gives [A, C, B2], and the steps below end with [A, B2, C].
                Dim Bar_Item As String = CType(Audio_Notes.Items(Audio_Notes.SelectedIndex), ItemData3).Value1
                Audio_Notes.Items.RemoveAt(Audio_Notes.SelectedIndex)
                Audio_Notes.Items.Add(New ItemData3(Trim(Audio_in.Text), Bar_Item))
                Audio_Notes.SelectedIndex = Audio_Notes.Items.Count - 1
                ' The rebuilt entry is appended and selected first. Insert then puts it back at
                ' index, and RemoveAt drops the copy now at the end.
                Audio_Notes.Items.Insert(index, Audio_Notes.SelectedItem)
                Audio_Notes.Items.RemoveAt(Audio_Notes.Items.Count - 1)
                Audio_Notes.SelectedIndex = index
                ' Selecting index and then -1 leaves nothing selected, so the SelectedIndexChanged
                ' handler disables the rename box and the panel; the box is then emptied.
                Audio_Notes.SelectedIndex = -1
                Audio_in.Text = ""
            End If
        End If
    End Sub
    Private Sub Audio_in_TextChanged(sender As Object, e As EventArgs) Handles Audio_in.TextChanged
        ' Cap_Toggle runs on every change to the note name; map_top gets the same treatment below.
        Cap_Toggle(Audio_in)
    End Sub
    Private Sub btn_mapping_new_Click(sender As Object, e As EventArgs) Handles btn_mapping_new.Click
        ' Rows.Add returns the new row's index, which is used to place the cell cursor in the
        ' row's first column. BeginEdit(True) opens the editor with its contents selected, so
        ' typing starts at once.
        Dim Index As Integer = Mapping_landmark.Rows.Add()
        Mapping_landmark.CurrentCell = Mapping_landmark(0, Index)
        Mapping_landmark.BeginEdit(True)
        Mapping_landmark.Enabled = True
    End Sub
    Private Sub btn_mapping_up_Click(sender As Object, e As EventArgs) Handles btn_mapping_up.Click
        If GridMoveRowUp(Mapping_landmark) = True Then
            mapping_change = True
        End If
    End Sub
    Private Sub btn_mapping_down_Click(sender As Object, e As EventArgs) Handles btn_mapping_down.Click
        If GridMoveRowDown(Mapping_landmark) = True Then
            mapping_change = True
        End If
    End Sub
    Private Sub btn_mapping_delete_Click(sender As Object, e As EventArgs) Handles btn_mapping_delete.Click
        ' Only a row that is both current and selected can be removed.
        If Mapping_landmark.Rows(Mapping_landmark.CurrentRow.Index).Selected = False Then
            MsgBox("Please select a row for deleting first", vbInformation, Pc)
            Exit Sub
        End If
        Dim responce As MsgBoxResult = MsgBox("Do you wish to remove the current selected record?", vbQuestion + vbYesNo, Pc)
        If responce = vbYes Then
            mapping_change = True
            Mapping_landmark.Rows.RemoveAt(Mapping_landmark.CurrentRow.Index)
        End If
        ' When no rows are left, the move and delete buttons are disabled;
        ' Mapping_landmark_GotFocus enables them again once rows exist.
        If Mapping_landmark.Rows.Count = 0 Then
            btn_mapping_delete.Enabled = False
            btn_mapping_down.Enabled = False
            btn_mapping_up.Enabled = False
        End If
    End Sub
    Private Sub Mapping_landmark_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Mapping_landmark.CellContentClick
    End Sub
    Private Sub Mapping_landmark_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Mapping_landmark.CellEndEdit
    End Sub
    Private Sub Mapping_landmark_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles Mapping_landmark.CellValidated
        ' This is the second half of the reference check. CellValidating left the upper-cased text
        ' in Final_ref and set Update_record; this writes that text into column 2 of the edited
        ' row and clears the flag, so "b3" is stored as "B3".
        If Update_record = True Then
            Mapping_landmark.Rows(e.RowIndex).Cells(2).Value = Final_ref
            Update_record = False
        End If
    End Sub
    Private Sub Mapping_landmark_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Mapping_landmark.CellValidating
        ' Column 2 entries are checked only while a cell is in edit mode. A single character is
        ' rejected. Longer text is upper-cased, and its first character must lie between "A" and
        ' "Z": "d12" passes as "D12", while "3B" fails. An empty entry passes without setting
        ' Update_record.
        If Mapping_landmark.CurrentCell.IsInEditMode = True Then
            If e.ColumnIndex = 2 Then
                Dim Text1 As String = Mapping_landmark.EditingControl.Text
                If Len(Text1) = 1 Then
                    MsgBox("A mapping reference is made up at least two characters with the first character being a letter, for example B3 of D12", vbInformation, Pc)
                    e.Cancel = True
                    Exit Sub
                End If
                If Len(Text1) > 1 Then
                    Text1 = UCase(Text1)
                    Dim Temp1 = Left1(Text1, 1)
                    ' The test compares one-character strings, so a first character that sorts
                    ' outside "A" to "Z" cancels the edit and keeps the user in the cell.
                    If Temp1 < "A" Or Temp1 > "Z" Then
                        MsgBox("A mapping reference is made up at least two characters with the first character being a letter, for example B3 of D12", vbInformation, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    Update_record = True
                    Final_ref = Text1
                End If
            End If
        End If
    End Sub
    Private Sub Mapping_landmark_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Mapping_landmark.CellValueChanged
        mapping_change = True
    End Sub
    Private Sub Alpha_top_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_top.CheckedChanged
        mapping_change = True
    End Sub
    Private Sub Alpha_Side_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_Side.CheckedChanged
        mapping_change = True
    End Sub
    Private Sub map_km_KeyPress(sender As Object, e As KeyPressEventArgs) Handles map_km.KeyPress
        Numbers_Only(e, True)
    End Sub
    Private Sub map_km_TextChanged(sender As Object, e As EventArgs) Handles map_km.TextChanged
        mapping_change = True
    End Sub
    Private Sub map_top_TextChanged(sender As Object, e As EventArgs) Handles map_top.TextChanged
        mapping_change = True
        Cap_Toggle(map_top)
    End Sub
    Private Sub bypass_y_CheckedChanged(sender As Object, e As EventArgs) Handles bypass_y.CheckedChanged
        mapping_change = True
    End Sub
    Private Sub bypass_n_CheckedChanged(sender As Object, e As EventArgs) Handles bypass_n.CheckedChanged
        mapping_change = True
    End Sub
    Private Sub map_side_KeyDown(sender As Object, e As KeyEventArgs) Handles map_side.KeyDown
    End Sub
    Private Sub map_side_KeyPress(sender As Object, e As KeyPressEventArgs) Handles map_side.KeyPress
        Numbers_Only(e, False)
    End Sub
    Private Sub map_side_TextChanged(sender As Object, e As EventArgs) Handles map_side.TextChanged
        mapping_change = True
    End Sub
    Private Sub Mapping_landmark_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Mapping_landmark.EditingControlShowing
        Dim validate As TextBox = CType(e.Control, TextBox)
        ' The grid reuses its editing TextBox across cells, so the filter is removed each time and
        ' added back only for column 1. Without the removal, extra handlers would pile up and keep
        ' filtering keys in the other columns.
        RemoveHandler validate.KeyPress, AddressOf mapping_event_Filter_KeyPress
        If Mapping_landmark.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            AddHandler validate.KeyPress, AddressOf mapping_event_Filter_KeyPress
        End If
    End Sub
    Private Sub Mapping_landmark_GotFocus(sender As Object, e As EventArgs) Handles Mapping_landmark.GotFocus
        ' Button state is refreshed on focus, which matches the delete handler that disables the
        ' buttons when the grid empties.
        If Mapping_landmark.Rows.Count > 0 Then
            btn_mapping_up.Enabled = True
            btn_mapping_down.Enabled = True
            btn_mapping_delete.Enabled = True
        Else
            btn_mapping_up.Enabled = False
            btn_mapping_down.Enabled = False
            btn_mapping_delete.Enabled = False
        End If
    End Sub
    Private Sub mapping_event_Filter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mapping_event_Filter.KeyPress
        ' Besides the mapping_event_Filter control, this handler also serves the column 1 cell
        ' editor, which the AddHandler call above attaches it to.
        Numbers_Only(e, False)
    End Sub
    Private Sub btn_map_Click(sender As Object, e As EventArgs) Handles btn_map.Click
        Mapping_Table.ShowDialog()
    End Sub
    Private Sub Aussy_CheckedChanged(sender As Object, e As EventArgs) Handles Aussy.CheckedChanged
        ' These two handlers are guarded by loaded, unlike the audio check box, which uses
        ' loading. Changes made while loaded is False are ignored.
        If loaded <> False Then startup_table_change = True
    End Sub
    Private Sub Nz_CheckedChanged(sender As Object, e As EventArgs) Handles NewZealand.CheckedChanged
        If loaded <> False Then startup_table_change = True
    End Sub
    Private Sub compact_A_KeyPress(sender As Object, e As KeyPressEventArgs) Handles compact_A.KeyPress
        Numbers_Only(e, False)
    End Sub
    Private Sub compact_A_TextChanged(sender As Object, e As EventArgs) Handles compact_A.TextChanged
        ' compact_A sets startup_table_change on any change, with no loading guard.
        startup_table_change = True
    End Sub
    Private Sub l_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_height.KeyPress
        ' Each label and tag size field filters keys through Label_Numbers_Only, which receives
        ' the field's current text and caret position as well as the key.
        Label_Numbers_Only(e, l_height.Text, l_height.SelectionStart)
    End Sub
    Private Sub l_height_TextChanged(sender As Object, e As EventArgs) Handles l_height.TextChanged
        Label_change = True
    End Sub
    Private Sub l_Width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_Width.KeyPress
        Label_Numbers_Only(e, l_Width.Text, l_Width.SelectionStart)
    End Sub
    Private Sub l_Width_TextChanged(sender As Object, e As EventArgs) Handles l_Width.TextChanged
        Label_change = True
    End Sub
    Private Sub l_label_Left_Margin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_label_Left_Margin.KeyPress
        Label_Numbers_Only(e, l_label_Left_Margin.Text, l_label_Left_Margin.SelectionStart)
    End Sub
    Private Sub l_label_Left_Margin_TextChanged(sender As Object, e As EventArgs) Handles l_label_Left_Margin.TextChanged
        Label_change = True
    End Sub
    Private Sub l_Label_Top_Margin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_Label_Top_Margin.KeyPress
        Label_Numbers_Only(e, l_Label_Top_Margin.Text, l_Label_Top_Margin.SelectionStart)
    End Sub
    Private Sub l_Label_Top_Margin_TextChanged(sender As Object, e As EventArgs) Handles l_Label_Top_Margin.TextChanged
        Label_change = True
    End Sub
    Private Sub l_gap_Down_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_gap_Down.KeyPress
        Label_Numbers_Only(e, l_gap_Down.Text, l_gap_Down.SelectionStart)
    End Sub
    Private Sub l_gap_Down_TextChanged(sender As Object, e As EventArgs) Handles l_gap_Down.TextChanged
        Label_change = True
    End Sub
    Private Sub l_gap_Across_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_gap_Across.KeyPress
        Label_Numbers_Only(e, l_gap_Across.Text, l_gap_Across.SelectionStart)
    End Sub
    Private Sub l_gap_Across_TextChanged(sender As Object, e As EventArgs) Handles l_gap_Across.TextChanged
        Label_change = True
    End Sub
    Private Sub l_top_margin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_top_margin.KeyPress
        Label_Numbers_Only(e, l_top_margin.Text, l_top_margin.SelectionStart)
    End Sub
    Private Sub l_top_margin_TextChanged(sender As Object, e As EventArgs) Handles l_top_margin.TextChanged
        Label_change = True
    End Sub
    Private Sub l_left_margin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles l_left_margin.KeyPress
        Label_Numbers_Only(e, l_left_margin.Text, l_left_margin.SelectionStart)
    End Sub
    Private Sub l_left_margin_TextChanged(sender As Object, e As EventArgs) Handles l_left_margin.TextChanged
        Label_change = True
    End Sub
    Private Sub t_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_height.KeyPress
        ' From here on, the fields belong to the tag layout and raise Tag_change instead of
        ' Label_change.
        Label_Numbers_Only(e, t_height.Text, t_height.SelectionStart)
    End Sub
    Private Sub t_height_TextChanged(sender As Object, e As EventArgs) Handles t_height.TextChanged
        Tag_change = True
    End Sub
    Private Sub t_width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_width.KeyPress
        Label_Numbers_Only(e, t_width.Text, t_width.SelectionStart)
    End Sub
    Private Sub t_width_TextChanged(sender As Object, e As EventArgs) Handles t_width.TextChanged
        Tag_change = True
    End Sub
    Private Sub t_label_left_margin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_label_left_margin.KeyPress
        Label_Numbers_Only(e, t_label_left_margin.Text, t_label_left_margin.SelectionStart)
    End Sub
    Private Sub t_label_left_margin_TextChanged(sender As Object, e As EventArgs) Handles t_label_left_margin.TextChanged
        Tag_change = True
    End Sub
End Class
