''' <summary>
''' Lets the user drill down from a group category (Group_Choice) to a group (Group_List) to a
''' member (Group_people), with the member's address and extra details shown in address2. Each
''' list's SelectedIndexChanged handler refills the next list and turns the next level's buttons on
''' or off, so control always flows down from category to group to member. The buttons pass their
''' inputs to other modal forms through shared variables such as pass1, pass2, PassA, Email_Mode and
''' Sms_Mode, which are set just before each ShowDialog call. The global Selected_report_To_run is
''' saved when the form loads and written back when it closes, so dialogs opened from here cannot
''' leave it changed.
''' </summary>
Public Class Group_Display
    ''' <summary>
    ''' Passed to load_Group_list and load_group_people; set to -2 after a successful group edit,
    ''' just before the member list is reloaded.
    ''' </summary>
    Dim last_selection As Integer
    ''' <summary>
    ''' Set to -1 only while load_Group_list runs inside the category change handler, and 0
    ''' otherwise.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Copy of Selected_report_To_run taken in the Load handler and restored in FormClosing.
    ''' </summary>
    Dim report_memory As Integer

    Private Sub Group_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Puts back the report choice saved at load, undoing any change made by forms opened from
        ' this one.
        Selected_report_To_run = report_memory
        Me.Dispose()
    End Sub

    Sub New()
        ' The two scaling calls bracket InitializeComponent, so the first runs before the designer
        ' code creates any controls and the second runs once they all exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Group_Display_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Saved before any other step in the handler can change the global.
            report_memory = Selected_report_To_run
            Build_Group_ListBox(Group_Choice)

            ' Setting SelectedIndex raises Group_Choice_SelectedIndexChanged, which loads the
            ' first category's groups; when the category list is empty, nothing is loaded and the
            ' controls keep their designer state.
            If Group_Choice.Items.Count > 0 Then
                Group_Choice.SelectedIndex = 0
            End If

        Catch ex As Exception
            Dim s As String = ""
            err("Group Display Load Event", ex, s, 0)
        End Try
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Group_Choice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Choice.SelectedIndexChanged
        Try

            ' The restriction entry is recognised by its display text. Picking it shows a message
            ' and jumps back to index 0, which raises this handler again for the first category.
            If Not Group_Choice.Items(Group_Choice.SelectedIndex).ToString() = "Security Restriction" Then

                ' History and Details are switched off on every category change;
                ' Group_List_SelectedIndexChanged switches them back on only when the category
                ' value is 1.
                btn_Group_History.Enabled = False
                Btn_Details.Enabled = False

                ' The ListItemD value of Group_Choice is the category key used throughout this
                ' form, and it is compared with 1, 4, 5, 7, 8, 11 and 12 in the handlers below.
                Dim db As Integer = ListItemD(Group_Choice, -1)
                Group_Total.Text = "Total = 0"
                loading = -1

                ' load_Group_list refills the group and member lists; the checks after it disable
                ' whatever controls have no selection behind them once it returns.
                load_Group_list(Group_List, Group_people, db, btn_group_edit, address2, last_selection)
                loading = 0


                If Group_people.SelectedIndex = -1 Then
                    btn_group_map.Enabled = False
                    btn_group_email.Enabled = False
                    btn_group_sms.Enabled = False
                    Btn_Family_Visitation.Enabled = False
                End If

                If Group_List.SelectedIndex = -1 Then
                    btn_group_edit.Enabled = False
                    btn_group_report.Enabled = False
                    Label3.Enabled = False
                    Group_people.Enabled = False
                    address2.Enabled = False
                    Group_Total.Enabled = False
                End If
            Else

                MsgBox("Your Security level has restrictions on this area where you are unable to access '" + security_group_restriction + " '", MsgBoxStyle.Information, Pc)
                Group_Choice.SelectedIndex = 0

            End If

        Catch ex As Exception
            Dim s As String = ""
            err("Group Choice Select event", ex, s, 0)
        End Try

    End Sub

    Private Sub Group_List_DoubleClick(sender As Object, e As EventArgs) Handles Group_List.DoubleClick
        ' Double-clicking reuses the edit handler, with Dummy as the event args, so the same
        ' security and lock checks apply.
        btn_group_edit_Click(sender, Dummy)
    End Sub

    Private Sub Group_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_List.SelectedIndexChanged

        ' Only category 1 offers history and details for a group.
        If ListItemD(Group_Choice, -1) = 1 Then
            btn_Group_History.Enabled = True
            Btn_Details.Enabled = True
        End If
        ' Refills Group_people and Group_Total for the newly selected group, using the current
        ' category value.
        load_group_people(Group_Total, address2, (ListItemD(Group_Choice, -1)), Group_people, Group_List, btn_group_edit, last_selection)

        If Group_people.SelectedIndex = -1 Then
            btn_group_map.Enabled = False
            btn_group_email.Enabled = False
            btn_group_sms.Enabled = False
            Btn_Family_Visitation.Enabled = False


        End If
        ' Member-level controls follow whether a group is selected, so clearing the group
        ' selection greys them all out.
        If Not Group_List.SelectedIndex = -1 Then
            btn_group_edit.Enabled = True
            btn_group_report.Enabled = True
            Label3.Enabled = True
            Group_people.Enabled = True
            address2.Enabled = True
            Group_Total.Enabled = True
        Else
            btn_group_edit.Enabled = False
            btn_group_report.Enabled = False

            Label3.Enabled = False
            Group_people.Enabled = False
            address2.Enabled = False
            Group_Total.Enabled = False
        End If


    End Sub


    Private Sub Group_people_DoubleClick(sender As Object, e As EventArgs) Handles Group_people.DoubleClick
        btn_group_edit_Click(sender, Dummy)
    End Sub

    Private Sub Group_people_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_people.SelectedIndexChanged

        Try

            If Not Group_people.SelectedIndex = -1 Then
                btn_group_map.Enabled = True
                btn_group_email.Enabled = True
                btn_group_sms.Enabled = True
                Btn_Family_Visitation.Enabled = True

                'Here we need to find out if we are loading a surname or an individual
                If (ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11) Then
                    ' Categories 11 and 12 pass mode 1 to load_address and all others pass mode 2.
                    ' The email, SMS, map, visitation and report handlers use the same 11/12 split
                    ' to tell family rows from individual rows.
                    load_address(Group_people, address2, 1)
                Else
                    load_address(Group_people, address2, 2)
                End If

                ' After the address, categories 8, 4, 5, 7 and 12 each call their own loader to
                ' fill address2 with extra details. Category 12 gets both the family address and
                ' family dates, and any other category shows the address alone.
                If ListItemD(Group_Choice, -1) = 8 Then
                    load_Flexi_Details(address2, Group_List, Group_people)
                End If
                If ListItemD(Group_Choice, -1) = 4 Then
                    load_Medical_Details(address2, Group_List, Group_people)
                End If
                If ListItemD(Group_Choice, -1) = 5 Then
                    Load_Relationship_Details(address2, Group_List, Group_people)
                End If
                If ListItemD(Group_Choice, -1) = 7 Then
                    load_Indiviudal_dates_Details(address2, Group_List, Group_people)
                End If
                If ListItemD(Group_Choice, -1) = 12 Then
                    load_Family_dates_Details(address2, Group_List, Group_people)
                End If
            Else
                btn_group_map.Enabled = False
                btn_group_email.Enabled = False
                btn_group_sms.Enabled = False
                Btn_Family_Visitation.Enabled = False
                ' Clears the address pane so it never shows a member who is no longer selected.
                address2.Text = ""
            End If
        Catch ex As Exception
            Dim s As String = ""
            err("Group People Select index change", ex, s, 0)
        End Try

    End Sub

    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_group_edit.Click
        'edit the Group - type and name
        ' to flag that others cannot use this while one person is using it
        Dim area_flag As Integer
        Try
            If Group_List.SelectedIndex = -1 Then
                MsgBox("Please select which group that you wish to edit first", MsgBoxStyle.Information, Pc)
            Else
                If Group_List.Items.Count = 0 Then
                    MsgBox("Unable to edit any groups until you first create a group by choosing the 'Setup' area then 'Family file'", MsgBoxStyle.Information, Pc)
                Else
                    ' A positive Secure_Test result falls into the empty branch and skips the
                    ' edit; zero or less lets the edit go ahead.
                    If Secure_Test(48) > 0 Then
                    Else
                        'Check for closures here -- as data can be corrupting by the setup specific area or GL area being open or in the process of being edited.
                        If confirm_area_not_locked(2, 1) = -1 Then Exit Sub

                        ' Group_List_Description, Group_choice_ID and Group_List_id are the inputs
                        ' the Group_Edit dialog reads.
                        Group_List_Description = ListDesc(Group_List, -1)

                        Group_choice_ID = ListItemD(Group_Choice, -1)

                        Group_List_id = ListItemD(Group_List, -1)

                        ' pass1 is reset so that the reload below runs only when Group_Edit sets
                        ' it to -1 to report a change.
                        pass1 = 0
                        ' The lock and unlock calls bracket the modal dialog, so the area stays
                        ' flagged for exactly as long as Group_Edit is open.
                        Group_Edit_Lock(area_flag)

                        Group_Edit.ShowDialog()

                        Group_Edit_UNLock(area_flag)

                        If pass1 = -1 Then
                            ' Only the member list is reloaded after an edit; Group_List keeps its
                            ' current entries.
                            last_selection = -2

                            Dim db As Integer = ListItemD(Group_Choice, -1)

                            load_group_people(Group_Total, address2, db, Group_people, Group_List, btn_group_edit, last_selection)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Dim s As String = ""
            err("Group Display edit Event", ex, s, 0)
        End Try

    End Sub

    Private Sub btn_Group_History_Click(sender As Object, e As EventArgs) Handles btn_Group_History.Click

        ' As elsewhere, the action runs only when Secure_Test returns zero or less.
        If Not Secure_Test(20) > 0 Then

            If Group_List.SelectedIndex = -1 Then
                MsgBox("Please Select the group that you wish to view the group history with.")
                Exit Sub
            End If

            ' Group_History reads the group's description from PassA and its key from pass1.
            PassA = ListDesc(Group_List, -1)
            pass1 = CommonClass.ListItemD(Group_List, -1)
            Group_History.ShowDialog()
        End If

    End Sub

    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click

        If Not Secure_Test(30) > 0 Then

            If Not Group_List.SelectedIndex > -1 Then
                MsgBox("Please select which group category you would like to send email to first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Group_people.Items.Count = 0 Then
                MsgBox("No people exist in this group for sending an email to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' pass1 tells the email form whether the group lists families (-1, categories 11 and
            ' 12) or individuals (0). Email_Mode 2 and the group's display text in PassA complete
            ' its inputs.
            If ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11 Then
                pass1 = -1 ' Surname_id

            Else
                pass1 = 0
            End If
            Email_Mode = 2
            PassA = Group_List.SelectedItem.ToString

            B_Flexible_Email_Control.ShowDialog()

        End If

    End Sub

    Private Sub btn_group_sms_Click(sender As Object, e As EventArgs) Handles btn_group_sms.Click

        If Not Secure_Test(45) > 0 Then

            If Not Group_List.SelectedIndex > -1 Then
                MsgBox("Please select which group you would like to send an SMS message to first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Group_people.Items.Count = 0 Then
                MsgBox("No people exist in this group for sending a SMS message to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Uses the same family/individual flag as the email handler, with Sms_Mode set to 2.
            If ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11 Then
                pass1 = -1 ' Surname_id

            Else
                pass1 = 0
            End If
            Sms_Mode = 2

            PassA = Group_List.SelectedItem.ToString
            B_Flexible_Sms_Control.ShowDialog()
        End If

    End Sub

    Private Sub btn_group_map_Click(sender As Object, e As EventArgs) Handles btn_group_map.Click

        If Group_people.SelectedIndex = -1 Then
            MsgBox("Please select the person you wish to view mapping with.", MsgBoxStyle.Information, Pc)
        Else

            If Not Group_people.SelectedIndex = -1 Then
                ' Mapping_Control gets the category text in PassA and a key in pass2: the row's
                ' ListItemD value for family categories, or ListItemD2 column 1 for individuals.
                PassA = Group_Choice.SelectedItem.ToString
                If ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11 Then ' choice 11 is Family surname search
                    pass2 = CommonClass.ListItemD(Group_people, -1) 'family
                Else
                    pass2 = CommonClass.ListItemD2(Group_people, 1, -1) 'individual
                End If
            End If
            Mapping_Control.ShowDialog()

        End If

    End Sub

    Private Sub Btn_Details_Click(sender As Object, e As EventArgs) Handles Btn_Details.Click

        ' Hands the same two values to Group_Details as the history button does.
        PassA = ListDesc(Group_List, -1)
        pass1 = CommonClass.ListItemD(Group_List, -1)
        Group_Details.ShowDialog()

    End Sub

    Private Sub Btn_Family_Visitation_Click(sender As Object, e As EventArgs) Handles Btn_Family_Visitation.Click
        Dim id As Integer, a, b As String
        Try
            If Not Secure_Test(47) > 0 Then

                If Group_people.SelectedIndex = -1 Then
                    MsgBox("Please select the person you wish to view mapping with.", MsgBoxStyle.Information, Pc)
                Else
                    'Check for closures here.
                    If Network_Check_Lock_area(1) = -1 Then Exit Sub
                    If Network_Lock_Area(2) = -1 Then Exit Sub
                    If visitation_setup_lock_check() = -1 Then Exit Sub

                    If Not Group_people.SelectedIndex > -1 Then
                    Else
                        ' Family rows supply the key directly, while individual rows take it from
                        ' ListItemD2 column 1; either way it is used as surname_id in the query.
                        If (ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11) Then
                            id = CommonClass.ListItemD(Group_people, -1)
                        Else
                            id = CommonClass.ListItemD2(Group_people, 1, -1)
                        End If
                    End If

                    ' Loads every address-book row for that surname_id, deceased members included,
                    ' so the flag can be tested per row.
                    OpenSV("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id=" & id & ";")

                    a = ""
                    b = ""
                    Dim i As Integer = 0
                    ' Builds the visit label: b takes the surname from the first row, and a
                    ' collects living members' Left1 name prefixes joined by " & ". For example,
                    ' the rows Smith/John, Smith/Mary and Smith/Peter (deceased) give a = "J & M"
                    ' and PassA = "Smith J & M". If the first row is deceased, a starts at the
                    ' next living member.
                    For j As Integer = 0 To MaxRowSV
                        If i = 0 Then
                            b = ViewSV("surname", j)

                            If ViewSV("decease", j) = 0 Then
                                a = Left1(ViewSV("name", j), 1)
                            End If
                            i = -1
                        Else
                            If ViewSV("decease", j) = 0 Then
                                If Len(a) > 0 Then
                                    a = a + " & " + Left1(ViewSV("name", j), 1)
                                Else
                                    a = Left1(ViewSV("name", j), 1)
                                End If
                            End If
                        End If
                    Next

                    ' Pastoral_Visitation_Request reads the surname key from pass1 and the display
                    ' label from PassA.
                    pass1 = id
                    PassA = b + " " + a

                    Pastoral_Visitation_Request.ShowDialog()
                End If

            End If
        Catch ex As Exception
            Dim s As String = ""
            err("Group Display visitation Event", ex, s, 0)
        End Try
    End Sub

    Private Sub btn_group_report_Click(sender As Object, e As EventArgs) Handles btn_group_report.Click

        Dim type As Integer
        Try

            ' Report type 2 marks the family categories 11 and 12, and type 1 covers individuals.
            If ListItemD(Group_Choice, -1) = 12 Or ListItemD(Group_Choice, -1) = 11 Then
                type = 2
            Else
                type = 1
            End If
            ' A True result from Make_Master_Table stops here, so the tree form opens only when it
            ' returns False.
            If Make_Master_Table(Group_people, type) = True Then Exit Sub
            Floating_Tree_Control.ShowDialog()

        Catch ex As Exception
            ' Any failure while building the table or opening the tree is reported through err and
            ' not raised further.
            err("Launching floating tree from group display", ex, "", 0)
        End Try

    End Sub

End Class
