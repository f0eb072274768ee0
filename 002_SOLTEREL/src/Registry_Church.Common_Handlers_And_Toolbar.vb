' Handles the shared events of the church registry window, whose Registry_Main_Tab holds three
' record tabs (commitment, wedding, funeral) and a last tab for reports. Field edits go through
' Registry_Record_Changed, which picks the Commitment_Change, Marriage_Change or Funeral_Change
' flag from the edited control's name. Key, date and e-mail handlers move the focus and hold it on
' input that is refused. Moving, New and the Find and link choosers each pass Test_Validate and a
' Save_Registry_Data(2) before they load or clear a record. Dialogs take their input from shared
' values such as pass1 to pass5, PassB, Sms_Mode and Email_Mode, which are set before ShowDialog;
' where a dialog returns a choice, the result is read back from them once it closes. The report
' tab turns a tree selection into either Selected_report_To_run or a custom report, then runs it
' in a Report_Viewer.
Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A bride SMS is only offered once the bride has both a surname and a given name. Trim$ makes
    ''' a field of spaces count as empty, so "   " is refused just like "". The button itself is
    ''' enabled by Bride_mobile_TextChanged only while a mobile number is present.
    ''' </summary>
    Private Sub Btn_Bride_Sms_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Bride_Sms.Click
        If Len(Trim$(Bride_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(Bride_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        ' Sms_Mode is set just before the modal dialog opens. Each SMS button here puts a
        ' different value in it (12 commitment, 13 groom, 14 bride, 15 funeral) and reuses the
        ' same C_Flexible_Sms_Control.
        Sms_Mode = 14
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Groom_SMS_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Groom_SMS.Click
        If Len(Trim$(Groom_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(Groom_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        Sms_Mode = 13
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The names checked are the deceased's (Funeral_Surname, funeral_Given). The button, however,
    ''' is enabled by Funeral_Relationship_Mobile holding text, so the deceased's names and the
    ''' relative's mobile must all be filled before the dialog opens.
    ''' </summary>
    Private Sub Btn_Funeral_Sms_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Sms.Click
        If Len(Trim$(Funeral_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(funeral_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        Sms_Mode = 15
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Each date button hands its own text box to Activate_Date_Picker, with this form as owner,
    ''' and writes the returned text back. It then puts the focus in the box, so that
    ''' Registry_Date_Validating checks the date when the user leaves it.
    ''' </summary>
    Private Sub Btn_Birthdate_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Birthdate.Click
        Com_Birthdate.Text = Activate_Date_Picker(Com_Birthdate, Me)
        Com_Birthdate.Focus()
    End Sub

    Private Sub Btn_Commit_Date_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Commit_Date.Click
        Commitment_date.Text = Activate_Date_Picker(Commitment_date, Me)
        Commitment_date.Focus()
    End Sub

    Private Sub btn_Groom_Date_Click(sender As System.Object, e As System.EventArgs) Handles btn_Groom_Date.Click
        Groom_Birthdate.Text = Activate_Date_Picker(Groom_Birthdate, Me)
        Groom_Birthdate.Focus()
    End Sub

    Private Sub Btn_Bride_birth_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Bride_birth.Click
        Bride_Birthdate.Text = Activate_Date_Picker(Bride_Birthdate, Me)
        Bride_Birthdate.Focus()
    End Sub

    ''' <summary>
    ''' Assigning Text raises TextChanged, so for the funeral date boxes the picker's result also
    ''' sets Funeral_Change through Registry_Field_TextChanged.
    ''' </summary>
    Private Sub Btn_Funeral_Birthdate_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Birthdate.Click
        Funeral_Birthdate.Text = Activate_Date_Picker(Funeral_Birthdate, Me)
        Funeral_Birthdate.Focus()
    End Sub

    Private Sub Btn_Funeral_Passed_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Passed.Click
        Funeral_PasseAway_date.Text = Activate_Date_Picker(Funeral_PasseAway_date, Me)
        Funeral_PasseAway_date.Focus()
    End Sub

    Private Sub Btn_Funeral_date_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_date.Click
        Funeral_Date.Text = Activate_Date_Picker(Funeral_Date, Me)
        Funeral_Date.Focus()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before the help call with 7; none of the other help
        ' menu items here touch Tutor_Location.
        Tutor_Location(0) = 11
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub Comm_title_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Comm_title.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter on the report tree acts like a double-click, which runs the selected report or opens a
    ''' full display; other keys are ignored by this handler.
    ''' </summary>
    Private Sub Report_tree_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode <> Keys.Enter Then
            Return
        End If
        Report_tree_DoubleClick(sender, Dummy)
    End Sub

    Private Sub Report_tree_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress
        ' KeyPress reports Enter as character 13, the same number as Keys.Enter, so one Enter
        ' press both toggles the node here and triggers the double-click path in KeyDown. ToUpper
        ' leaves the control character unchanged.
        If Char.ToUpper(e.KeyChar) <> Chr(Keys.Enter) Then
            Return
        End If
        If Report_tree.SelectedNode Is Nothing Then
            Return
        End If
        If Report_tree.SelectedNode.IsExpanded Then
            Report_tree.SelectedNode.Collapse()
        Else
            ' CollapseAll can change SelectedNode, so the chosen node is kept and reselected
            ' before Expand. The result is that only the chosen branch stays open.
            Dim So As Object = Report_tree.SelectedNode
            Report_tree.CollapseAll()
            Report_tree.SelectedNode = So
            Report_tree.SelectedNode.Expand()
        End If
    End Sub


    ' ---------------------------------------------------------------------------------------
    ' Field events. Enter moves to the next field and Escape to the previous one, in tab
    ' order; an edit marks its record (commitment, wedding or funeral) as changed.
    ' ---------------------------------------------------------------------------------------
    Private Sub Registry_Field_KeyDown(sender As Object, e As KeyEventArgs) Handles _
            Bride_Birth_Place.KeyDown, Bride_Birthdate.KeyDown, Bride_Conjugal.KeyDown, Bride_Father.KeyDown, _
            Bride_Father_Country.KeyDown, Bride_Given.KeyDown, Bride_Marriage.KeyDown, Bride_Mother.KeyDown, _
            Bride_Mother_country.KeyDown, Bride_Occupation.KeyDown, Bride_Other.KeyDown, Bride_Phone.KeyDown, _
            Bride_Postcode.KeyDown, Bride_Preffered_Given.KeyDown, Bride_Residenance_Period.KeyDown, _
            Bride_State.KeyDown, Bride_Street1.KeyDown, Bride_Street2.KeyDown, Bride_Suburb.KeyDown, _
            Bride_Surname.KeyDown, Bride_Title.KeyDown, Bride_mobile.KeyDown, Com_Birthdate.KeyDown, _
            Comittment_Officiating.KeyDown, Comm_Birthplace.KeyDown, Comm_Given.KeyDown, Comm_Other.KeyDown, _
            Comm_Preffered_Given.KeyDown, Comm_Surname.KeyDown, Comm_mobile.KeyDown, Comm_phone.KeyDown, _
            Comm_sponsor1.KeyDown, Comm_sponsor2.KeyDown, Comm_street1.KeyDown, Comm_street2.KeyDown, _
            Comm_title.KeyDown, Commitment_Location.KeyDown, Commitment_Type.KeyDown, _
            Commitment_certificate.KeyDown, Commitment_date.KeyDown, Commitment_state.KeyDown, _
            Commitment_suburb.KeyDown, Directors.KeyDown, Funeral_Birthdate.KeyDown, Funeral_Cetificate.KeyDown, _
            Funeral_Date.KeyDown, Funeral_Interment.KeyDown, Funeral_Location.KeyDown, Funeral_Officiating.KeyDown, _
            Funeral_Other.KeyDown, Funeral_PasseAway_date.KeyDown, Funeral_Preffered_Given.KeyDown, _
            Funeral_Relationship.KeyDown, Funeral_Relationship_Given.KeyDown, Funeral_Relationship_Mobile.KeyDown, _
            Funeral_Relationship_Phone.KeyDown, Funeral_Relationship_Postcode.KeyDown, _
            Funeral_Relationship_State.KeyDown, Funeral_Relationship_Street1.KeyDown, _
            Funeral_Relationship_Street2.KeyDown, Funeral_Relationship_Surname.KeyDown, Funeral_Surname.KeyDown, _
            Funeral_Title.KeyDown, Funeral_relationship_suburb.KeyDown, Groom_Birth_Place.KeyDown, _
            Groom_Birthdate.KeyDown, Groom_Conjugal.KeyDown, Groom_Email.KeyDown, Groom_Father.KeyDown, _
            Groom_Father_Country.KeyDown, Groom_Given.KeyDown, Groom_Marriage.KeyDown, Groom_Mobile.KeyDown, _
            Groom_Mother.KeyDown, Groom_Occupation.KeyDown, Groom_Other.KeyDown, Groom_Phone.KeyDown, _
            Groom_Preffered_Given.KeyDown, Groom_Residenance_Period.KeyDown, Groom_State.KeyDown, _
            Groom_Street1.KeyDown, Groom_Street2.KeyDown, Groom_Surname.KeyDown, Groom_Title.KeyDown, _
            Groom_mother_Country.KeyDown, Groom_postcode.KeyDown, Groom_suburb.KeyDown, _
            Marriage_Cetificate.KeyDown, Marriage_Location.KeyDown, Marriage_Officiating.KeyDown, _
            Marriage_Witness1.KeyDown, Marriage_Witness2.KeyDown, Marriage_date.KeyDown, Relative_Title.KeyDown, _
            Sponsor1.KeyDown, Sponsor2.KeyDown, Submission_date.KeyDown, comm_email.KeyDown, _
            commitment_postcode.KeyDown, funeral_Given.KeyDown, funeral_Relationship_Email.KeyDown, Marriage_Tab.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            ' SuppressKeyPress stops the Enter or Escape from reaching the control's KeyPress, so
            ' Registry_Date_KeyPress never sees these keys.
            e.SuppressKeyPress = True
            ' The arguments are forward, tabStopOnly, nested and wrap. Enter gives forward True
            ' and Escape gives False, and wrap makes Enter on the last field go back to the first.
            ' Leaving the box raises its Validating event, so a refused date or e-mail keeps the
            ' focus instead of moving on.
            Me.SelectNextControl(CType(sender, Control), e.KeyCode = Keys.Enter, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Marks the record that owns the edited field as changed.
    ''' </summary>
    Private Sub Registry_Record_Changed(ctl As Control)
        ' The record is chosen from the control's lower-cased name prefix. For example,
        ' "Groom_Title" becomes "groom_title" and sets Marriage_Change; "Relative_Title" matches
        ' exactly and sets Funeral_Change; "Comm_notes" matches no prefix and falls through to
        ' Commitment_Change.
        Dim n As String = LCase(ctl.Name)
        ' -1 is Visual Basic's True. These handlers only ever set a change flag to -1 and never
        ' clear one.
        If n.StartsWith("bride") Or n.StartsWith("groom") Or n.StartsWith("marriage") Then
            Marriage_Change = -1
        ElseIf n.StartsWith("funeral") Or n.StartsWith("submission") Or n = "directors" Or n = "relative_title" Then
            Funeral_Change = -1
        Else
            Commitment_Change = -1
        End If
    End Sub

    ''' <summary>
    ''' Fields listed here only mark their record as changed. Name-like fields are handled in
    ''' Registry_Name_TextChanged, and fields that enable a contact button have their own handlers.
    ''' </summary>
    Private Sub Registry_Field_TextChanged(sender As Object, e As EventArgs) Handles _
            Bride_Phone.TextChanged, Bride_Postcode.TextChanged, Bride_State.TextChanged, Bride_Title.TextChanged, _
            Comm_notes.TextChanged, Comm_title.TextChanged, Commitment_certificate.TextChanged, _
            Funeral_Birthdate.TextChanged, Funeral_Cetificate.TextChanged, Funeral_Date.TextChanged, _
            Funeral_Notes.TextChanged, Funeral_PasseAway_date.TextChanged, Funeral_Relationship.TextChanged, _
            Funeral_Relationship_Phone.TextChanged, Funeral_Relationship_Postcode.TextChanged, _
            Funeral_Relationship_State.TextChanged, Funeral_Title.TextChanged, Groom_Title.TextChanged, _
            Marriage_Notes.TextChanged, Submission_date.TextChanged, commitment_postcode.TextChanged
        Registry_Record_Changed(CType(sender, Control))
    End Sub

    ' Names, streets and countries also follow the capitalisation setting, as the other name
    ' fields of this form do.
    Private Sub Registry_Name_TextChanged(sender As Object, e As EventArgs) Handles _
            Bride_Mother.TextChanged, Bride_Mother_country.TextChanged, Bride_Preffered_Given.TextChanged, _
            Bride_Street2.TextChanged, Comm_Preffered_Given.TextChanged, Funeral_Other.TextChanged, _
            Funeral_Preffered_Given.TextChanged, Funeral_Relationship_Given.TextChanged, _
            Funeral_Relationship_Street2.TextChanged, Funeral_Relationship_Surname.TextChanged, _
            Funeral_Surname.TextChanged, Groom_Preffered_Given.TextChanged, funeral_Given.TextChanged
        ' The sender is cast to TextBox for Cap_Toggle, so only text boxes may be added to this
        ' handler's list. The change flag is set before the capitalisation runs.
        Registry_Record_Changed(CType(sender, Control))
        Cap_Toggle(CType(sender, TextBox))
    End Sub

    ' The SMS, e-mail and map buttons follow whether their field holds text, as for the groom.
    Private Sub Bride_mobile_TextChanged(sender As Object, e As EventArgs) Handles Bride_mobile.TextChanged
        Marriage_Change = -1
        ' Trim stops a field of spaces from enabling the button. The click handler still checks
        ' the bride's names separately.
        Btn_Bride_Sms.Enabled = Len(Trim(Bride_mobile.Text)) > 0
    End Sub
    Private Sub Bride_Email_TextChanged(sender As Object, e As EventArgs) Handles Bride_Email.TextChanged
        Marriage_Change = -1
        Btn_Bride_Email.Enabled = Len(Trim(Bride_Email.Text)) > 0
    End Sub
    Private Sub Bride_Street1_TextChanged(sender As Object, e As EventArgs) Handles Bride_Street1.TextChanged
        Marriage_Change = -1
        Btn_Bride_Map.Enabled = Len(Trim(Bride_Street1.Text)) > 0
        ' Cap_Toggle runs on every change, after the map button's state has been set.
        Cap_Toggle(Bride_Street1)
    End Sub
    Private Sub Funeral_Relationship_Mobile_TextChanged(sender As Object, e As EventArgs) Handles Funeral_Relationship_Mobile.TextChanged
        Funeral_Change = -1
        Btn_Funeral_Sms.Enabled = Len(Trim(Funeral_Relationship_Mobile.Text)) > 0
    End Sub
    Private Sub funeral_Relationship_Email_TextChanged(sender As Object, e As EventArgs) Handles funeral_Relationship_Email.TextChanged
        Funeral_Change = -1
        Btn_Funeral_Email.Enabled = Len(Trim(funeral_Relationship_Email.Text)) > 0
    End Sub
    Private Sub Funeral_Relationship_Street1_TextChanged(sender As Object, e As EventArgs) Handles Funeral_Relationship_Street1.TextChanged
        Funeral_Change = -1
        Btn_Funeral_Map.Enabled = Len(Trim(Funeral_Relationship_Street1.Text)) > 0
        Cap_Toggle(Funeral_Relationship_Street1)
    End Sub

    ''' <summary>
    ''' These combo boxes belong to a record through their selection. Bride_State and
    ''' Funeral_Relationship_State are also in the TextChanged list, so one pick can set the same
    ''' flag twice.
    ''' </summary>
    Private Sub Registry_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
            Bride_State.SelectedIndexChanged, Directors.SelectedIndexChanged, Funeral_Interment.SelectedIndexChanged, _
            Funeral_Location.SelectedIndexChanged, Funeral_Officiating.SelectedIndexChanged, _
            Funeral_Relationship_State.SelectedIndexChanged, Relative_Title.SelectedIndexChanged
        Registry_Record_Changed(CType(sender, Control))
    End Sub

    ''' <summary>
    ''' Picking a suburb fills its postcode (column 2 of the item); item 0 is the blank entry and
    ''' clears both.
    ''' </summary>
    Private Sub Registry_Suburb_Pick(suburb As ComboBox, postcode As TextBox)
        ' The record is marked first, so even the blank pick that clears both fields counts as an
        ' edit.
        Registry_Record_Changed(suburb)
        If suburb.SelectedIndex > -1 Then
            If suburb.SelectedIndex = 0 Then
                ' Setting SelectedIndex to -1 raises SelectedIndexChanged again. That nested call
                ' marks the record, finds SelectedIndex at -1 and does nothing more; this call
                ' then clears the postcode and stops.
                suburb.SelectedIndex = -1
                postcode.Text = ""
                Exit Sub
            End If
            ' With no selection (index -1) the postcode is left as it was. Otherwise the postcode
            ' is read from the item that comboBuild10 built in Registry_Reload_Suburbs from the
            ' suburb, its id and its postcode.
            postcode.Text = ComboItemD10(suburb, 2, suburb.SelectedIndex)
        End If
    End Sub
    Private Sub Commitment_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Commitment_suburb.SelectedIndexChanged
        Registry_Suburb_Pick(Commitment_suburb, commitment_postcode)
    End Sub
    Private Sub Groom_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Groom_suburb.SelectedIndexChanged
        Registry_Suburb_Pick(Groom_suburb, Groom_postcode)
    End Sub
    Private Sub Bride_Suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bride_Suburb.SelectedIndexChanged
        Registry_Suburb_Pick(Bride_Suburb, Bride_Postcode)
    End Sub
    Private Sub Funeral_relationship_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Funeral_relationship_suburb.SelectedIndexChanged
        Registry_Suburb_Pick(Funeral_relationship_suburb, Funeral_Relationship_Postcode)
    End Sub

    Private Sub Radio_Burial_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Burial.CheckedChanged, Radio_Cremated.CheckedChanged
        ' Switching between burial and cremation raises CheckedChanged on both radio buttons, so
        ' the same flag is set twice.
        Funeral_Change = -1
    End Sub

    ' Date fields: digits and separators only, a double-click opens the date picker, and a date
    ' that date_Test refuses keeps the focus (as the editor's birthdate does).
    Private Sub Registry_Date_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
            Bride_Birthdate.KeyPress, Com_Birthdate.KeyPress, Commitment_date.KeyPress, Funeral_Birthdate.KeyPress, _
            Funeral_Date.KeyPress, Funeral_PasseAway_date.KeyPress, Groom_Birthdate.KeyPress, _
            Marriage_date.KeyPress, Submission_date.KeyPress
        ' Registry_Field_KeyDown has already suppressed Enter and Escape, so Date_Only only sees
        ' the characters typed.
        Date_Only(1, e)
    End Sub

    Private Sub Registry_Date_DoubleClick(sender As Object, e As EventArgs) Handles _
            Bride_Birthdate.DoubleClick, Com_Birthdate.DoubleClick, Funeral_Birthdate.DoubleClick, _
            Funeral_Date.DoubleClick, Funeral_PasseAway_date.DoubleClick, Groom_Birthdate.DoubleClick, _
            Marriage_date.DoubleClick, Submission_date.DoubleClick
        Dim bx As TextBox = CType(sender, TextBox)
        ' Assigning the picker's result raises TextChanged. The box then takes the focus, so
        ' Validating checks the new date when the user moves on.
        bx.Text = Activate_Date_Picker(bx, Me)
        bx.Focus()
    End Sub

    Private Sub Registry_Date_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
            Bride_Birthdate.Validating, Com_Birthdate.Validating, Commitment_date.Validating, _
            Funeral_Birthdate.Validating, Funeral_Date.Validating, Funeral_PasseAway_date.Validating, _
            Groom_Birthdate.Validating, Marriage_date.Validating, Submission_date.Validating
        Dim bx As TextBox = CType(sender, TextBox)
        Dim dt As String = Trim(bx.Text)
        ' date_Test is given the trimmed text, and a result of 0 refuses it, with e.Cancel holding
        ' the focus in the box. Whether an empty box passes is decided by date_Test.
        If date_Test(dt, 0) = 0 Then
            e.Cancel = True
            ' Test_Validating records the outcome of the last date check: -1 after a refusal and 0
            ' after a pass.
            Test_Validating = -1
        Else
            Test_Validating = 0
        End If
    End Sub

    ' An empty address is allowed; a malformed one keeps the focus until it is fixed or cleared.
    Private Sub Registry_Email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
            Bride_Email.Validating, Groom_Email.Validating, comm_email.Validating, _
            funeral_Relationship_Email.Validating
        Dim bx As TextBox = CType(sender, TextBox)
        ' Only a non-empty address is checked, so clearing the box always lets the focus leave a
        ' refused entry.
        If Len(Trim(bx.Text)) > 0 Then
            ' When Test_Email_Format returns 0 the address is refused, and e.Cancel keeps the
            ' focus in the box.
            If Test_Email_Format(Trim(bx.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Marriage_Notes_GotFocus(sender As Object, e As EventArgs) Handles Marriage_Notes.GotFocus
        ' Notes_focus is -1 only while Marriage_Notes has the focus, and goes back to 0 when the
        ' focus leaves it.
        Notes_focus = -1
    End Sub
    Private Sub Marriage_Notes_LostFocus(sender As Object, e As EventArgs) Handles Marriage_Notes.LostFocus
        Notes_focus = 0
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Commitment contact buttons, as the wedding and funeral ones (modes 12 to 15 of the SMS and
    ' e-mail dialogs, 213 for the map).
    ' ---------------------------------------------------------------------------------------
    Private Sub Btn_Commitment_SMS_Click(sender As Object, e As EventArgs) Handles Btn_Commitment_SMS.Click
        If Len(Trim$(Comm_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(Comm_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        Sms_Mode = 12
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Commitment_Email_Click(sender As Object, e As EventArgs) Handles Btn_Commitment_Email.Click
        ' Unlike the SMS buttons, one message covers all three missing parts. With the e-mail box
        ' empty, the dialog never opens.
        If Len(Trim(Comm_Surname.Text)) = 0 Or Len(Trim(Comm_Given.Text)) = 0 Or Len(Trim(comm_email.Text)) = 0 Then
            MsgBox("To send an email you need to enter the person's Surname, Given name and Email address", vbInformation, Pc)
            Exit Sub
        End If
        ' Email_Mode is set before the modal e-mail dialog opens, in the same way Sms_Mode is set
        ' for the SMS dialog.
        Email_Mode = 12
        C_Flexible_Email_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Commitment_Map_Click(sender As Object, e As EventArgs) Handles Btn_Commitment_Map.Click
        ' A commitment that has not been saved has Current_Commitment_Record 0, so mapping is
        ' refused until the record has an id.
        If Current_Commitment_Record = 0 Then
            MsgBox("Unable to view mapping until this Commitment record is saved", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        pass1 = Current_Commitment_Record
        pass2 = 1
        pass10 = 213
        Mapping_Control.ShowDialog()
        ' pass10 is put back to 0 once the modal dialog closes, so the next code that reads pass10
        ' does not find 213 left in it.
        pass10 = 0
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Family links: breaking one clears the link the Link buttons made. Reset_Commitment clicks
    ' the break button with Break_link_active set, which skips the question and the change flag.
    ' ---------------------------------------------------------------------------------------
    Private Function Registry_Confirm_Break() As Boolean
        If Break_link_active = -1 Then Return True
        ' MsgBox returns vbYes only for the Yes button; choosing No or closing the box keeps the
        ' link.
        Return MsgBox("Please confirm that you wish to break the link to the family file", vbQuestion + vbYesNo, Pc) = vbYes
    End Function

    Private Sub Btn_Comm_Break_Link_Click(sender As Object, e As EventArgs) Handles Btn_Comm_Break_Link.Click
        ' The person id, surname id and surname are cleared together, and the hidden label and
        ' disabled buttons then match an unlinked record. Registry_View_Links would also exit,
        ' since the surname id is now 0.
        If Not Registry_Confirm_Break() Then Exit Sub
        Commitement_Connect_Person_id = 0
        Commitement_Connect_Surname_id = 0
        Commitement_Connect_Surname = ""
        Comm_Family_Link.Text = ""
        Comm_Family_Link.Visible = False
        comm_link.Visible = False
        Btn_Comm_Break_Link.Enabled = False
        btn_Comm_View_all_Links.Enabled = False
        If Break_link_active <> -1 Then Commitment_Change = -1
    End Sub

    Private Sub Btn_Groom_Break_Link_Click(sender As Object, e As EventArgs) Handles Btn_Groom_Break_Link.Click
        If Not Registry_Confirm_Break() Then Exit Sub
        Groom_Connect_Person_id = 0
        Groom_Connect_Surname_id = 0
        Groom_Connect_surname = ""
        Groom_Family_Link.Text = ""
        Groom_Family_Link.Visible = False
        Groom_link.Visible = False
        Btn_Groom_Break_Link.Enabled = False
        btn_Groom_View_all_Links.Enabled = False
        If Break_link_active <> -1 Then Marriage_Change = -1
    End Sub

    Private Sub Btn_Bride_Break_Link_Click(sender As Object, e As EventArgs) Handles Btn_Bride_Break_Link.Click
        If Not Registry_Confirm_Break() Then Exit Sub
        Bride_Connect_Person_id = 0
        Bride_Connect_Surname_id = 0
        Bride_Connect_Surname = ""
        Bride_Family_Link.Text = ""
        Bride_Family_Link.Visible = False
        Bride_link.Visible = False
        Btn_Bride_Break_Link.Enabled = False
        btn_Bride_View_all_Links.Enabled = False
        If Break_link_active <> -1 Then Marriage_Change = -1
    End Sub

    Private Sub Btn_Funeral_Break_Link_Click(sender As Object, e As EventArgs) Handles Btn_Funeral_Break_Link.Click
        If Not Registry_Confirm_Break() Then Exit Sub
        Funeral_Connect_Person_id = 0
        Funeral_Connect_Surname_id = 0
        Funeral_Connect_Surname = ""
        funeral_Family_Link.Text = ""
        funeral_Family_Link.Visible = False
        Funeral_link.Visible = False
        Btn_Funeral_Break_Link.Enabled = False
        btn_Funeral_View_all_Links.Enabled = False
        If Break_link_active <> -1 Then Funeral_Change = -1
    End Sub

    ''' <summary>
    ''' Lists every registry record linked to the family (pass1 = surname id). Choosing one there
    ''' leaves pass2 (0 commitment, 1 wedding, 2 funeral) and pass3 (record id), as Find does.
    ''' </summary>
    Private Sub Registry_View_Links(surname_id As Integer)
        ' A surname id of 0 or below means there is no link, so nothing opens.
        If surname_id <= 0 Then Exit Sub
        ' The lambda captures surname_id and sets pass1 only inside the chooser. By then
        ' Registry_Open_Chosen has validated and reset pass2 and pass3, and the dialog opens with
        ' this surname id in pass1.
        Registry_Open_Chosen(Sub()
                                 pass1 = surname_id
                                 Registry_View_all_Links.ShowDialog(Me)
                             End Sub)
    End Sub
    Private Sub btn_Comm_View_all_Links_Click(sender As Object, e As EventArgs) Handles btn_Comm_View_all_Links.Click
        Registry_View_Links(Commitement_Connect_Surname_id)
    End Sub
    Private Sub btn_Groom_View_all_Links_Click(sender As Object, e As EventArgs) Handles btn_Groom_View_all_Links.Click
        Registry_View_Links(Groom_Connect_Surname_id)
    End Sub
    Private Sub btn_Bride_View_all_Links_Click(sender As Object, e As EventArgs) Handles btn_Bride_View_all_Links.Click
        Registry_View_Links(Bride_Connect_Surname_id)
    End Sub
    Private Sub btn_Funeral_View_all_Links_Click(sender As Object, e As EventArgs) Handles btn_Funeral_View_all_Links.Click
        Registry_View_Links(Funeral_Connect_Surname_id)
    End Sub

    ''' <summary>
    ''' Runs a record chooser (Find or View all Links) and opens the record it leaves in pass2 and
    ''' pass3, after saving the record on screen. Registry_return_existing_record = -1 means the
    ''' record already open was chosen.
    ''' </summary>
    Private Sub Registry_Open_Chosen(chooser As Action)
        Try
            ' If Test_Validate returns -1, nothing else is touched and the chooser never opens.
            If Test_Validate() = -1 Then Exit Sub
            ' Before the chooser runs, the ids of the three records on screen are copied into the
            ' Registry_*_memory values.
            Registry_Commitment_memory = Current_Commitment_Record
            Registry_Marriage_memory = Current_Marriage_Record
            Registry_Funeral_memory = Current_Funeral_Record
            Registry_return_existing_record = 0
            ' pass2 = -1 and pass3 = 0 mean nothing was chosen. A chooser closed without a choice
            ' leaves them unchanged, so the check below exits.
            pass2 = -1
            pass3 = 0
            chooser()
            ' There are three ways to stop: the record already open was picked again, no kind was
            ' chosen, or no id was chosen. For example, pass2 = 1 with pass3 = 0 still opens
            ' nothing.
            If Registry_return_existing_record = -1 Or pass2 = -1 Or pass3 = 0 Then Exit Sub
            ' The record on screen is saved only after a choice has been made. A result of 0 from
            ' Save_Registry_Data(2) keeps that record open instead of loading the chosen one.
            If Save_Registry_Data(2) = 0 Then Exit Sub
            Registry_Load_Record(pass2, pass3)
        Catch ex As Exception
            err("Registry Open Record", ex, "", 0)
        End Try
    End Sub
    ''' <summary>Opens record id of the kind given (0 commitment, 1 wedding, 2 funeral) on its tab.</summary>
    Private Sub Registry_Load_Record(kind As Integer, id As Integer)
        ' A kind other than 0, 1 or 2 matches no case, so the tab and the record stay as they are.
        Select Case kind
            Case 0
                Registry_Main_Tab.SelectedIndex = 0
                Load_Commitment_Record(id)
            Case 1
                Registry_Main_Tab.SelectedIndex = 1
                Load_Marriage_Record(id)
            Case 2
                Registry_Main_Tab.SelectedIndex = 2
                Load_funeral_Record(id)
        End Select
    End Sub

    ' The funeral's family link works as the commitment, groom and bride links do.
    Private Sub btn_Funeral_Link_Click(sender As Object, e As EventArgs) Handles btn_Funeral_Link.Click
        Try
            ' A value of -1 in pass3 after the dialog means it was cancelled, so pass3 is cleared
            ' first; otherwise an old -1 would cancel this run.
            pass3 = 0
            ' The existing link is passed in pass4 and pass5 only when both of its ids are set. A
            ' half-set link is passed as 0 and 0.
            If Funeral_Connect_Person_id > 0 And Funeral_Connect_Surname_id > 0 Then
                pass4 = Funeral_Connect_Person_id
                pass5 = Funeral_Connect_Surname_id
            Else
                pass4 = 0
                pass5 = 0
            End If
            Registry_Family_Add.ShowDialog()
            If pass3 = -1 Then Exit Sub
            Funeral_Change = -1
            ' On acceptance, pass1 and pass2 become the person id and surname id, and PassB
            ' becomes the stored surname.
            Funeral_Connect_Person_id = pass1
            Funeral_Connect_Surname_id = pass2
            Funeral_Connect_Surname = PassB
            ' A Label treats & as a mnemonic marker, so each & is doubled to display it literally.
            ' A surname "A & B" is set as "A && B (…)" and is shown as "A & B".
            funeral_Family_Link.Text = PassB.Replace("&", "&&") & " (" & PassC & ")"
            funeral_Family_Link.Visible = True
            Funeral_link.Visible = True
            Btn_Funeral_Break_Link.Enabled = True
            btn_Funeral_View_all_Links.Enabled = True
        Catch ex As Exception
            err("Registry Funeral Link", ex, "", 0)
        End Try
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Occupations and suburbs are added through the editor's dialogs (pass1 = 1 means nothing
    ' was added, pass2 carries the new id); every list of that kind is then rebuilt, keeping
    ' its selection, and the new entry is chosen in the list whose button was clicked.
    ' ---------------------------------------------------------------------------------------
    Private Sub Registry_Reload_Suburbs(target As ComboBox, new_id As Integer)
        ' Every suburb list is rebuilt, not only the target, so a suburb added in one section
        ' appears in all four lists.
        For Each cb As ComboBox In New ComboBox() {Commitment_suburb, Groom_suburb, Bride_Suburb, Funeral_relationship_suburb}
            Dim keep As Integer = -1
            ' Each list's selection is remembered by its id rather than its index, because the new
            ' suburb can shift positions. The id is read from item field 1, which comboBuild10
            ' fills with suburb_id.
            If cb.SelectedIndex > -1 Then keep = ComboItemD10(cb, 1, cb.SelectedIndex)
            ' The list whose add button was clicked takes the new id instead. With target Nothing,
            ' as on load, every list keeps its own selection.
            If cb Is target Then keep = new_id
            cb.Items.Clear()
            ' Entry 0 is the blank "Unknown Suburb" with id 0, which Registry_Suburb_Pick turns
            ' into no selection.
            Common_Combobox.comboBuild10(cb, "Unknown Suburb", 0, "")
            DB_Family_View_Single.OpenSV("Qry_suburb_list")
            ' MaxRowSV is the last row index, so an empty result (MaxRowSV -1) leaves only the
            ' Unknown entry. The query is reopened for each of the four lists.
            For i = 0 To MaxRowSV
                Common_Combobox.comboBuild10(cb, DB_Family_View_Single.ViewSV("suburb", i), DB_Family_View_Single.ViewSV("suburb_id", i), DB_Family_View_Single.ViewSV("postcode", i))
            Next
            For i = 0 To cb.Items.Count - 1
                ' Only ids above 0 are reselected, so a list that was on Unknown comes back with
                ' no selection. Setting SelectedIndex raises SelectedIndexChanged, and
                ' Registry_Suburb_Pick then refills that list's postcode and marks its record as
                ' changed.
                If keep > 0 AndAlso ComboItemD10(cb, 1, i) = keep Then cb.SelectedIndex = i : Exit For
            Next
        Next
    End Sub

    Private Sub Registry_Add_Suburb(target As ComboBox)
        Try
            ' pass1 and pass2 are cleared first, so values left by another dialog cannot be read
            ' as this dialog's result.
            pass1 = 0
            pass2 = 0
            Editor_Suburb_Add.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Registry_Reload_Suburbs(target, pass2)
        Catch ex As Exception
            err("Registry add new suburb", ex, "", 0)
        End Try
    End Sub
    Private Sub Commitment_suburb_add_Click(sender As Object, e As EventArgs) Handles Commitment_suburb_add.Click
        Registry_Add_Suburb(Commitment_suburb)
    End Sub
    Private Sub Groom_suburb_add_Click(sender As Object, e As EventArgs) Handles Groom_suburb_add.Click
        Registry_Add_Suburb(Groom_suburb)
    End Sub
    Private Sub Bride_suburb_add_Click(sender As Object, e As EventArgs) Handles Bride_suburb_add.Click
        Registry_Add_Suburb(Bride_Suburb)
    End Sub
    Private Sub Funeral_suburb_add_Click(sender As Object, e As EventArgs) Handles Funeral_suburb_add.Click
        Registry_Add_Suburb(Funeral_relationship_suburb)
    End Sub

    Private Sub Registry_Add_Occupation(target As ComboBox)
        Try
            ' As with suburbs, the shared results are cleared before the dialog, so stale values
            ' cannot be taken for a newly added occupation.
            pass1 = 0
            pass2 = 0
            Editor_Occupation_Add.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Registry_Reload_Occupations(target, pass2)
        Catch ex As Exception
            err("Registry Add new occupation", ex, "", 0)
        End Try
    End Sub
    Private Sub Registry_Reload_Occupations(target As ComboBox, new_id As Integer)
        ' Only the groom and bride lists hold occupations. Both are rebuilt in the same way as the
        ' suburb lists.
        For Each cb As ComboBox In New ComboBox() {Groom_Occupation, Bride_Occupation}
            Dim keep As Integer = -1
            ' Occupation items carry no postcode, so the id is read with ComboItemD rather than
            ' ComboItemD10.
            If cb.SelectedIndex > -1 Then keep = ComboItemD(cb, cb.SelectedIndex)
            If cb Is target Then keep = new_id
            cb.Items.Clear()
            ' Here the query is opened before the Unknown entry is added, but the order of items
            ' is the same as for suburbs, with Unknown first.
            DB_Family_View_Single.OpenSV("Qry_occupation_list")
            Common_Combobox.ComboBuild(cb, "Unknown Occupation", 0)
            For i = 0 To MaxRowSV
                Common_Combobox.ComboBuild(cb, DB_Family_View_Single.ViewSV("occupation", i), DB_Family_View_Single.ViewSV("occupation_id", i))
            Next
            For i = 0 To cb.Items.Count - 1
                ' The new id or the remembered one is reselected. Unknown (id 0) never is, so a
                ' list that was on Unknown comes back with no selection.
                If keep > 0 AndAlso ComboItemD(cb, i) = keep Then cb.SelectedIndex = i : Exit For
            Next
        Next
    End Sub

    ''' <summary>
    ''' The lists a record chooses from by id, filled as the window opens from what Registry_New_Item, the suburb and the
    ''' occupation dialogs saved (nothing filled them before an add, so a record found showed none of its choices).
    ''' </summary>
    Private Sub Registry_Church_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' load_Commitment runs before any of the choice lists are filled.
        load_Commitment()
        ComboBuild(Sponsor1, "", 0) : ComboBuild(Sponsor2, "", 0) ' the blank first entry that Sponsor1/2_SelectedIndexChanged turn into no choice
        ' Sponsor1 and Sponsor2 get the same rows after their blank entry, so index n refers to
        ' the same sponsor in both lists.
        Registry_Fill("Qry_Registry_Sponsor_list", "Sponsor", Sponsor1, Sponsor2)
        ' Registry_Fill adds each row to every list passed, which keeps the location and
        ' officiating lists of the three tabs in the same order.
        Registry_Fill("Qry_Registry_Location_List", "Location", Commitment_Location, Marriage_Location, Funeral_Location)
        Registry_Fill("Qry_Registry_Officiating_list", "Officiating", Comittment_Officiating, Marriage_Officiating, Funeral_Officiating)
        Registry_Fill("Qry_Registry_Director_list", "Director", Directors)
        Registry_Fill("Qry_Registry_Interment_List", "Interment", Funeral_Interment)
        ' With target Nothing, the suburb and occupation lists are rebuilt with no selection to
        ' restore, because nothing is selected yet.
        Registry_Reload_Suburbs(Nothing, 0)
        Registry_Reload_Occupations(Nothing, 0)
        ' A jump from the Dashboard's Registry Records or the family file's links names the record to open.
        If Registry_File_jump <> 0 Then Registry_File_jump = 0 : Registry_Load_Record(Registry_File_Jump_Type, Registry_File_Jump_id)
    End Sub
    Private Sub Registry_Fill(query As String, name As String, ParamArray lists As ComboBox())
        ' Each row is read by column: name gives the text and name & "_id" gives the id, for
        ' example "Location" and "Location_id".
        OpenSV(query)
        For i As Integer = 0 To MaxRowSV
            ' Rows form the outer loop, so every list gets the rows in query order. An empty
            ' result (MaxRowSV -1) adds nothing.
            For Each cb In lists
                ComboBuild(cb, ViewSV(name, i), ViewSV(name & "_id", i))
            Next
        Next
    End Sub
    Private Sub btn_Groom_Occupation_build_Click(sender As Object, e As EventArgs) Handles btn_Groom_Occupation_build.Click
        Registry_Add_Occupation(Groom_Occupation)
    End Sub
    Private Sub Btn_Bride_Occupation_Click(sender As Object, e As EventArgs) Handles Btn_Bride_Occupation.Click
        Registry_Add_Occupation(Bride_Occupation)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Record tools: the tab in front (0 commitment, 1 wedding, 2 funeral) is the one worked on.
    ' ---------------------------------------------------------------------------------------
    Private Sub Tool_Next_Click(sender As Object, e As EventArgs) Handles Tool_Next.Click
        Move_forward_Record()
    End Sub

    Private Sub Tool_Previous_Click(sender As Object, e As EventArgs) Handles Tool_Previous.Click
        Move_back_Record()
    End Sub

    ''' <summary>
    ''' Saves the current tab, then loads the record before the current one in the tab's ordered
    ''' query; the mirror of Move_forward_Record.
    ''' </summary>
    Public Sub Move_back_Record()
        Try
            If Test_Validate() = -1 Then Exit Sub
            If Save_Registry_Data(2) = 0 Then Exit Sub
            Dim query As String = ""
            Dim key As String = ""
            Dim current As Integer
            Dim what As String = ""
            ' The tab in front picks the query, the id column, the current id and the word used in
            ' messages. Any other tab, such as the report tab, exits.
            Select Case Registry_Main_Tab.SelectedIndex
                Case 0
                    ' Each area's search setting chooses the order: 0 uses the plain move query,
                    ' and any other value uses the _Date one.
                    query = IIf(Startup_Shutdown.Registry_Commitment_Search = 0, "Qry_Registry_Commitment_move_up_down", "Qry_Registry_Commitment_move_up_down_Date")
                    key = "Commitment_Record_id" : current = Current_Commitment_Record : what = "Commitment"
                Case 1
                    query = IIf(Startup_Shutdown.Registry_Marriage_Search = 0, "Qry_Registry_Marriage_move_up_down", "Qry_Registry_Marriage_move_up_down_Date")
                    key = "Marriage_Record_id" : current = Current_Marriage_Record : what = "Wedding"
                Case 2
                    query = IIf(Startup_Shutdown.Registry_Funeral_Search = 0, "Qry_Registry_Funeral_move_up_down", "Qry_Registry_Funeral_move_up_down_Date")
                    key = "Funeral_Record_id" : current = Current_Funeral_Record : what = "Funeral"
                Case Else
                    Exit Sub
            End Select
            DB_Family_View_Single.OpenSV(query)
            ' MaxRowSV below 0 means the query returned no rows.
            If Startup_Shutdown.MaxRowSV < 0 Then
                MsgBox("Unable to move as no further " & what & " records exist", vbInformation, Startup_Shutdown.Pc)
                Exit Sub
            End If
            ' An id not in the list (no record loaded) falls back to the last row.
            Dim id As Integer = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(Startup_Shutdown.MaxRowSV)(key)
            ' Example: the ids in query order are 7, 3, 9. With record 9 open, the loop finds it
            ' at row 2 and loads row 1, id 3. With 7 open, the first-record message shows. With 0
            ' open, nothing matches and id 9 from the last row is loaded.
            For I = 0 To Startup_Shutdown.MaxRowSV
                If current = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I)(key) Then
                    If I = 0 Then
                        MsgBox("Unable to Move Back as this is the first " & what & " Record", vbInformation, Startup_Shutdown.Pc)
                        Exit Sub
                    End If
                    id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I - 1)(key)
                    Exit For
                End If
            Next
            Select Case Registry_Main_Tab.SelectedIndex
                ' The record is loaded on the same tab; the record being left was already saved
                ' above.
                Case 0 : Load_Commitment_Record(id)
                Case 1 : Load_Marriage_Record(id)
                Case 2 : Load_funeral_Record(id)
            End Select
        Catch ex As Exception
            err("Registry Move Back", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolButton_Save_Click(sender As Object, e As EventArgs) Handles ToolButton_Save.Click
        If Test_Validate() = -1 Then Exit Sub
        ' The save tool only validates and saves. Save_Registry_Data is called with 1 here, and
        ' nothing depends on its result.
        Save_Registry_Data(1)
    End Sub

    ''' <summary>
    ''' Saves the record on screen, then clears the tab for a new one.
    ''' </summary>
    Private Sub Tool_New_Click(sender As Object, e As EventArgs) Handles Tool_New.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            ' A result of 0 from the save keeps the current record on screen instead of clearing
            ' the tab.
            If Save_Registry_Data(2) = 0 Then Exit Sub
            Select Case Registry_Main_Tab.SelectedIndex
                Case 0 : Reset_Commitment()
                Case 1 : Reset_Marriage()
                Case 2 : Reset_Funeral()
            End Select
        Catch ex As Exception
            err("Registry New", ex, "", 0)
        End Try
    End Sub

    Private Sub Tool_Find_Click(sender As Object, e As EventArgs) Handles Tool_Find.Click
        ' Find runs through Registry_Open_Chosen, which validates, saves and then loads whatever
        ' Registry_Find leaves in pass2 and pass3.
        Registry_Open_Chosen(Sub() Registry_Find.ShowDialog(Me))
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    ''' <summary>Closing hands back to the main menu, as the other areas do, with this user's record locks released.</summary>
    Private Sub Registry_Church_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs on each path that closes this window, including the Close button and
        ' the Exit menu item, which both call Me.Close. Locks are released before control returns
        ' to the main menu.
        Unlock_All_Network_Locks()
        unload_PreFlight()
        Return_To_Main_Menu(Me)
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ' The toolbar's area buttons bring their tab to the front; the report button the report tab.
    Private Sub btn_Commitment_Click(sender As Object, e As EventArgs) Handles btn_Commitment.Click
        Registry_Main_Tab.SelectedIndex = 0
    End Sub
    Private Sub btn_Marriage_Click(sender As Object, e As EventArgs) Handles btn_Marriage.Click
        Registry_Main_Tab.SelectedIndex = 1
    End Sub
    Private Sub btn_Funeral_Click(sender As Object, e As EventArgs) Handles btn_Funeral.Click
        Registry_Main_Tab.SelectedIndex = 2
    End Sub
    Private Sub btn_Report_Click(sender As Object, e As EventArgs) Handles btn_Report.Click
        ' The report tab is taken to be the last tab, so any record tab added must come before it.
        Registry_Main_Tab.SelectedIndex = Registry_Main_Tab.TabCount - 1
    End Sub

    ''' <summary>
    ''' The report tab builds its tree the first time it is shown (or when the setup asked for a
    ''' reload); the record tools only apply to the three record tabs.
    ''' </summary>
    Private Sub Registry_Main_Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Registry_Main_Tab.SelectedIndexChanged
        Dim on_report As Boolean = Registry_Main_Tab.SelectedIndex = Registry_Main_Tab.TabCount - 1
        ' The tree is built when it is empty or when Registry_Reload_Report_Setup is -1. The flag
        ' is cleared before the build, so one reload request builds the tree once.
        If on_report AndAlso (Report_tree.Nodes.Count = 0 Or Registry_Reload_Report_Setup = -1) Then
            Registry_Reload_Report_Setup = 0
            Build_Registry_Report_tree(Report_tree, ImageList1)
        End If
        ' All five record tools are disabled on the report tab and enabled again on any other tab.
        Tool_New.Enabled = Not on_report
        Tool_Find.Enabled = Not on_report
        Tool_Next.Enabled = Not on_report
        Tool_Previous.Enabled = Not on_report
        ToolButton_Save.Enabled = Not on_report
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Report tree, as in the other report areas: F folders, R12xx reports, S/T/U letters of
    ' the commitment, wedding and funeral branches, X5-X7 their full displays.
    ' ---------------------------------------------------------------------------------------
    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        Dim fnd As Integer
        On Error Resume Next
        ' Each selection starts with no custom report and no letter, so a folder node leaves both
        ' at 0.
        Custom_Report_type = 0
        Registry_Custom_Letter = 0
        ' S, T and U nodes set letters 1, 2 and 3 for the commitment, wedding and funeral
        ' branches. The node text becomes the report to run, and type 5 is used for all three.
        Select Case Left1(e.Node.Name, 1)
            Case "S"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Registry_Custom_Letter = 1
            Case "T"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Registry_Custom_Letter = 2
            Case "U"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
                Registry_Custom_Letter = 3
        End Select
        ' Full_view is reset on each selection and set to 5 only for X5, X6 and X7. Those nodes
        ' also set the branch letter, and the double-click handler reads Full_view to open the
        ' full display.
        Full_view = 0
        Select Case e.Node.Name
            Case "X5"
                Registry_Custom_Letter = 1
                Full_view = 5
            Case "X6"
                Registry_Custom_Letter = 2
                Full_view = 5
            Case "X7"
                Registry_Custom_Letter = 3
                Full_view = 5
        End Select
        If Left1(e.Node.Name, 1) = "R" Then
            ' Right1 is asked for all but one character of the name, so R1203 gives 1203. fnd
            ' becomes -1 only for R nodes.
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            fnd = -1
        End If
        ' fnd stays 0 for every other node, including the S, T and U custom reports, so the
        ' preview is covered and Process is disabled. A double-click still runs those reports
        ' through Custom_Report_type.
        Load_Registry_Preview(fnd)
    End Sub

    Sub Load_Registry_Preview(fnd As Integer)
        Dim Preview_image As String = ""
        ' When nothing is found, the report number is also cleared, so a later Process or
        ' double-click cannot run the report selected before.
        If fnd = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
        Else
            ToolStripButton_Process.Enabled = True
            ' The user's own preview file is tried first and the shared one second. Report 1203
            ' looks for Preview_Path_User & "1203.Rjg", then Preview_Path & "1203.Rjg".
            Preview_image = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If System.IO.File.Exists(Preview_image) = False Then
                Preview_image = Preview_Path & Selected_report_To_run & ".Rjg"
            End If
            If System.IO.File.Exists(Preview_image) = True Then
                Dim fs As New System.IO.FileStream(Preview_image, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' Copying into a new Bitmap gives an image that does not depend on the stream, so
                ' the file can be closed straight away instead of staying open while the preview
                ' is shown.
                Preview_Report.Image = New Bitmap(Image.FromStream(fs))
                fs.Close()
                fs.Dispose()
                Preview_cover.Visible = False
                Preview_Report.Visible = True
                Preview_Background.Visible = True
            Else
                ' Without a preview file the picture is covered, but Process stays enabled, so the
                ' report can still be run.
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
            End If
        End If
    End Sub

    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Only folder nodes change icon: image 0 while collapsed and 1 while expanded. The icon is
        ' set before the node changes, so it appears with the change.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        ' A full-display node opens Custom_Full_Display with pass1 set to Full_view. If pass1 is
        ' -1 afterwards the dialog was cancelled; otherwise PassA names the report and pass1 gives
        ' its type.
        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If
        ' Nothing runs when neither a numbered report nor a custom one is chosen, for example
        ' after selecting a folder.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then Exit Sub
        ' Calling the Process handler directly runs it even while its button is disabled, which is
        ' how the S, T and U custom reports run.
        ToolStripButton_Process_Click(sender, Dummy)
    End Sub

    ''' <summary>
    ''' Runs the chosen registry report: the pre-flight dialogs pick the records, then the viewer
    ''' in registry mode (9) builds it through load_Registry_Report.
    ''' </summary>
    Private Sub ToolStripButton_Process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Process.Click
        Try
            ' This repeats the double-click guard, because the toolbar button and the format
            ' handler also call this handler directly.
            If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
                MsgBox("Please select a report to run before continuing", 64 + 0, Pc)
                Exit Sub
            End If
            ' If Pre_Flight_Registry_Test returns -1, processing stops before any of the report's
            ' shared values are set.
            If Pre_Flight_Registry_Test() = -1 Then Exit Sub
            Report_Preview_button_show = -1
            Report_Pre_Setup()
            Report_Mode_Operation = 9
            ' A new viewer is made for each run and disposed once its modal window closes.
            ' Report_Mode_Operation and the other shared values are all set before ShowDialog.
            Dim viewer As New Report_Viewer
            viewer.ShowDialog()
            viewer.Dispose()
        Catch ex As Exception
            err("Registry Report Area Process", ex, "", 0)
        End Try
    End Sub

    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click
        Dim Preview_image As String = ""
        On Error Resume Next
        ' The full preview opens only when one of the two preview files exists. It uses the same
        ' user-then-shared lookup as Load_Registry_Preview.
        Preview_image = Preview_Path_User & Selected_report_To_run & ".Rjg"
        If System.IO.File.Exists(Preview_image) = False Then
            Preview_image = Preview_Path & Selected_report_To_run & ".Rjg"
        End If
        If System.IO.File.Exists(Preview_image) = True Then
            Full_Preview.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click
        Format_Window_Mode = 3
        Format_Page.ShowDialog()
        If Format_Load_Now = -1 Then
            ' The flag is cleared before the report runs, so a later format that does not ask to
            ' load the report leaves it unrun.
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' Menus and tool box, as in the other main areas (24 is the registry's Navigate code).
    ' ---------------------------------------------------------------------------------------
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub
    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub
    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub
    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub
    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub
    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 24)
    End Sub
    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' Toolbox_Close(0) goes through the tool box, unlike ExitToolStripMenuItem, which only
        ' closes this window through Me.Close.
        Toolbox_Close(0)
    End Sub
    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub
    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

End Class
