' Lets an administrator keep a list of user names, each with a password, notes, email and SMS
' details and a set of numbered access areas, and stores them with the global security settings.
' Load reads tbl_startup and the paired tbl_security and tbl_security2 rows into the form-level
' arrays Text_input, access_level and user_id. Those arrays are indexed by a slot number held in
' each User list item's Value1. While a user is selected, the text boxes and the Level1 to Level6
' checked lists write edits straight back into the arrays, and setting_Access stops that
' write-back while the form fills the controls itself. Any edit sets change to -1, which on
' closing triggers validation and a full rewrite of both security tables. The report button does
' the same rewrite before showing its dialog.
Imports System.ComponentModel

Public Class Security_setup
    ''' <summary>
    ''' Ordered control names handed to Check_Return_Esc_Move by the key handlers of the detail
    ''' fields, so those fields share one movement sequence.
    ''' </summary>
    Dim key_order() As String = New String() {"SPassword", "SNotes", "SEmailAddress", "SEmailName", "SEmailPassword", "SsmsMobile", "SsmsUserName", "SsmsPassword", "Visitation_Request"}
    ''' <summary>
    ''' Per-user text fields, as [field, slot]. Fields 0 to 8 are password, notes, email address,
    ''' email name, SMS mobile, SMS user, SMS password, visitation name and the alternate email
    ''' password, which is saved in the sms_key column.
    ''' </summary>
    Dim Text_input(8, 200) As String
    ''' <summary>
    ''' Access flags, as [area, slot], where -1 means granted and 0 means not. Area 0 is the
    ''' Security Setup check box and areas 1 to 140 are items of the Level lists. Slots run 0 to
    ''' 200.
    ''' </summary>
    Dim access_level(140, 200) As Integer
    Dim position_id As Integer
    ''' <summary>
    ''' Dirty flag: -1 once anything is edited, reset to 0 at the end of Load. FormClosing and
    ''' Btn_report rewrite the tables only when it is -1.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Set to -1 while btn_up or btn_down runs, so User_SelectedIndexChanged ignores selection
    ''' changes raised by the move.
    ''' </summary>
    Dim Moving_item As Integer
    ''' <summary>
    ''' -1 when security is switched on and 0 when off. It is written to tbl_startup's Security
    ''' column on save.
    ''' </summary>
    Dim security_active As Integer
    ''' <summary>
    ''' The encrpted_notebook value read at Load. It is compared with Encrypt.Checked on save to
    ''' decide whether Security_Encrpt must run.
    ''' </summary>
    Dim encrypt_Load_status As Integer
    Dim username_change As Integer
    Dim sms_user_name(200) As String
    Dim sms_password(200) As String
    ''' <summary>
    ''' Persistent id per slot. It is written to the User_id column and is the key the memory tables
    ''' use; 0 means no id has been assigned yet.
    ''' </summary>
    Dim user_id(200) As Integer
    ''' <summary>
    ''' Becomes -1 the first time the form is shown. Until then, Mode_off and Startup_Case_Sensitive
    ''' handlers skip their load-time side effects.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 while code fills the detail controls from the arrays. The TextChanged,
    ''' Security_Check and set_Access_level handlers then skip their write-back, so loading one user
    ''' never overwrites another user's data.
    ''' </summary>
    Dim setting_Access As Integer
    ''' <summary>
    ''' Re-entrancy guard for Level1_ItemCheck. SetItemChecked calls inside it raise ItemCheck
    ''' again, and this flag stops them from cascading.
    ''' </summary>
    Dim fixing_up_list As Integer
    ''' <summary>
    ''' Built fresh on each close as the list of trimmed passwords seen so far, for the
    ''' duplicate-password check.
    ''' </summary>
    Dim psswrd() As String = New String() {}
    ''' <summary>
    ''' Set to -1 after the alternate-email-password notice has been shown once in this form
    ''' instance.
    ''' </summary>
    Dim Email_Password_Focus As Integer
    ''' <summary>
    ''' Restores the cursor that FormClosing set busy, then disposes the form so that the next
    ''' opening starts from a fresh Load.
    ''' </summary>
    Private Sub Security_setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CursorFree()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Saves only when change is -1. If security is on, it first enforces three rules, and any
    ''' failure sets e.Cancel and keeps the form open. Then it writes the startup settings, rewrites
    ''' every user row in list order, runs the encryption dialog when the Encrypt choice changed,
    ''' and purges orphaned memory rows.
    ''' </summary>
    Private Sub Security_setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim temp1 As String
        Try
            CursorBusy()
            Dim i As Integer
            Dim a As Integer
            Dim password_ok As Integer
            Dim password_ok2 As Integer
            Dim temp2 As String
            Dim temp3 As String
            ' Empties the array so UBound returns -1 and the first ReDim Preserve creates element
            ' 0.
            ReDim psswrd(-1)
            If change = -1 Then
                ' The rules are checked only when security is on. Switched off, the list is saved
                ' as it stands.
                If On_Mode.Checked Then
                    For row = 0 To User.Items.Count - 1
                        i = CType(User.Items.Item(row), Common_ListItem.ItemData).Value1
                        ' Each user's password is appended, then compared only with the entries
                        ' before it. Example: passwords "abc", "" and "abc" give no compare for
                        ' row 0, a skip for row 1 because it is blank, and a match with psswrd(0)
                        ' for row 2, so password_ok becomes -1.
                        ReDim Preserve psswrd(UBound(psswrd) + 1)
                        Trim(Text_input(0, i))
                        psswrd(UBound(psswrd)) = Trim(Text_input(0, i))
                        For a = 0 To UBound(psswrd) - 1
                            If Len(Trim(Text_input(0, i))) > 0 Then
                                If Trim(Text_input(0, i)) = psswrd(a) Then
                                    password_ok = -1
                                End If
                            End If
                        Next
                        ' Records that at least one user holds area 0, the Security Setup right.
                        If access_level(0, i) = -1 Then
                            password_ok2 = -1
                        End If
                    Next
                    ' Rule 1: without a user holding area 0, nobody could reopen this form once
                    ' security is active.
                    If password_ok2 = 0 Then
                        MsgBox("A least one User-name 'Must' have the security level 'Security Setup' attached to them so someone can have access back into this security area", vbInformation, PC)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If password_ok = -1 Then
                        MsgBox("You currently have at least two user-names with the same password, this is Not permitted, please change one of the user-name passwords", vbInformation, PC)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Rule 3: every user needs at least one granted area among 0 to 140.
                    ' password_ok2 is reset per user and the scan stops at the first -1.
                    For row = 0 To User.Items.Count - 1
                        password_ok2 = 0
                        i = CType(User.Items.Item(row), Common_ListItem.ItemData).Value1
                        For a = 0 To 140
                            If access_level(a, i) = -1 Then
                                password_ok2 = -1
                                Exit For
                            End If
                        Next
                        If password_ok2 = 0 Then
                            MsgBox("You have entered a username without entering any security levels to it, unable to exit security setup until you enter at least one security level to all usenames", vbInformation, PC)
                            e.Cancel = True
                            Exit Sub
                        End If
                    Next
                End If
                ' Global settings live in row 0 of tbl_startup and are saved before the user
                ' tables.
                OpenSE("tbl_startup")
                EditSE("encrpted_notebook", 0, Encrypt.Checked)
                EditSE("Security_on_startup", 0, Startup_method.Checked)
                EditSE("Security_Case_Sensitive", 0, Startup_Case_Sensitive.Checked)
                EditSE("Security", 0, security_active)
                SaveSE()

                ' Every row of both security tables is deleted and saved before being rebuilt, so
                ' the tables end up holding exactly the users now in the list.
                OpenSE("tbl_security")
                OpenSE2("tbl_security2")
                DeleteAllRowsSE()
                DeleteAllRowsSE2()
                SaveSE()
                SaveSE2()
                ' Reopened after the wipe so the rows added below go into the emptied tables.
                OpenSE("tbl_security")
                OpenSE2("tbl_security2")
                ' Rows are written in list order. On the next Load each row index becomes the
                ' slot, so slots are renumbered to 0, 1, 2… in display order. Example: a list
                ' showing B (slot 2) then A (slot 0) saves B as row 0 and A as row 1.
                For row = 0 To User.Items.Count - 1
                    a = CType(User.Items.Item(row), Common_ListItem.ItemData).Value1
                    ' A row is added to both tables together, so row n of tbl_security2 always
                    ' belongs to the same user as row n of tbl_security. Load depends on that
                    ' pairing.
                    AddRowSE()
                    AddRowSE2()
                    RowDataSE("UserName", User.Items.Item(row).ToString)
                    ' Mode 0 of password_encrypt is used on save; Load reverses it with mode 1.
                    RowDataSE("passwrd", password_encrypt(Trim(Text_input(0, a)), 0))
                    RowDataSE("notes", Trim(Text_input(1, a)))
                    RowDataSE("email_address", Trim(Text_input(2, a)))
                    RowDataSE("email_name", Trim(Text_input(3, a)))
                    ' All spaces are stripped from the SMS mobile value, not only the outer ones.
                    temp2 = Trim(Text_input(4, a))
                    temp2 = temp2.Replace(" ", "")
                    RowDataSE("sms_details", temp2)
                    RowDataSE("sms_user", Trim(Text_input(5, a)))
                    RowDataSE("sms_pass", Trim(Text_input(6, a)))
                    RowDataSE("Visitation_name", Trim(Text_input(7, a)))
                    ' Spaces are appended before Left1 takes 20 characters, so a short value is
                    ' stored padded. Load trims the padding off again.
                    temp3 = Left1(Trim(Text_input(8, a)) & "                         ", 20)
                    RowDataSE("sms_key", temp3)
                    ' New users, and slots cleared by btn_delete, get a fresh id here. The id is
                    ' kept in user_id so a later save reuses it.
                    If user_id(a) = 0 Then
                        user_id(a) = create_user_id()
                    End If
                    RowDataSE("User_id", user_id(a))
                    ' Areas 0 to 80 go to tbl_security and areas 81 to 140 to tbl_security2.
                    For i = 0 To 140
                        If i < 81 Then
                            RowDataSE("area" & Trim(Str(i)), access_level(i, a))
                        Else
                            RowDataSE2("area" & Trim(Str(i)), access_level(i, a))
                        End If
                    Next
                    UpdateRowSE()
                    UpdateRowSE2()
                    SaveSE()
                    SaveSE2()
                Next
                SaveSE()
                ' A change of the Encrypt box since Load sets pass1 to 0 for switching off or 1
                ' for switching on, then runs Security_Encrpt. An unchanged box skips the dialog.
                If encrypt_Load_status = 1 And Encrypt.Checked = False Then
                    pass1 = 0
                    Security_Encrpt.ShowDialog()
                End If
                If encrypt_Load_status = 0 And Encrypt.Checked = True Then
                    pass1 = 1
                    Security_Encrpt.ShowDialog()
                End If
                ' Runs after the rewrite so that ids of deleted users are already absent from
                ' tbl_security.
                clear_up_memory()
                MsgBox("The security changes will take effect the next time you enter" & Carriage_R & "Pastoral Care.", vbInformation, PC)
            End If
        Catch ex As Exception
            temp1 = ""
            err("Security Saving", ex, temp1, 0)
        End Try
        ' The network lock is released whether the close saved, was cancelled or failed.
        If Network = -1 Then
            unlock_area(2)
        End If
    End Sub
    ''' <summary>
    ''' For each of the three memory tables, deletes every row whose user_id has no matching row in
    ''' tbl_security. Outside the developer edition, errors are skipped rather than raised.
    ''' </summary>
    Sub clear_up_memory()
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        Dim table_row As Integer
        Dim temp3 As String

        ' For each row, a query on tbl_security by the row's user_id decides whether that user
        ' still exists.
        OpenSE("tbl_embedding_memory")
        For row = 0 To MaxRowSE
            table_row = ViewSE("user_id", row)
            temp3 = "SELECT * FROM [tbl_security] WHERE [user_id] =" & Trim(Str(table_row)) & ";"
            OpenSV(temp3)
            ' MaxRowSV of -1 means the query returned no rows, so the memory row's user is gone.
            If MaxRowSV = -1 Then
                DeleteRowSE(row)
                SaveSE()
            End If
        Next

        OpenSE("tbl_email_memory")
        For row = 0 To MaxRowSE
            table_row = ViewSE("user_id", row)
            temp3 = "SELECT * FROM [tbl_security] WHERE [user_id] =" & Trim(Str(table_row)) & ";"
            OpenSV(temp3)
            If MaxRowSV = -1 Then
                DeleteRowSE(row)
                SaveSE()
            End If
        Next

        OpenSE("tbl_sms_roster_memory")
        For row = 0 To MaxRowSE
            table_row = ViewSE("user_id", row)
            temp3 = "SELECT * FROM [tbl_security] WHERE [user_id] =" & Trim(Str(table_row)) & ";"
            OpenSV(temp3)
            If MaxRowSV = -1 Then
                DeleteRowSE(row)
                SaveSE()
            End If
        Next
    End Sub
    Private Sub Security_setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Scale settings are applied before and after InitializeComponent so the designer-built
    ''' controls are laid out under the form's scaling.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fills the checked-list fonts, help and access items, then reads the settings and every
    ''' security row into the arrays.
    ''' </summary>
    Private Sub Security_setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim temp1 As String
        Try
            Change_To_Arial_10_Font(Level1) : Change_To_Arial_10_Font(Level2) : Change_To_Arial_10_Font(Level3) : Change_To_Arial_10_Font(Level4) : Change_To_Arial_10_Font(Level5) : Change_To_Arial_10_Font(Level6)
            LoadHelp(Me)
            Security_Access_Setup()
            Dim ss As String
            Dim i As Integer
            OpenSE("tbl_startup")
            ' Assigning Encrypt.Checked converts the stored number to a Boolean, so any nonzero
            ' value checks the box.
            encrypt_Load_status = ViewSE("encrpted_notebook", 0)
            Encrypt.Checked = encrypt_Load_status
            Startup_method.Checked = ViewSE("Security_on_startup", 0)
            Startup_Case_Sensitive.Checked = ViewSE("Security_Case_Sensitive", 0)
            security_active = ViewSE("Security", 0)
            ' Only -1 switches security on here. Setting On_Mode raises On_Mode_CheckedChanged,
            ' which enables the controls.
            If security_active = -1 Then
                On_Mode.Checked = True
            End If
            OpenSE("tbl_security")
            OpenSE2("tbl_security2")
            ' Each table row index becomes the user's slot. This assumes no more than 201 rows,
            ' the size of the arrays.
            For row = 0 To MaxRowSE
                ss = ViewSE("UserName", row)
                ' The slot is kept in the list item's Value1, so it stays with the user when the
                ' list is reordered or renamed.
                User.Items.Add(New Common_ListItem.ItemData(ss, row))
                ' Mode 1 turns the stored password back into editable text.
                Text_input(0, row) = password_encrypt(ViewSE("passwrd", row), 1)
                Text_input(1, row) = ViewSE("notes", row)
                Text_input(2, row) = ViewSE("email_address", row)
                Text_input(3, row) = ViewSE("email_name", row)
                Text_input(4, row) = ViewSE("sms_details", row)
                Text_input(5, row) = ViewSE("sms_user", row)
                Text_input(6, row) = ViewSE("sms_pass", row)
                Text_input(7, row) = ViewSE("Visitation_name", row)
                ' Trimmed to undo the padding added on save.
                Text_input(8, row) = Trim(ViewSE("sms_key", row))
                user_id(row) = ViewSE("User_id", row)

                For i = 0 To 140
                    If i < 81 Then
                        access_level(i, row) = ViewSE("area" & Trim(Str(i)), row)
                    Else
                        ' When tbl_security2 has no rows, areas 81 to 140 stay 0 for every user.
                        If MaxRowSE2 > -1 Then
                            access_level(i, row) = ViewSE2("area" & Trim(Str(i)), row)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            temp1 = ""
            err("Security Loading", ex, temp1, 0)
        End Try
        ' The control assignments above raise handlers that set change to -1. Resetting it here
        ' means an untouched form closes without saving.
        change = 0
    End Sub

    ''' <summary>
    ''' Returns 0 when get_unique_id returns 0. Otherwise it returns the local user_id after the
    ''' call; the 32 is passed to get_unique_id unchanged.
    ''' </summary>
    Function create_user_id() As Integer
        Dim user_id As Integer
        If get_unique_id(user_id, 32) = 0 Then
            create_user_id = 0
        Else
            create_user_id = user_id
        End If
    End Function
    ''' <summary>
    ''' Enter and Esc handling for the detail boxes is delegated to Check_Return_Esc_Move with the
    ''' shared key_order.
    ''' </summary>
    Private Sub SPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles SPassword.KeyDown, SNotes.KeyDown, SEmailAddress.KeyDown, SEmailName.KeyDown, SsmsPassword.KeyDown, SsmsMobile.KeyDown, SsmsUserName.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    ''' <summary>
    ''' Reacts only when Mode_off becomes checked. It marks the form dirty, switches security off
    ''' and disables the user editing controls.
    ''' </summary>
    Private Sub Mode_off_CheckedChanged(sender As Object, e As EventArgs) Handles Mode_off.CheckedChanged
        If Mode_off.Checked = False Then
            Exit Sub
        End If
        change = -1
        security_active = 0
        GroupBox1.Enabled = False
        Encrypt.Enabled = False
        Startup_method.Enabled = False
        Label2.Enabled = False
        User_in.Enabled = False
        User.Enabled = False
        btn_delete.Enabled = False
        btn_up.Enabled = False
        btn_down.Enabled = False
        Startup_Case_Sensitive.Enabled = False
        ' Encrypt is cleared only after the form has been shown, so the box read at Load is not
        ' altered by the initial radio state.
        If loaded = -1 Then
            Encrypt.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the selected user's slot data into the detail controls.
    ''' </summary>
    Private Sub User_SelectedIndexChanged(sender As Object, e As EventArgs) Handles User.SelectedIndexChanged
        Dim a As Integer
        Dim temp1 As String

        Try
            ' Selection changes caused by Move_Up or Move_Down are ignored.
            If Moving_item = -1 Then
                Exit Sub
            End If
            If User.SelectedIndex > -1 Then
                ' Write-back is suspended while controls are filled and restored at the end of the
                ' block.
                setting_Access = -1
                GroupBox1.Enabled = True
                User_in.Text = User.SelectedItem.ToString
                a = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
                ' Area 0 maps to the Security_Check box rather than to a list item.
                If access_level(0, a) = -1 Then
                    Security_Check.Checked = True
                Else
                    Security_Check.Checked = False
                End If
                ' Areas 1 to 140 are pushed to whichever Level list item carries that area number.
                ' Area numbers with no item are skipped by Set_Access_Item.
                For i = 1 To 140
                    If access_level(i, a) = -1 Then
                        Set_Access_Item(i, -1)
                    Else
                        Set_Access_Item(i, 0)
                    End If
                Next
                SPassword.Text = Text_input(0, a)
                SNotes.Text = Text_input(1, a)
                SEmailAddress.Text = Text_input(2, a)
                SEmailName.Text = Text_input(3, a)
                SsmsMobile.Text = Text_input(4, a)
                SsmsUserName.Text = Text_input(5, a)
                SsmsPassword.Text = Text_input(6, a)
                Visitation_Request.Text = Text_input(7, a)
                SEmailPassword.Text = Text_input(8, a)
                setting_Access = 0
            End If
        Catch ex As Exception
            temp1 = ""
            err("Security Listbox Change", ex, temp1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the check state for area pos, with sw = -1 for checked. Position 0 drives
    ''' Security_Check. Other positions search Level1 to Level6 in order and stop at the first item
    ''' whose Value1 equals pos.
    ''' </summary>
    Private Sub Set_Access_Item(pos As Integer, sw As Integer)
        Dim a As Integer
        If pos = 0 Then
            If sw = -1 Then
                Security_Check.Checked = True
            Else
                Security_Check.Checked = False
            End If
            Exit Sub
        End If
        For a = 0 To Level1.Items.Count - 1
            If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level1.SetItemChecked(a, True)
                Else
                    Level1.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
        For a = 0 To Level2.Items.Count - 1
            If DirectCast(Level2.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level2.SetItemChecked(a, True)
                Else
                    Level2.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
        For a = 0 To Level3.Items.Count - 1
            If DirectCast(Level3.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level3.SetItemChecked(a, True)
                Else
                    Level3.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
        For a = 0 To Level4.Items.Count - 1
            If DirectCast(Level4.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level4.SetItemChecked(a, True)
                Else
                    Level4.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
        For a = 0 To Level5.Items.Count - 1
            If DirectCast(Level5.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level5.SetItemChecked(a, True)
                Else
                    Level5.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
        For a = 0 To Level6.Items.Count - 1
            If DirectCast(Level6.Items(a), Common_ListItem.ItemData).Value1 = pos Then
                If sw = -1 Then
                    Level6.SetItemChecked(a, True)
                Else
                    Level6.SetItemChecked(a, False)
                End If
                Exit Sub
            End If
        Next
    End Sub
    Private Sub btn_Close_Click_1(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    ''' <summary>
    ''' Reacts only when On_Mode becomes checked. It marks the form dirty, switches security on,
    ''' enables the editing controls and moves focus to the user name box.
    ''' </summary>
    Private Sub On_Mode_CheckedChanged(sender As Object, e As EventArgs) Handles On_Mode.CheckedChanged
        If On_Mode.Checked = False Then
            Exit Sub
        End If
        change = -1
        security_active = -1
        Encrypt.Enabled = True
        Startup_method.Enabled = True
        Label2.Enabled = True
        User_in.Enabled = True
        User.Enabled = True
        btn_delete.Enabled = True
        btn_up.Enabled = True
        btn_down.Enabled = True
        Startup_Case_Sensitive.Enabled = True
        User_in.Focus()
    End Sub
    ''' <summary>
    ''' After Enter has added or renamed a user, the selection is -1, so the detail area is disabled
    ''' and cleared. Any other key pressed with no selection clears it too.
    ''' </summary>
    Private Sub User_in_KeyDown(sender As Object, e As KeyEventArgs) Handles User_in.KeyDown
        AddEditListboxsecurity(User, User_in, change, e)
        If User.SelectedIndex = -1 Then
            GroupBox1.Enabled = False
            clear_properities()
        End If
    End Sub
    Private Sub User_in_TextChanged(sender As Object, e As EventArgs) Handles User_in.TextChanged
        ' Add_Button_active receives the text box and btn_Add on every text change.
        Add_Button_active(User_in, btn_Add)
    End Sub
    ''' <summary>
    ''' Blanks the detail controls and unchecks every list item while setting_Access is -1, so the
    ''' stored arrays of the previous user are left intact.
    ''' </summary>
    Sub clear_properities()
        setting_Access = -1
        SPassword.Text = ""
        SNotes.Text = ""
        SEmailAddress.Text = ""
        SEmailName.Text = ""
        SEmailPassword.Text = ""
        SsmsMobile.Text = ""
        SsmsUserName.Text = ""
        SsmsPassword.Text = ""
        Security_Check.Checked = False
        For a = 0 To Level1.Items.Count - 1
            Level1.SetItemChecked(a, False)
        Next
        For a = 0 To Level2.Items.Count - 1
            Level2.SetItemChecked(a, False)
        Next
        For a = 0 To Level3.Items.Count - 1
            Level3.SetItemChecked(a, False)
        Next
        For a = 0 To Level4.Items.Count - 1
            Level4.SetItemChecked(a, False)
        Next
        For a = 0 To Level5.Items.Count - 1
            Level5.SetItemChecked(a, False)
        Next
        For a = 0 To Level6.Items.Count - 1
            Level6.SetItemChecked(a, False)
        Next
        setting_Access = 0
    End Sub
    Private Sub SPassword2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SNotes.KeyPress, SEmailName.KeyPress
    End Sub
    ''' <summary>
    ''' Marks the form dirty and discards the space key for the password, email address and mobile
    ''' boxes. This is key input only; save still trims and, for the mobile, strips spaces.
    ''' </summary>
    Private Sub SPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SPassword.KeyPress, SEmailAddress.KeyPress, SsmsMobile.KeyPress
        change = -1
        If Asc(e.KeyChar) = 32 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The TextChanged handlers share one pattern: they mark the form dirty and, unless controls
    ''' are being filled, copy the text into Text_input for the selected user's slot.
    ''' </summary>
    Private Sub SPassword_TextChanged(sender As Object, e As EventArgs) Handles SPassword.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(0, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SPassword.Text
            End If
        End If
    End Sub
    Private Sub SNotes_TextChanged(sender As Object, e As EventArgs) Handles SNotes.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(1, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SNotes.Text
            End If
        End If
    End Sub
    Private Sub SEmailAddress_TextChanged(sender As Object, e As EventArgs) Handles SEmailAddress.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(2, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SEmailAddress.Text
            End If
        End If
    End Sub
    Private Sub SEmailName_TextChanged(sender As Object, e As EventArgs) Handles SEmailName.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(3, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SEmailName.Text
            End If
        End If
    End Sub
    Private Sub SsmsMobile_TextChanged(sender As Object, e As EventArgs) Handles SsmsMobile.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(4, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SsmsMobile.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' The explanation is shown only the first time the box gains focus in this form instance.
    ''' </summary>
    Private Sub SEmailPassword_GotFocus(sender As Object, e As EventArgs) Handles SEmailPassword.GotFocus
        If Email_Password_Focus = 0 Then

            Email_Password_Focus = -1
            MsgBox("The 'Alternate Email Password' is needed when using Office365 or GMAIL SMTP as each user has to have their own unique SMTP password to use Office365 or GMAIL SMTP. Please ensure you enter the persons email address in the 'Alternate Email Address' as its the unique combination of a persons email address with their password that allows a person to log into Office365 or GMAIL SMTP" & Carriage_R_D & "For all other SMTP providers you do not need to use this password field as the password entered in the Global Email setup for SMTP can be used for all the different users using Pastoral Care.", vbInformation, PC)
        End If
    End Sub

    Private Sub SEmailPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles SEmailPassword.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub

    Private Sub SEmailPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SEmailPassword.KeyPress
        change = -1
        If Asc(e.KeyChar) = 32 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the alternate email password in field 8, which save writes to the sms_key column.
    ''' </summary>
    Private Sub SEmailPassword_TextChanged(sender As Object, e As EventArgs) Handles SEmailPassword.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(8, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SEmailPassword.Text
            End If
        End If
    End Sub
    Private Sub SsmsUserName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SsmsUserName.KeyPress
        username_change = -1
        change = -1
    End Sub
    Private Sub SsmsUserName_TextChanged(sender As Object, e As EventArgs) Handles SsmsUserName.TextChanged
        username_change = -1
        change = -1
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(5, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SsmsUserName.Text
            End If
        End If
    End Sub

    Private Sub SsmsPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SsmsPassword.KeyPress
        username_change = -1
        change = -1
    End Sub

    Private Sub SsmsPassword_TextChanged(sender As Object, e As EventArgs) Handles SsmsPassword.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(6, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = SsmsPassword.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moving_item brackets the move so the reselection does not reload the detail controls. Only a
    ''' successful move marks the form dirty.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        Moving_item = -1
        If Move_Up(User) = True Then
            change = -1
        End If
        Moving_item = 0
    End Sub
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        Moving_item = -1
        If Move_Down(User) = True Then
            change = -1
        End If
        Moving_item = 0
    End Sub
    Private Sub Encrypt_CheckedChanged(sender As Object, e As EventArgs) Handles Encrypt.CheckedChanged
        change = -1
    End Sub
    Private Sub Startup_method_CheckedChanged(sender As Object, e As EventArgs) Handles Startup_method.CheckedChanged
        change = -1
    End Sub
    ''' <summary>
    ''' Grants area 0 and every item in Level2 to Level6, and every Level1 item except areas 31, 4,
    ''' 74 and 75, which are unchecked and cleared. Level1_ItemCheck treats those four as
    ''' alternatives to 1/2, 5, 70 and 71.
    ''' </summary>
    Private Sub Btn_All_Levels_Click(sender As Object, e As EventArgs) Handles Btn_All_Levels.Click
        Dim i As Integer
        Dim a As Integer
        Dim temp1 As String
        Try
            change = -1
            ' Needs a selected user. With none, the index lookup throws and the Catch reports it
            ' through err.
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            Security_Check.Checked = True
            access_level(0, i) = -1
            For a = 0 To Level1.Items.Count - 1
                position_id = CType(Level1.Items.Item(a), Common_ListItem.ItemData).Value1
                If position_id <> 31 And position_id <> 4 And position_id <> 74 And position_id <> 75 Then
                    Level1.SetItemChecked(a, True)
                    access_level(position_id, i) = -1
                Else
                    Level1.SetItemChecked(a, False)
                    access_level(position_id, i) = 0

                End If
            Next
            For a = 0 To Level2.Items.Count - 1
                position_id = CType(Level2.Items.Item(a), Common_ListItem.ItemData).Value1
                Level2.SetItemChecked(a, True)
                access_level(position_id, i) = -1
            Next
            For a = 0 To Level3.Items.Count - 1
                position_id = CType(Level3.Items.Item(a), Common_ListItem.ItemData).Value1
                Level3.SetItemChecked(a, True)
                access_level(position_id, i) = -1
            Next
            For a = 0 To Level4.Items.Count - 1
                position_id = CType(Level4.Items.Item(a), Common_ListItem.ItemData).Value1
                Level4.SetItemChecked(a, True)
                access_level(position_id, i) = -1
            Next
            For a = 0 To Level5.Items.Count - 1
                position_id = CType(Level5.Items.Item(a), Common_ListItem.ItemData).Value1
                Level5.SetItemChecked(a, True)
                access_level(position_id, i) = -1
            Next
            For a = 0 To Level6.Items.Count - 1
                position_id = CType(Level6.Items.Item(a), Common_ListItem.ItemData).Value1
                Level6.SetItemChecked(a, True)
                access_level(position_id, i) = -1
            Next

        Catch ex As Exception
            temp1 = ""
            err("Security Access All Levels", ex, temp1, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected user after Remove_Item confirms. It wipes that slot's data so a later
    ''' add reusing the slot starts empty.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Dim i As Integer
        Dim result As Object
        Dim j As Integer
        If User.SelectedIndex = -1 Then
            MsgBox("Please Choose which user that you would like to remove first", vbInformation, PC)
            Exit Sub
        End If
        ' The slot is read before Remove_Item, while the item is still in the list.
        i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
        result = Remove_Item(User, User_in, "")
        If result = False Then
            Exit Sub
        End If
        setting_Access = -1
        change = -1
        For j = 0 To 140
            access_level(j, i) = 0
        Next
        For j = 0 To 8
            Text_input(j, i) = ""
        Next
        ' With user_id 0, the user's id is absent from the rewritten tbl_security, so
        ' clear_up_memory removes their memory rows on the next save.
        user_id(i) = 0
        clear_properities()
        GroupBox1.Enabled = False
        setting_Access = 0
        change = -1
    End Sub
    Private Sub SecurityAccess_SelectedIndexChanged_1(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Enter in the user name box either adds a new user, when nothing is selected, or renames the
    ''' selected one in place. The change parameter is ByRef, so the caller's flag is set.
    ''' </summary>
    Sub AddEditListboxsecurity(list_box As ListBox, text_box As TextBox,
                               ByRef change As Integer, e As KeyEventArgs)
        Dim position_id As Integer
        Dim i As Integer
        Dim temp1 As String
        Dim force_it As Integer
        Dim Old_position As Integer
        Dim ort_val As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                ' SuppressKeyPress stops the Enter from reaching the text box itself.
                e.SuppressKeyPress = True
                If Len(Trim(text_box.Text)) > 0 Then
                    change = -1
                    If list_box.SelectedIndex = -1 Then
                        For i = 0 To list_box.Items.Count - 1
                            ' Duplicate names are compared in upper case, so "Ann" and "ANN" count
                            ' as the same.
                            If UCase(list_box.Items(i).ToString()) = UCase(Trim(text_box.Text)) Then
                                MsgBox("This username you want to add has already been created, please enter a different username", vbInformation, PC)
                                Exit Sub
                            End If
                        Next
                        ' Finds the lowest slot not used by any list item. The scan restarts after
                        ' each hit. Example: existing slots 0, 1 and 3 give ort_val 0, then 1,
                        ' then 2, and the pass at 2 finds no match, so the new user gets slot 2.
                        ort_val = 0
                        Do While force_it <> -1
                            force_it = -1
                            For i = 0 To list_box.Items.Count - 1
                                If CType(list_box.Items.Item(i), Common_ListItem.ItemData).Value1 = ort_val Then
                                    ort_val = ort_val + 1
                                    force_it = 0
                                    Exit For
                                End If
                            Next
                        Loop
                        ' Slots above 200 would fall outside the arrays, so adding stops there.
                        If ort_val > 200 Then
                            MsgBox("Unable to add any more usernames, 200 is the max allowed within Pastoral Care", vbInformation, PC)
                            Exit Sub
                        End If
                        list_box.Items.Add(New Common_ListItem.ItemData(Trim(text_box.Text), ort_val))
                        text_box.Text = ""
                    Else
                        ' Rename: a new item with the same slot is added at the end, copied back
                        ' to the old position, and the end copy is removed. The user keeps both
                        ' slot and place in the list.
                        Old_position = list_box.SelectedIndex
                        position_id = CType(list_box.Items(list_box.SelectedIndex), Common_ListItem.ItemData).Value1
                        list_box.Items.RemoveAt(list_box.SelectedIndex)
                        list_box.Items.Add(New Common_ListItem.ItemData(Trim(text_box.Text), position_id))
                        list_box.SelectedIndex = list_box.Items.Count - 1
                        list_box.Items.Insert(Old_position, list_box.SelectedItem)
                        list_box.Items.RemoveAt(list_box.Items.Count - 1)
                        list_box.SelectedIndex = Old_position
                        ' Clearing the selection afterwards lets User_in_KeyDown disable and clear
                        ' the detail area.
                        list_box.SelectedIndex = -1
                        text_box.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            temp1 = ""
            err("Security List box Enter", ex, temp1, 0)
        End Try
    End Sub
    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter
    End Sub
    ''' <summary>
    ''' Runs its body only on the first Shown of this instance and sets loaded to -1. When the
    ''' conversion marker file exists, it is deleted and, if users exist, a notice suggests
    ''' reviewing their access. Errors here are ignored.
    ''' </summary>
    Private Sub Security_setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded <> -1 Then
            loaded = -1
            Try
                If System.IO.File.Exists(Local_Path & "Conversion_Completed.dat") = True Then
                    Kill(Local_Path & "Conversion_Completed.dat")
                    If User.Items.Count > 0 Then
                        MsgBox("Please Note" & Carriage_R_D & "Each new version of Pastoral Care means the security area has been expanded to include the new developed areas." & Carriage_R_D & "It is recommended that you review each persons security access to see if you would like to give them access to the new areas.", vbInformation, PC)
                    End If

                End If
            Catch ex As Exception
            End Try

        End If
    End Sub
    Private Sub btn_sms_account_Click(sender As Object, e As EventArgs) Handles btn_sms_account.Click
        sms_Register.ShowDialog()
    End Sub
    Private Sub btn_history_Click(sender As Object, e As EventArgs) Handles btn_history.Click
        Security_History.ShowDialog()
    End Sub
    ''' <summary>
    ''' Entering a list clears the selection in the other five lists. Returning to a list and
    ''' clicking the item that was selected before therefore still raises SelectedIndexChanged,
    ''' which set_Access_level relies on.
    ''' </summary>
    Private Sub Level1_GotFocus(sender As Object, e As EventArgs) Handles Level1.GotFocus
        Level2.SelectedIndex = -1
        Level3.SelectedIndex = -1
        Level4.SelectedIndex = -1
        Level5.SelectedIndex = -1
        Level6.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Keeps pairs of Level1 areas mutually exclusive. Checking 1 or 2 unchecks 31, and 31 unchecks
    ''' both 1 and 2. The pairs 4 and 5, 70 and 74, and 71 and 75 exclude each other the same way.
    ''' </summary>
    Private Sub Level1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Level1.ItemCheck
        Dim sel_area As Integer
        Dim i As Integer
        If Level1.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' A NewValue of 0 is Unchecked. Only checking an item forces its partner off.
        If e.NewValue = 0 Then
            Exit Sub
        End If
        ' SetItemChecked below raises ItemCheck again. fixing_up_list makes those nested calls
        ' return at once.
        If fixing_up_list = -1 Then
            Exit Sub
        End If
        sel_area = Val(CType(Level1.Items.Item(e.Index), Common_ListItem.ItemData).Value1)
        fixing_up_list = -1
        ' The partner's access_level is cleared directly, because it is not the selected item and
        ' set_Access_level would not record it.
        If sel_area = 2 Or sel_area = 1 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 31 Then
                    Level1.SetItemChecked(a, False)
                    access_level(31, i) = 0
                End If
            Next
        End If
        If sel_area = 31 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 2 Then
                    Level1.SetItemChecked(a, False)
                    access_level(2, i) = 0
                End If
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 1 Then
                    Level1.SetItemChecked(a, False)
                    access_level(1, i) = 0
                End If
            Next
        End If
        If sel_area = 4 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 5 Then
                    Level1.SetItemChecked(a, False)
                    access_level(5, i) = 0
                End If
            Next
        End If
        If sel_area = 5 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 4 Then
                    Level1.SetItemChecked(a, False)
                    access_level(4, i) = 0
                End If
            Next
        End If
        If sel_area = 70 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 74 Then
                    Level1.SetItemChecked(a, False)
                    access_level(74, i) = 0
                End If
            Next
        End If
        If sel_area = 74 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 70 Then
                    Level1.SetItemChecked(a, False)
                    access_level(70, i) = 0
                End If
            Next
        End If
        If sel_area = 71 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 75 Then
                    Level1.SetItemChecked(a, False)
                    access_level(75, i) = 0
                End If
            Next
        End If
        If sel_area = 75 Then
            i = CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1
            For a = 0 To Level1.Items.Count - 1
                If DirectCast(Level1.Items(a), Common_ListItem.ItemData).Value1 = 71 Then
                    Level1.SetItemChecked(a, False)
                    access_level(71, i) = 0
                End If
            Next
        End If

        ' Releases the guard so the next user click is processed.
        fixing_up_list = 0

    End Sub
    Private Sub Level1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level1.SelectedIndexChanged
        set_Access_level(Level1)
    End Sub
    ''' <summary>
    ''' Copies the selected item's check state into access_level for the selected user. True
    ''' converts to -1 and False to 0.
    ''' </summary>
    Private Sub set_Access_level(list_box As CheckedListBox)
        Dim position_id As Integer
        Dim i As Integer
        Dim te As Integer
        Dim temp1 As String

        ' Skipped while controls are being filled, so loading a user does not write back.
        If setting_Access = -1 Then
            Exit Sub
        End If
        Try
            If User.SelectedIndex > -1 Then
                If list_box.SelectedIndex > -1 Then
                    change = -1
                    position_id = CType(list_box.Items.Item(list_box.SelectedIndex), Common_ListItem.ItemData).Value1
                    i = CType(User.Items(User.SelectedIndex), Common_ListItem.ItemData).Value1
                    access_level(position_id, i) = list_box.GetItemChecked(list_box.SelectedIndex)
                    te = access_level(position_id, i)
                End If
            End If
        Catch ex As Exception
            temp1 = ""
            err("Security Access Selected Index Change", ex, temp1, 0)
        End Try
    End Sub
    Private Sub Level2_GotFocus(sender As Object, e As EventArgs) Handles Level2.GotFocus
        Level1.SelectedIndex = -1
        Level3.SelectedIndex = -1
        Level4.SelectedIndex = -1
        Level5.SelectedIndex = -1
        Level6.SelectedIndex = -1
    End Sub
    Private Sub Level2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level2.SelectedIndexChanged
        set_Access_level(Level2)
    End Sub
    Private Sub Level3_GotFocus(sender As Object, e As EventArgs) Handles Level3.GotFocus
        Level1.SelectedIndex = -1
        Level2.SelectedIndex = -1
        Level4.SelectedIndex = -1
        Level5.SelectedIndex = -1
        Level6.SelectedIndex = -1
    End Sub
    Private Sub Level3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level3.SelectedIndexChanged
        set_Access_level(Level3)
    End Sub
    Private Sub Level4_GotFocus(sender As Object, e As EventArgs) Handles Level4.GotFocus
        Level1.SelectedIndex = -1
        Level2.SelectedIndex = -1
        Level3.SelectedIndex = -1
        Level5.SelectedIndex = -1
        Level6.SelectedIndex = -1
    End Sub
    Private Sub Level4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level4.SelectedIndexChanged
        set_Access_level(Level4)
    End Sub
    Private Sub Level5_GotFocus(sender As Object, e As EventArgs) Handles Level5.GotFocus
        Level1.SelectedIndex = -1
        Level2.SelectedIndex = -1
        Level3.SelectedIndex = -1
        Level4.SelectedIndex = -1
        Level6.SelectedIndex = -1
    End Sub
    Private Sub Level5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level5.SelectedIndexChanged
        set_Access_level(Level5)
    End Sub
    Private Sub Level6_GotFocus(sender As Object, e As EventArgs) Handles Level6.GotFocus
        Level1.SelectedIndex = -1
        Level2.SelectedIndex = -1
        Level3.SelectedIndex = -1
        Level4.SelectedIndex = -1
        Level5.SelectedIndex = -1
    End Sub
    Private Sub Level6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Level6.SelectedIndexChanged
        set_Access_level(Level6)
    End Sub

    ''' <summary>
    ''' Mirrors the Security_Check box into area 0 for the selected user. The box sits in GroupBox1,
    ''' which is enabled only while a user is selected.
    ''' </summary>
    Private Sub Security_Check_CheckedChanged(sender As Object, e As EventArgs) Handles Security_Check.CheckedChanged
        If setting_Access = -1 Then
            Exit Sub
        End If
        Dim i As Integer
        change = -1
        i = CType(User.Items(User.SelectedIndex), Common_ListItem.ItemData).Value1
        If Security_Check.Checked = True Then
            access_level(0, i) = -1
        Else
            access_level(0, i) = 0
        End If
    End Sub
    Private Sub Visitation_Request_KeyDown(sender As Object, e As KeyEventArgs) Handles Visitation_Request.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub
    Private Sub Visitation_Request_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Visitation_Request.KeyPress
        username_change = -1
        change = -1
    End Sub
    ''' <summary>
    ''' Stores the visitation name in field 7, saved to the Visitation_name column.
    ''' </summary>
    Private Sub Visitation_Request_TextChanged(sender As Object, e As EventArgs) Handles Visitation_Request.TextChanged
        username_change = -1
        change = -1
        If setting_Access <> -1 Then
            If User.SelectedIndex > -1 Then
                Text_input(7, CType(User.Items.Item(User.SelectedIndex), Common_ListItem.ItemData).Value1) = Visitation_Request.Text
            End If
        End If
    End Sub
    Private Sub Security_setup_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub
    ''' <summary>
    ''' Reuses the Enter path by focusing User_in and sending a carriage return, which
    ''' User_in_KeyDown handles as an add or rename.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        User_in.Focus()
        System.Windows.Forms.SendKeys.Send(vbCr)
    End Sub
    Private Sub SEmailName_Validating(sender As Object, e As CancelEventArgs) Handles SEmailName.Validating

    End Sub
    ''' <summary>
    ''' A non-empty address that Test_Email_Format rejects keeps focus in the box. Empty is allowed.
    ''' </summary>
    Private Sub SEmailAddress_Validating(sender As Object, e As CancelEventArgs) Handles SEmailAddress.Validating
        If Len(Trim(SEmailAddress.Text)) > 0 Then
            If Test_Email_Format(Trim(SEmailAddress.Text), False) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The SMS user name is trimmed and may be empty. Otherwise it fails if it is longer than 20
    ''' characters, contains "@", or passes Test_Email_Format as an address. A failure shows
    ''' Sms_Setup_Message and keeps focus.
    ''' </summary>
    Private Sub SsmsUserName_Validating(sender As Object, e As CancelEventArgs) Handles SsmsUserName.Validating
        Dim failed As Integer
        SsmsUserName.Text = Trim(SsmsUserName.Text)
        If Len(SsmsUserName.Text) = 0 Then
            Exit Sub
        End If
        If Len(SsmsUserName.Text) > 20 Then
            failed = -1
        End If
        If InStr(SsmsUserName.Text, "@") > 0 Then
            failed = -1
        End If
        If Len(Trim(SsmsUserName.Text)) > 0 Then
            If Test_Email_Format(Trim(SsmsUserName.Text), True) = True Then
                failed = -1
            End If
        End If
        If failed = -1 Then
            Sms_Setup_Message.ShowDialog()
            e.Cancel = True
            Exit Sub
        End If
        If Len(SsmsUserName.Text) > 20 Then
            SsmsUserName.Text = Left1(SsmsUserName.Text, 20)
        End If
    End Sub
    ''' <summary>
    ''' No message appears before the form is shown. Afterwards, ticking the box reminds that
    ''' passwords are case-sensitive.
    ''' </summary>
    Private Sub Startup_Case_Sensitive_CheckedChanged(sender As Object, e As EventArgs) Handles Startup_Case_Sensitive.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        change = -1
        If Startup_Case_Sensitive.Checked = True Then
            MsgBox("Please insure all users who are given a password are made aware that the password is case sensitive", vbInformation, PC)
        End If
    End Sub
    ''' <summary>
    ''' Refuses to run with no users. It writes pending edits to both security tables the same way
    ''' closing does, but without the validation rules, then opens the report.
    ''' </summary>
    Private Sub Btn_report_Click(sender As Object, e As EventArgs) Handles Btn_report.Click
        If User.Items.Count = 0 Then
            MsgBox("Unabale to run this report as you are yet to enter any User names", vbInformation, PC)
            Exit Sub

        End If
        ' change is left at -1, so closing the form still validates and saves again.
        If change = -1 Then
            Dim i As Integer
            Dim temp2 As String
            Dim temp3 As String
            OpenSE("tbl_security")
            OpenSE2("tbl_security2")
            DeleteAllRowsSE()
            DeleteAllRowsSE2()
            SaveSE()
            SaveSE2()
            OpenSE("tbl_security")
            OpenSE2("tbl_security2")
            ' Same row layout as the save in FormClosing: rows in list order, areas split at 81,
            ' and new ids assigned to slots with user_id 0.
            For row = 0 To User.Items.Count - 1
                i = CType(User.Items.Item(row), Common_ListItem.ItemData).Value1
                AddRowSE()
                AddRowSE2()
                RowDataSE("UserName", User.Items.Item(row).ToString)
                RowDataSE("passwrd", password_encrypt(Trim(Text_input(0, i)), 0))
                RowDataSE("notes", Trim(Text_input(1, i)))
                RowDataSE("email_address", Trim(Text_input(2, i)))
                RowDataSE("email_name", Trim(Text_input(3, i)))
                temp2 = Trim(Text_input(4, i))
                temp2 = temp2.Replace(" ", "")
                RowDataSE("sms_details", temp2)
                RowDataSE("sms_user", Trim(Text_input(5, i)))
                RowDataSE("sms_pass", Trim(Text_input(6, i)))
                RowDataSE("Visitation_name", Trim(Text_input(7, i)))
                temp3 = Left1(Trim(Text_input(8, i)) & "                         ", 20)
                RowDataSE("sms_key", temp3)
                If user_id(i) = 0 Then
                    user_id(i) = create_user_id()
                End If
                RowDataSE("User_id", user_id(i))
                For row2 = 0 To 140
                    If row2 < 81 Then
                        RowDataSE("area" & Trim(Str(row2)), access_level(row2, i))
                    Else
                        RowDataSE2("area" & Trim(Str(row2)), access_level(row2, i))
                    End If
                Next
                UpdateRowSE()
                UpdateRowSE2()
                SaveSE()
                SaveSE2()
            Next
        End If
        SaveSE()
        Security_Report.ShowDialog()
    End Sub
End Class
