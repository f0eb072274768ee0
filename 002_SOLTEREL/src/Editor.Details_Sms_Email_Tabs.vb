' Wires the Editor form's flexi, group-membership, SMS/email, personal-detail and navigation
' controls to shared helpers and dialogs. Most handlers do one of three things: report an edit
' through Alter_Change with a numeric code, move keyboard focus, or open a modal dialog after
' putting its input into the shared pass1, pass2 and PassA variables. The membership buttons set
' pass2 to a number naming the kind of group (0 status, 1 group, 2 and 3 ministry, 4 medical, 5
' relationship, 7 date, 8 flexi, 9 SMS, 10 email) before opening Editor_Members. The SMS and email
' lists come in pairs, and focusing one list of a pair clears the other's selection and switches
' the add, delete and members buttons. Flags in this file use -1 as the set value.
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Flexi_Predefined from scratch on each selection change and caches nothing between
    ''' rows, so the list and its label and button track only the current row.
    ''' </summary>
    Private Sub Flexi_List_SelectionChanged(sender As Object, e As EventArgs) Handles Flexi_List.SelectionChanged
        Dim f_id As Integer
        Try
            'uses the selected flexi field to extract the flexi id and then fill the predefined listbox with items linked to flexi id
            If Flexi_List.Rows.GetRowCount(DataGridViewElementStates.Selected) > 0 And Flexi_List.Rows.Count > 0 Then
                ' A current-row index of -1 leaves before the list is cleared, so the previous
                ' items stay in place.
                If Flexi_List.CurrentRow.Index <= -1 Then Exit Sub
                ' Column 3 holds the flexi id that keys the query; CInt throws on a non-numeric
                ' value, which jumps to the Catch before the list is cleared.
                f_id = CInt(Flexi_List.Rows(Flexi_List.CurrentRow.Index).Cells(3).Value)
                Flexi_Predefined.Items.Clear()
                ' Str puts a leading space before a non-negative number and Trim removes it, so
                ' for f_id = 42 the statement reads SELECT * FROM [Qry_flexi_Description_list]
                ' WHERE [flexi_ID]=42;
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_flexi_Description_list] WHERE [flexi_ID]=" +
                   Trim(Str(f_id)) + ";")
                ' MaxRowSV is used as the last index, not as a count, so the loop reads indexes 0
                ' through MaxRowSV inclusive and adds each Flexi_Description in that order.
                For i = 0 To MaxRowSV
                    Flexi_Predefined.Items.Add(DB_Family_View_Single.ViewSV("Flexi_Description", i))
                Next i

                ' The list, its label and the add button are enabled or disabled together, so a
                ' flexi with no descriptions leaves btn_add_predefined unusable, including through
                ' double-click.
                If Flexi_Predefined.Items.Count > 0 Then
                    Flexi_Predefined.Enabled = True
                    Predefined_label.Enabled = True
                    btn_add_predefined.Enabled = True
                Else
                    Flexi_Predefined.Enabled = False
                    Predefined_label.Enabled = False
                    btn_add_predefined.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Any failure, in the query or in reading the cell, is reported through err with this
            ' context text and is not rethrown.
            err("Editor load predefined flexi", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' PerformClick raises Click only while the button is enabled and visible, so a double-click
    ''' does nothing when the selection handler has disabled btn_add_predefined.
    ''' </summary>
    Private Sub Flexi_Predefined_DoubleClick(sender As Object, e As EventArgs) Handles Flexi_Predefined.DoubleClick
        'adds predefined option to the cell selected
        btn_add_predefined.PerformClick()
    End Sub
    ''' <summary>
    ''' Writes the chosen description into the current flexi row. The guards run in this order, and
    ''' each one shows a message and leaves: no predefined item chosen, then an empty grid, then no
    ''' current row.
    ''' </summary>
    Private Sub btn_add_predefined_Click(sender As Object, e As EventArgs) Handles btn_add_predefined.Click

        'adds predefined option to the cell selected
        If Flexi_Predefined.SelectedIndex = -1 Then
            MsgBox("Please select which predefined field you wish to add", vbInformation, Pc)
            Exit Sub
        End If
        If Flexi_List.Rows.Count = 0 Then
            MsgBox("Please add a flexi field first before adding a predefined field", vbInformation, Pc)
            Exit Sub
        End If
        If Flexi_List.CurrentRow.Index = -1 Then
            MsgBox("Currently no row has been selected in adding a predefined Field", vbInformation, Pc)
            Exit Sub
        End If

        ' When no grid row is selected the click returns silently, without a message.
        If Flexi_List.Rows.GetRowCount(DataGridViewElementStates.Selected) > 0 Then
            ' Column 2 takes the text, next to the id in column 3. Clearing the predefined
            ' selection afterwards forces a fresh choice on the next click, and Alter_Change(8)
            ' records the edit.
            Flexi_List.Rows(Flexi_List.CurrentRow.Index).Cells(2).Value = Flexi_Predefined.SelectedItem.ToString
            Flexi_Predefined.SelectedIndex = -1
            Alter_Change(8)
        End If
    End Sub

    ''' <summary>
    ''' Double-click removes the item through the delete button, so it works only while that button
    ''' is enabled.
    ''' </summary>
    Private Sub In_date_list_DoubleClick(sender As Object, e As EventArgs) Handles In_date_list.DoubleClick
        Btn_in_date_delete.PerformClick()
    End Sub


    ''' <summary>
    ''' When both lists have a selection, Available_In_Group takes priority over group_list.
    ''' ListItemD supplies pass1 and ListDesc supplies PassA before Group_Details opens modally, and
    ''' both values remain set after it closes.
    ''' </summary>
    Private Sub btn_Group_Edit_Click(sender As Object, e As EventArgs) Handles btn_Group_Edit.Click
        If Available_In_Group.SelectedIndex > -1 Then
            pass1 = (ListItemD(Available_In_Group, -1))
            PassA = ListDesc(Available_In_Group, -1)
            Group_Details.ShowDialog()
        ElseIf group_list.SelectedIndex > -1 Then
            pass1 = (ListItemD(group_list, -1))
            PassA = ListDesc(group_list, -1)
            Group_Details.ShowDialog()
        Else
            MsgBox("To view the group details please select a group first", vbInformation, Pc)
        End If
    End Sub
    Private Sub btn_Group_History_Click(sender As Object, e As EventArgs) Handles btn_Group_History.Click
        ' Secure_Test(20) is checked before anything else; any result above zero ends the click
        ' with no dialog and no message from this handler.
        If Secure_Test(20) > 0 Then Exit Sub
        If Available_In_Group.SelectedIndex > -1 Then
            pass1 = (ListItemD(Available_In_Group, -1))
            PassA = ListDesc(Available_In_Group, -1)
            Group_History.ShowDialog()
        ElseIf group_list.SelectedIndex > -1 Then
            pass1 = (ListItemD(group_list, -1))
            PassA = ListDesc(group_list, -1)
            Group_History.ShowDialog()
        Else
            MsgBox("To view the group history please select a group first", vbInformation, Pc)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other membership buttons, the two lists are tested in separate If blocks. When
    ''' both have a selection, the Status_list values overwrite the Available_Status ones:
    ''' Available_Status at index 2 and Status_list at index 0 opens Editor_Members with
    ''' Status_list's id and text. pass2 is 0 either way.
    ''' </summary>
    Private Sub btn_status_members_Click(sender As Object, e As EventArgs) Handles btn_status_members.Click
        If Available_Status.SelectedIndex = -1 And Status_list.SelectedIndex = -1 Then
            MsgBox("Please select which Status group that you wish to view the members", vbInformation, Pc)
        Else

            If Available_Status.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_Status, -1))
                PassA = ListDesc(Available_Status, -1)
                pass2 = 0
            End If
            If Status_list.SelectedIndex > -1 Then
                pass1 = (ListItemD(Status_list, -1))
                PassA = ListDesc(Status_list, -1)
                pass2 = 0
            End If
            Editor_Members.ShowDialog()
        End If
    End Sub

    Private Sub btn_in_group_members_Click(sender As Object, e As EventArgs) Handles btn_in_group_members.Click
        If Available_In_Group.SelectedIndex = -1 And group_list.SelectedIndex = -1 Then
            MsgBox("Please select which individual group that you wish to view the members", vbInformation, Pc)
        Else
            ' Available_In_Group is preferred over group_list, and pass2 = 1 marks an individual
            ' group.
            If Available_In_Group.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_In_Group, -1))
                PassA = ListDesc(Available_In_Group, -1)
                pass2 = 1
                Editor_Members.ShowDialog()
            ElseIf group_list.SelectedIndex > -1 Then
                pass1 = (ListItemD(group_list, -1))
                PassA = ListDesc(group_list, -1)
                pass2 = 1
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ministry members use pass2 2 for active and 3 for potential, and PassA carries a matching
    ''' "(Active Ministry) " or "(Potential Ministry) " prefix before the list text.
    ''' </summary>
    Private Sub btn_ministry_members_Click(sender As Object, e As EventArgs) Handles btn_ministry_members.Click
        If Available_Ministry.SelectedIndex = -1 And Active_list.SelectedIndex = -1 And Potential_list.SelectedIndex = -1 Then
            MsgBox("Please select which ministry group that you wish to view the members", vbInformation, Pc)
        Else
            If Available_Ministry.SelectedIndex > -1 Then
                ' For an unassigned ministry, Editor_Ministry is shown first and the value it
                ' leaves in pass1 decides the kind: 1 gives pass2 = 2 with the active prefix, and
                ' any other value gives 3 with the potential prefix. pass1 must be read before the
                ' ListItemD assignment below overwrites it. Editor_Members then opens whatever
                ' Editor_Ministry returned.
                Editor_Ministry.ShowDialog()
                If pass1 = 1 Then
                    pass2 = 2
                    PassA = "(Active Ministry) " + ListDesc(Available_Ministry, -1)
                Else
                    pass2 = 3
                    PassA = "(Potential Ministry) " + ListDesc(Available_Ministry, -1)
                End If
                pass1 = (ListItemD(Available_Ministry, -1))

                Editor_Members.ShowDialog()
            ElseIf Active_list.SelectedIndex > -1 Then
                pass2 = 2
                PassA = "(Active Ministry) " + ListDesc(Active_list, -1)
                pass1 = (ListItemD(Active_list, -1))
                Editor_Members.ShowDialog()
            ElseIf Potential_list.SelectedIndex > -1 Then
                pass2 = 3
                PassA = "(Potential Ministry) " + ListDesc(Potential_list, -1)
                pass1 = (ListItemD(Potential_list, -1))
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Available_Medical_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Medical.SelectedIndexChanged

    End Sub

    Private Sub btn_medical_members_Click(sender As Object, e As EventArgs) Handles btn_medical_members.Click
        If Available_Medical.SelectedIndex = -1 And Medical_list.SelectedIndex = -1 Then
            MsgBox("Please select which medical group that you wish to view the members", vbInformation, Pc)
        Else
            ' pass2 = 4 in both branches, and Available_Medical is preferred when both lists have
            ' a selection.
            If Available_Medical.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_Medical, -1))
                PassA = ListDesc(Available_Medical, -1)
                pass2 = 4
                Editor_Members.ShowDialog()
            ElseIf Medical_list.SelectedIndex > -1 Then
                ' The assigned-list branch takes its id through ListItemD10 with 1 as the middle
                ' argument, while the Available_Medical branch uses ListItemD.
                pass1 = (ListItemD10(Medical_list, 1, -1))
                PassA = ListDesc(Medical_list, -1)
                pass2 = 4
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    Private Sub btn_relationship_members_Click(sender As Object, e As EventArgs) Handles btn_relationship_members.Click
        If Available_Relationship.SelectedIndex = -1 And Relationship_list.SelectedIndex = -1 Then
            MsgBox("Please select which relationship group that you wish to view the members", vbInformation, Pc)
        Else
            If Available_Relationship.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_Relationship, -1))
                PassA = ListDesc(Available_Relationship, -1)
                pass2 = 5
                Editor_Members.ShowDialog()
            ElseIf Relationship_list.SelectedIndex > -1 Then

                ' As with medical, the assigned list goes through ListItemD11 with 1 as the middle
                ' argument; pass2 = 5.
                pass1 = (ListItemD11(Relationship_list, 1, -1))
                PassA = ListDesc(Relationship_list, -1)
                pass2 = 5
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    Private Sub btn_in_date_members_Click(sender As Object, e As EventArgs) Handles btn_in_date_members.Click
        ' Only the available date list is consulted here, and pass2 = 7.
        If Available_in_date_list.SelectedIndex = -1 Then
            MsgBox("Please select which individual date group that you wish to view the members", vbInformation, Pc)
        Else
            pass1 = (ListItemD(Available_in_date_list, -1))
            PassA = ListDesc(Available_in_date_list, -1)
            pass2 = 7
            Editor_Members.ShowDialog()
        End If
    End Sub


    Private Sub btn_flexi_members_Click(sender As Object, e As EventArgs) Handles btn_flexi_members.Click
        ' Only Available_Flexi_list is consulted here, and pass2 = 8.
        If Available_Flexi_list.SelectedIndex = -1 Then
            MsgBox("Please select which individual date group that you wish to view the members", vbInformation, Pc)
        Else
            pass1 = (ListItemD(Available_Flexi_list, -1))
            PassA = ListDesc(Available_Flexi_list, -1)
            pass2 = 8
            Editor_Members.ShowDialog()
        End If
    End Sub

    Private Sub Btn_Sms_add_Click(sender As Object, e As EventArgs) Handles Btn_Sms_add.Click

        ' Refresh_Groups is set to -1 before the shared add routine runs. The routine gets the
        ' available list, the assigned list, a caption and 9, the same number the SMS members
        ' button puts in pass2.
        Refresh_Groups = -1
        Editor_add_list_item(Available_sms, Sms_list, "SMS", 9)
    End Sub

    Private Sub Btn_email_add_Click(sender As Object, e As EventArgs) Handles Btn_email_add.Click
        ' Email counterpart of the SMS add: Refresh_Groups is set to -1 and the routine gets kind
        ' 10.
        Refresh_Groups = -1
        Editor_add_list_item(Available_email, Email_list, "Email", 10)
    End Sub

    Private Sub Btn_Sms_delete_Click(sender As Object, e As EventArgs) Handles Btn_Sms_delete.Click
        ' When Sms_list is empty nothing happens and Refresh_Groups is left unchanged. After a
        ' delete, Turn_Sms_off checks whether the list has become empty.
        If Sms_list.Items.Count <> 0 Then
            Refresh_Groups = -1
            Editor_delete_list_item(Sms_list, "SMS", 9)
            Turn_Sms_off()
        End If

    End Sub
    ''' <summary>
    ''' Disables both add and delete once Sms_list has no items. With items left it changes nothing
    ''' and never re-enables them; Available_sms gaining focus is what turns add back on.
    ''' </summary>
    Public Sub Turn_Sms_off()
        If Sms_list.Items.Count = 0 Then
            Btn_Sms_add.Enabled = False
            Btn_Sms_delete.Enabled = False
        End If

    End Sub
    Private Sub Btn_email_delete_Click(sender As Object, e As EventArgs) Handles Btn_email_delete.Click
        If Email_list.Items.Count <> 0 Then
            Refresh_Groups = -1
            Editor_delete_list_item(Email_list, "Email", 10)
            Turn_email_off()
        End If
    End Sub
    ''' <summary>
    ''' Email counterpart: add and delete are disabled only when Email_list has emptied.
    ''' </summary>
    Public Sub Turn_email_off()
        If Email_list.Items.Count = 0 Then
            Btn_email_add.Enabled = False
            Btn_email_delete.Enabled = False
        End If
    End Sub
    Private Sub Btn_Sms_members_Click(sender As Object, e As EventArgs) Handles Btn_Sms_members.Click
        ' pass2 = 9. Available_sms is preferred, and since focusing either list clears the other's
        ' selection, usually only one of the two is selected.
        If Available_sms.SelectedIndex = -1 And Sms_list.SelectedIndex = -1 Then
            MsgBox("Please select which SMS group that you wish to view the members", vbInformation, Pc)
        Else

            If Available_sms.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_sms, -1))
                PassA = ListDesc(Available_sms, -1)
                pass2 = 9
                Editor_Members.ShowDialog()
            ElseIf Sms_list.SelectedIndex > -1 Then
                pass1 = (ListItemD(Sms_list, -1))
                PassA = ListDesc(Sms_list, -1)
                pass2 = 9
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Btn_email_members_Click(sender As Object, e As EventArgs) Handles Btn_email_members.Click
        ' pass2 = 10, with the same preference for Available_email as in the SMS case.
        If Available_email.SelectedIndex = -1 And Email_list.SelectedIndex = -1 Then
            MsgBox("Please select which Email group that you wish to view the members", vbInformation, Pc)
        Else

            If Available_email.SelectedIndex > -1 Then
                pass1 = (ListItemD(Available_email, -1))
                PassA = ListDesc(Available_email, -1)
                pass2 = 10
                Editor_Members.ShowDialog()
            ElseIf Email_list.SelectedIndex > -1 Then
                pass1 = (ListItemD(Email_list, -1))
                PassA = ListDesc(Email_list, -1)
                pass2 = 10
                Editor_Members.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Available_sms_DoubleClick(sender As Object, e As EventArgs) Handles Available_sms.DoubleClick
        Btn_Sms_add.PerformClick()
    End Sub

    ''' <summary>
    ''' Focusing the available list clears Sms_list's selection, enables add and members, and
    ''' disables delete. Together with Sms_list_GotFocus, this means a mouse selection in one list
    ''' discards the other's.
    ''' </summary>
    Private Sub Available_sms_GotFocus(sender As Object, e As EventArgs) Handles Available_sms.GotFocus
        Sms_list.SelectedIndex = -1
        Btn_Sms_add.Enabled = True
        Btn_Sms_members.Enabled = True
        Btn_Sms_delete.Enabled = False
    End Sub
    Private Sub Available_sms_RegionChanged(sender As Object, e As EventArgs) Handles Available_sms.RegionChanged

    End Sub
    Private Sub Available_sms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_sms.SelectedIndexChanged

    End Sub

    Private Sub Available_email_DoubleClick(sender As Object, e As EventArgs) Handles Available_email.DoubleClick
        Btn_email_add.PerformClick()
    End Sub

    Private Sub Available_email_GotFocus(sender As Object, e As EventArgs) Handles Available_email.GotFocus
        Email_list.SelectedIndex = -1
        Btn_email_add.Enabled = True
        Btn_email_members.Enabled = True
        Btn_email_delete.Enabled = False
    End Sub

    Private Sub Email_list_DoubleClick(sender As Object, e As EventArgs) Handles Email_list.DoubleClick
        Btn_email_delete.PerformClick()
    End Sub

    Private Sub Email_list_GotFocus(sender As Object, e As EventArgs) Handles Email_list.GotFocus
        ' Members is first disabled and then re-enabled with delete only when the list has items,
        ' so an empty Email_list leaves add, members and delete all off.
        Available_email.SelectedIndex = -1
        Btn_email_add.Enabled = False
        Btn_email_members.Enabled = False

        If Email_list.Items.Count > 0 Then
            Btn_email_delete.Enabled = True
            Btn_email_members.Enabled = True
        Else
            Btn_email_members.Enabled = False
            Btn_email_delete.Enabled = False
        End If
    End Sub

    Private Sub Email_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_list.SelectedIndexChanged

    End Sub

    Private Sub Sms_list_DoubleClick(sender As Object, e As EventArgs) Handles Sms_list.DoubleClick
        Btn_Sms_delete.PerformClick()
    End Sub

    Private Sub Sms_list_GotFocus(sender As Object, e As EventArgs) Handles Sms_list.GotFocus
        ' Same scheme as Email_list_GotFocus: the available selection is cleared, add is turned
        ' off, and members and delete follow whether Sms_list has items.
        Available_sms.SelectedIndex = -1
        Btn_Sms_add.Enabled = False
        Btn_Sms_members.Enabled = False
        If Sms_list.Items.Count > 0 Then
            Btn_Sms_members.Enabled = True
            Btn_Sms_delete.Enabled = True
        Else
            Btn_Sms_members.Enabled = False
            Btn_Sms_delete.Enabled = False
        End If
    End Sub

    Private Sub BirthDate_KeyDown(sender As Object, e As KeyEventArgs) Handles BirthDate.KeyDown
        ' The plain key handlers in this section pass the event, key_order and the form to the
        ' shared Check_Return_Esc_Move.
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub BirthDate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BirthDate.KeyPress
        ' Alter_Change(7) runs on every key press, including keys that Date_Only(1, e) may reject.
        ' A text change that does happen also reports Alter_Change(11) through TextChanged.
        Date_Only(1, e)
        Alter_Change(7)
    End Sub
    ''' <summary>
    ''' Fills Birth_Age from a date string. Blank or whitespace-only text clears it, and so does
    ''' text containing XXXX in any letter case: "12/05/xxxx" upper-cases to contain XXXX and is
    ''' blanked. Otherwise the trimmed text goes to Workout_Age with Now, but only when
    ''' date_Test(dt, -1) returns -1. Any other result leaves Birth_Age with its earlier text.
    ''' </summary>
    Public Sub Work_out_birthday_age(dt As String)
        If Len(Trim(dt)) > 0 Then
            If InStr(1, UCase(dt), "XXXX") > 0 Then
                Birth_Age.Text = ""
            Else
                dt = Trim(dt)
                If date_Test(dt, -1) = -1 Then
                    Dim chg_date As String
                    chg_date = Trim(dt)
                    ' A Workout_Age result of 34 shows as "34 years".
                    Birth_Age.Text = Workout_Age(chg_date, Now) & " years"
                End If
            End If
        Else
            Birth_Age.Text = ""
        End If
    End Sub
    Private Sub BirthDate_LostFocus(sender As Object, e As EventArgs) Handles BirthDate.LostFocus
        ' Recalculates from whatever the field holds when focus leaves it.
        Work_out_birthday_age(BirthDate.Text)
    End Sub

    Private Sub BirthDate_TextChanged(sender As Object, e As EventArgs) Handles BirthDate.TextChanged
        Alter_Change(11)
    End Sub

    Private Sub School_year_KeyDown(sender As Object, e As KeyEventArgs) Handles School_year.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub School_year_KeyPress(sender As Object, e As KeyPressEventArgs) Handles School_year.KeyPress
        School_Year_Numbers_Only(e)
    End Sub
    Private Sub School_year_TextChanged(sender As Object, e As EventArgs) Handles School_year.TextChanged
        Alter_Change(11)
    End Sub

    Private Sub BirthDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles BirthDate.Validating
        Dim dt As String = Trim(BirthDate.Text)
        ' When date_Test(dt, 0) returns 0, the focus change is cancelled so focus stays on
        ' BirthDate, and Test_Validating is set to -1. Otherwise Update_record is set to -1 and
        ' the trimmed text replaces the field's content.
        If date_Test(dt, 0) = 0 Then
            e.Cancel = True
            Test_Validating = -1
        Else
            Update_record = -1
            BirthDate.Text = dt
        End If
    End Sub
    Private Sub Pin_KeyDown(sender As Object, e As KeyEventArgs) Handles Pin.KeyDown
        ' The shared helper runs first. Then Enter sends focus to Title and Escape to
        ' Business_Email, and SuppressKeyPress keeps the key from reaching the box and its
        ' Numbers_Only filter. For those two keys the final focus is always the target named here.
        Check_Return_Esc_Move(e, key_order, Me)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Title.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Business_Email.Focus()
        End If

    End Sub
    Private Sub Pin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Pin.KeyPress
        Numbers_Only(e, 0)
    End Sub
    ''' <summary>
    ''' Title does not call the shared helper at all: Enter moves on to Preffered_Name and Escape
    ''' goes back to Pin, matching Pin's own Enter and Escape targets.
    ''' </summary>
    Private Sub Title_KeyDown(sender As Object, e As KeyEventArgs) Handles Title.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Preffered_Name.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Pin.Focus()
        End If
    End Sub

    Private Sub Title_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Title.SelectedIndexChanged

    End Sub

    Private Sub Preffered_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles Preffered_Name.KeyDown

        ' Escape returns straight to Title, and every other key, Enter included, goes to the
        ' shared helper.
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Title.Focus()
        Else
            Check_Return_Esc_Move(e, key_order, Me)
        End If
    End Sub
    Private Sub Middle_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles Middle_Name.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Other_Surname_KeyDown(sender As Object, e As KeyEventArgs) Handles Other_Surname.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Mobil_Phone_KeyDown(sender As Object, e As KeyEventArgs) Handles Mobile_Phone.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Personal_Email_KeyDown(sender As Object, e As KeyEventArgs) Handles Personal_Email.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Business_phone_KeyDown(sender As Object, e As KeyEventArgs) Handles Business_phone.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Business_Fax_KeyDown(sender As Object, e As KeyEventArgs) Handles Business_Fax.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Business_Email_KeyDown(sender As Object, e As KeyEventArgs) Handles Business_Email.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub

    Private Sub Occupation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Occupation.SelectedIndexChanged
        ' Index 0 acts as an empty choice. Picking it sets the index to -1, which raises this
        ' event again; the nested call sees -1, does not reset, and calls Alter_Change(26), and
        ' then the outer call calls it once more. Choosing item 0 therefore reports the change
        ' twice.
        If Occupation.SelectedIndex = 0 Then Occupation.SelectedIndex = -1
        Alter_Change(26)
    End Sub
    Private Sub Individual_Condition_MouseHover(sender As Object, e As EventArgs) Handles Individual_Condition.MouseHover
        ' The tooltip text is assigned again on every hover.
        ToolTip1.SetToolTip(Individual_Condition, "Personal Details")
    End Sub
    Private Sub Individual_Condition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Individual_Condition.SelectedIndexChanged
        ' The edit is recorded and the description field refreshed every time. The individual is
        ' saved and the family list rebuilt only when Loading_Setups is not -1.
        Alter_Change(24)
        fill_description_field()
        If Loading_Setups <> -1 Then

            ' The selected index and List_Box_Memory_Postion are captured before
            ' Update_Individual(0). The position is written back right after that call, and the
            ' old index is reapplied once Rebuild_Family_Members_List has refilled Family_Members,
            ' so the same position is highlighted again.
            Dim I As Integer = Family_Members.SelectedIndex
            Dim x As Integer = List_Box_Memory_Postion
            Update_Individual(0)
            List_Box_Memory_Postion = x
            Rebuild_Family_Members_List(Adult_list, Child_list, Family_Members, User_Family_Members)
            Family_Members.SelectedIndex = I

        End If

    End Sub
    Private Sub btn_personal_Click(sender As Object, e As EventArgs) Handles btn_personal.Click
        Try
            ' Go_home and Go_home_value are set before CurrentCell moves, so grid handlers raised
            ' by the cell change already see them. The personal button uses value 1 and row 1 of
            ' column 0.
            Go_home = -1
            Go_home_value = 1
            Grid_Master_Menu.CurrentCell = Grid_Master_Menu(0, 1)
            fill_description_field()
        Catch ex As Exception
            err("Editor personal details button", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_address_Click(sender As Object, e As EventArgs) Handles btn_address.Click
        Try
            Go_home = -1
            ' The address button uses value 11 and row 2 of column 0. A missing cell makes the
            ' CurrentCell assignment throw, which is reported through err.
            Go_home_value = 11
            Grid_Master_Menu.CurrentCell = Grid_Master_Menu(0, 2)
            fill_description_field()
        Catch ex As Exception
            err("Editor address button", ex, "", 0)
        End Try
    End Sub
    Private Sub Medical_Notes_TextChanged(sender As Object, e As EventArgs) Handles Medical_Notes.TextChanged
        ' Text set while loading_medical_test is -1 does not reach Alter_Change(5), so filling the
        ' box with that flag at -1 is not recorded as an edit.
        If loading_medical_test <> -1 Then
            Alter_Change(5)
        End If
    End Sub
    Private Sub Relationship_To_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Relationship_To.SelectedIndexChanged

    End Sub
    Private Sub Memo_Opening_CheckedChanged(sender As Object, e As EventArgs) Handles Memo_Opening.CheckedChanged
        ' From here to the end of the file, each handler only reports an edit with a per-field
        ' code: 19 for Memo_Opening, 24 for the preferred name and its Hidden_ box, 25 for Pin,
        ' and 11 for the other text fields and Hidden_ boxes.
        Alter_Change(19)
    End Sub
    Private Sub Gender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Gender.SelectedIndexChanged
        Alter_Change(11)
    End Sub
    Private Sub Title_TextChanged(sender As Object, e As EventArgs) Handles Title.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Preffered_Name_TextChanged(sender As Object, e As EventArgs) Handles Preffered_Name.TextChanged
        Alter_Change(24)
    End Sub
    Private Sub Middle_Name_TextChanged(sender As Object, e As EventArgs) Handles Middle_Name.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Other_Surname_TextChanged(sender As Object, e As EventArgs) Handles Other_Surname.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Mobile_Phone_TextChanged(sender As Object, e As EventArgs) Handles Mobile_Phone.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Personal_Email_TextChanged(sender As Object, e As EventArgs) Handles Personal_Email.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Business_phone_TextChanged(sender As Object, e As EventArgs) Handles Business_phone.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Business_Fax_TextChanged(sender As Object, e As EventArgs) Handles Business_Fax.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Business_Email_TextChanged(sender As Object, e As EventArgs) Handles Business_Email.TextChanged
        Alter_Change(11)
    End Sub
    Private Sub Pin_TextChanged(sender As Object, e As EventArgs) Handles Pin.TextChanged
        Alter_Change(25)
    End Sub
    Private Sub Hidden_occupation_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_occupation.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_Title_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Title.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_preferred_name_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_preferred_name.CheckedChanged
        Alter_Change(24)
    End Sub
    Private Sub Hidden_Middle_name_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Middle_name.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_Birthdate_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Birthdate.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_other_surname_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_other_surname.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_personal_mobile_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_personal_mobile.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_personal_email_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_personal_email.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_Business_phone_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Business_phone.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_business_fax_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_business_fax.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub Hidden_Business_email_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Business_email.CheckedChanged
        Alter_Change(11)
    End Sub
    Private Sub File_Last_edit_Validated(sender As Object, e As EventArgs) Handles File_Last_edit.Validated
        ' Copies the validated text into the status strip behind a "File Last Edit: " prefix; an
        ' empty field clears the strip instead of leaving the bare prefix.
        If Len(File_Last_edit.Text) > 0 Then
            ToolStrip_Edit_Date.Text = "File Last Edit: " & File_Last_edit.Text
        Else
            ToolStrip_Edit_Date.Text = ""
        End If
    End Sub

End Class
