''' <summary>
''' A dialog that lists families in a checked list and hands them to shared report routines to
''' preview a custom report. Load fills the filter combo with six fixed status entries, then either
''' the family groups from Qry_family_group_list or a single "Security Restriction" entry, and
''' load_people rebuilds the list whenever the filter changes. Shown locks or enables options
''' according to the Custom settings and the Objects and Header_Objects status flags. The loaded and
''' dont_load_startup_again flags let Cancel keep the form's state while Shown's setup still reruns
''' on the next display. The preview buttons call Run_preview_test, which copies the list and
''' options into shared globals before running the report.
''' </summary>
Public Class custom_Preview

    ''' <summary>
    ''' Set to -1 once Shown's setup has run, and while it is -1 both Load and Shown exit early;
    ''' Cancel puts it back to 0.
    ''' </summary>
    Dim loaded As Integer
    Dim current_Group As Integer
    ''' <summary>
    ''' Set to -1 only by Cancel, after which Load exits at once and VisibleChanged reruns Shown's
    ''' setup instead.
    ''' </summary>
    Dim dont_load_startup_again As Integer

    Private Sub custom_Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub custom_Preview_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is the help topic, which Load sets to 201 when Custom_Report_Help is -1.
        Call LoadHelpKey(e, CStr(Tag))
    End Sub

    Private Sub custom_Preview_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Public Sub New()
        ' Auto scaling is set before the designer creates the controls, and the rescale is applied
        ' only after they exist.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub custom_Preview_Load(sender As Object, e As EventArgs) Handles Me.Load
        If dont_load_startup_again = -1 Then Exit Sub
        If loaded = -1 Then Exit Sub
        Call LoadHelp(Me)

        If Custom_Report_Help = -1 Then
            Me.Tag = 201
        End If

        Dim i As Integer
        current_Group = 11

        Change_To_Arial_10_Font(Available_Members)

        ' The six fixed entries sit at positions 0 to 5 with data values 0 to 5, and load_people
        ' relies on both.
        ComboBuild(Group_Filter, "Active Families", 0)
        ComboBuild(Group_Filter, "All Families", 1)
        ComboBuild(Group_Filter, "Privacy Request by Family", 2)
        ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
        ComboBuild(Group_Filter, "Prospect Families", 4)
        ComboBuild(Group_Filter, "Archive Families", 5)

        ' Security check 60 runs with suppress_security_message at -1, which is restored to 0
        ' straight after; a result of 0 allows the family groups to be listed.
        suppress_security_message = -1
        If Secure_Test(60) = 0 Then
            OpenSV("Qry_family_group_list")
            ' Each row from 0 to MaxRowSV adds an entry from index 6 onward, shown as Group1 and
            ' carrying family_group_id as its data.
            For i = 0 To MaxRowSV
                ComboBuild(Group_Filter, ViewSV("Group1", i), ViewSV("family_group_id", i))
            Next i
        Else
            ' This placeholder takes index 6 with data 0; choosing it is caught in
            ' Group_Filter_SelectedIndexChanged.
            ComboBuild(Group_Filter, "Security Restriction", 0)
        End If
        suppress_security_message = 0
        Group_Filter.SelectedIndex = 0
        load_people()
        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If
        ' A Default_Report_Format of 0 selects the family layout, and any other value selects the
        ' individual layout.
        If Default_Report_Format = 0 Then
            family_format.Checked = True
        Else
            Individual_format.Checked = True
        End If
    End Sub


    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        Dim m As Integer
        If m = -1 Then Exit Sub
        ' Choosing the placeholder shows a message and jumps back to index 0, which raises this
        ' handler again and loads Active Families.
        If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", MsgBoxStyle.Information, Pc)
            Group_Filter.SelectedIndex = 0
            Exit Sub
        End If
        load_people()

        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If

    End Sub


    ''' <summary>
    ''' Builds one SQL statement from the filter choice and passes it to Sort_Family_Names, which
    ''' fills Available_Members after the list is cleared.
    ''' </summary>
    Private Sub load_people()
        Try

            Dim t As String
            Dim appendage As String
            Dim group As Long

            t = ""
            Available_Members.Items.Clear()
            ' Positions below 6 are the fixed status entries, and any later position is a family
            ' group whose data is its id.
            If Group_Filter.SelectedIndex < 6 Then 'families based
                appendage = "_Family"
                ' The case values match the data numbers given to the six fixed entries in Load.
                Select Case ComboItemD(Group_Filter, -1)
                    Case 0 'all active families
                        ' When Main_menu_decease_archive is -1, each query uses the "2" view and
                        ' drops deceased, archived and prospect rows; for example, case 0 becomes
                        ' Qry_Group_Edit_Load_Family2 with condition 0 and all three flags 0.
                        If Main_menu_decease_archive = -1 Then
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "2] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "] WHERE [condition] = 0;"
                        End If
                    Case 1 'all families
                        If Main_menu_decease_archive = -1 Then
                            ' Unlike the other cases, this filtered branch queries
                            ' Qry_Group_Edit_Load2 without the _Family suffix.
                            t = "SELECT * FROM [Qry_Group_Edit_Load2] where [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load_All" & appendage & "];"
                        End If
                    Case 2 'groups
                        If Main_menu_decease_archive = -1 Then
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "2] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "] WHERE [condition] = 1;"
                        End If
                    Case 3 'Privacy requested and active
                        If Main_menu_decease_archive = -1 Then
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "2] WHERE ([condition] = 1 or [condition] = 0)and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "] WHERE ([condition] = 1 or [condition] = 0);"
                        End If
                    Case 4 'prospects
                        If Main_menu_decease_archive = -1 Then
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "2] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "] WHERE [condition] = 2;"
                        End If
                    Case 5 'archive
                        If Main_menu_decease_archive = -1 Then
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "2] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            t = "SELECT * FROM [Qry_Group_Edit_Load" & appendage & "] WHERE [condition] = 3;"
                        End If
                End Select
            Else
                group = ComboItemD(Group_Filter, -1)
                If Main_menu_decease_archive = -1 Then
                    ' Str puts a leading space before a positive number, which Trim removes, so id
                    ' 12 becomes "family_group_ID]=12".
                    t = "SELECT * FROM [Qry_Legend_family2] WHERE [family_group_ID]=" & Trim(Str(group)) & " and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                Else
                    t = "SELECT * FROM [Qry_Legend_family] WHERE [family_group_ID]=" & Trim(Str(group)) & ";"
                End If

            End If

            Call Sort_Family_Names(Available_Members, t, -7)

        Catch ex As Exception
            ' On any error the list stays as cleared above, and the failure is reported under the
            ' "Custom Preview Run load" label.
            Call err("Custom Preview Run load", ex, "", 0)
        End Try
    End Sub

    Private Sub custom_Preview_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        If loaded = -1 Then
            Exit Sub
        End If
        loaded = -1

        Dim both_header_and_param As Integer
        both_header_and_param = 0
        ' The title box is usable only when at least one option object and its paired header
        ' object both have status -1, the pairs being 100/3, 101/53 and 102/103.
        If Objects(100).status = -1 And Header_Objects(3).status = -1 Then
            both_header_and_param = -1
        End If
        If Objects(101).status = -1 And Header_Objects(53).status = -1 Then
            both_header_and_param = -1
        End If
        If Objects(102).status = -1 And Header_Objects(103).status = -1 Then
            both_header_and_param = -1
        End If

        If both_header_and_param = -1 Then
            Label2.Enabled = True
            Title_input.Enabled = True
        Else
            Label2.Enabled = False
            Title_input.Enabled = False
        End If

        ' Stays -1 while the dialog is in use; Cancel resets it to 0.
        Custom_Preview_Test = -1

        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If
        ' When Custom forces a mode, the format buttons are locked on it, and if both modes are -1
        ' the individual layout wins because it is checked last.
        If Custom.Family_mode = -1 Or Custom.Individual_mode = -1 Then
            Label1.Enabled = False
            family_format.Enabled = False
            Individual_format.Enabled = False
            If Custom.Family_mode = -1 Then
                family_format.Checked = True
            End If
            If Custom.Individual_mode = -1 Then
                Individual_format.Checked = True
            End If
        End If

        ' A forced title or page-break setting is ticked and locked so the user cannot undo it.
        If Custom.Include_Title = -1 Then
            add_Titles.Enabled = False
            add_Titles.Checked = True
        End If
        If Custom.Include_page_break = -1 Then
            Allow_page_break.Checked = True
            Allow_page_break.Enabled = False
        End If
    End Sub

    Private Sub custom_Preview_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Shown fires only on the first display, so a later display after Hide reruns its setup here.
        If Visible And loaded = 0 And dont_load_startup_again = -1 Then
            custom_Preview_Shown(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' The order matters: the master table is prepared, the chosen families are passed on by typ (1
    ''' highlighted, 2 tagged, 3 first run_amount), the layout options go into globals, and the
    ''' report runs last.
    ''' </summary>
    Public Sub Run_preview_test(typ As Integer, Optional run_amount As Integer = 0)
        Call Setup_master_table(1)
        Call Run_Custom_Preview(Available_Members, typ, run_amount)
        Report_title = Title_input.Text
        If family_format.Checked = True Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If
        If add_Titles.Checked = True Then
            Format_include_Title = -1
        Else
            Format_include_Title = 0
        End If
        ' The mapping is inverted: a ticked page-break box gives Report_Keep_together 0, and an
        ' unticked one gives -1.
        If Allow_page_break.Checked Then
            Report_Keep_together = 0
        Else
            Report_Keep_together = -1
        End If
        Custom_Report_to_run = PassA
        ' A pass1 of 1 gives report type 3 and 2 gives type 1, while any other value leaves
        ' Custom_Report_type unchanged.
        If pass1 = 1 Then
            Custom_Report_type = 3
        End If
        If pass1 = 2 Then
            Custom_Report_type = 1
        End If
        Call Run_specific_Report(-1)
    End Sub

    Private Sub btn_preview_family_Click(sender As Object, e As EventArgs) Handles btn_preview_family.Click
        ' A single-family preview needs a highlighted row, so an index of -1 is stopped here.
        If Available_Members.SelectedIndex = -1 Then
            MsgBox("Please highlight the family you wish to run a preview on first", 0 + 64 + 0, Pc)
            Exit Sub
        End If
        Run_preview_test(1)
    End Sub


    Private Sub btn_preview_tag_Click(sender As Object, e As EventArgs) Handles btn_preview_tag.Click
        ' A tagged run uses checked items, which are separate from the highlighted row.
        If Available_Members.CheckedItems.Count = 0 Then
            MsgBox("Please 'Tag' the families you wish to run in the report", 0 + 64 + 0, Pc)
            Exit Sub
        End If
        Run_preview_test(2)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Custom_Preview_Test = 0
        dont_load_startup_again = -1
        ' Closing the dialog leaves the form undisposed, keeping the chosen group, ticks and options. Resetting loaded to 0
        ' lets Shown's setup run again.
        loaded = 0    'load later
        Me.Close()
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        Call LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub btn_preview_run_Click(sender As Object, e As EventArgs) Handles btn_preview_run.Click
        ' Val returns 0 for blank or non-numeric text, so an empty box is stopped here;
        ' Numbers_Only filters what can be typed.
        If Val(preview_amount_in.Text) = 0 Then
            MsgBox("Please enter the amount of families that you wish to conduct the preview run for first", 0 + 64 + 0, Pc)
            Exit Sub
        End If
        ' For example, text "25" gives Val 25 and CInt 25, which is passed as run_amount.
        Run_preview_test(3, CInt(Val(preview_amount_in.Text)))
    End Sub

    Private Sub preview_amount_in_KeyPress(sender As Object, e As KeyPressEventArgs) Handles preview_amount_in.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub preview_amount_in_TextChanged(sender As Object, e As EventArgs) Handles preview_amount_in.TextChanged

    End Sub

    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        Dim i As Integer
        ' Every item, from 0 to Count - 1, is checked; an empty list skips the loop.
        For i = 0 To Available_Members.Items.Count - 1
            Available_Members.SetItemChecked(i, True)
        Next i
    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        Dim i As Integer
        For i = 0 To Available_Members.Items.Count - 1
            Available_Members.SetItemChecked(i, False)
        Next i
    End Sub
End Class
