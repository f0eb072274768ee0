''' <summary>
''' Lets the user pick a set of families and run a custom letter preview on them. On load, the form
''' fills Group_Filter with six fixed filters and then any family groups the user's security level
''' allows. Each change of filter calls load_people, which builds SQL for that choice and refills
''' the Available_Members list. The three preview buttons check their own input and then call
''' Run_preview_test with a mode of 1, 2 or 3. Run_preview_test sets up the master table and
''' preview, copies the chosen format into shared state, and then runs the report.
''' </summary>
Public Class Custom_Letter_Preview
    Dim loaded As Integer
    Dim current_Group As Integer

    Dim dont_load_startup_again As Integer

    Private Sub custom_Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub custom_Preview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Hands the pressed key and the form's Tag to the shared help lookup, so a help key opens
        ' the topic tied to this form.
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub custom_Preview_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Sub New()
        ' Auto scaling is set before the controls are created and the rescale is applied after, so
        ' the designer layout is sized for the current display.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub custom_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dont_load_startup_again = -1 Then
            Exit Sub
        End If
        ' loaded is set to -1 once the form has been shown, so a later Load event does not rebuild
        ' the lists or reset the selections.
        If loaded = -1 Then
            Exit Sub
        End If

        Call LoadHelp(Me)
        current_Group = 11

        Call Change_To_Arial_10_Font(Available_Members)
        ' The six fixed filters take data values 0 to 5, which load_people uses in its Select
        ' Case, and they fill list positions 0 to 5.
        Call ComboBuild(Group_Filter, "Active Families", 0)
        Call ComboBuild(Group_Filter, "All Families", 1)
        Call ComboBuild(Group_Filter, "Privacy Request by Family", 2)
        Call ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
        Call ComboBuild(Group_Filter, "Prospect Families", 4)
        Call ComboBuild(Group_Filter, "Archive Families", 5)

        ' The flag is raised only around the security test and cleared right after, so it affects
        ' just this check.
        suppress_security_message = -1
        ' A result of 0 lets the user see family groups; otherwise a single "Security Restriction"
        ' entry is added in their place.
        If Secure_Test(60) = 0 Then
            Call OpenSV("Qry_family_group_list")

            ' The loop bound is inclusive, so MaxRowSV is the index of the last row, and each
            ' group is added after the six fixed entries.
            For j As Integer = 0 To MaxRowSV
                Call ComboBuild(Group_Filter, ViewSV("Group1", j), ViewSV("family_group_id", j))

            Next
        Else
            Call ComboBuild(Group_Filter, "Security Restriction", 0)
        End If
        suppress_security_message = 0

        ' Starts on "Active Families", then fills the member list and highlights its first family
        ' if there is one.
        Group_Filter.SelectedIndex = 0
        Call load_people()
        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If

        ' The radio buttons start from the saved default, where 0 means family format and any
        ' other value means individual format.
        If Default_Report_Format = 0 Then
            family_format.Checked = True
        Else
            Individual_format.Checked = True
        End If

    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        Dim ans As Integer
        If ans = -1 Then
            Exit Sub
        End If
        ' Choosing the restriction entry only shows the message and returns to position 0, which
        ' raises this event again and loads "Active Families".
        If Group_Filter.Items(Group_Filter.SelectedIndex).ToString() = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", MsgBoxStyle.Information, Pc)
            Group_Filter.SelectedIndex = 0
        Else
            Call load_people()
        End If
    End Sub
    Private Sub load_people()

        Try

            Dim strSQL As String = ""

            Available_Members.Items.Clear()

            Dim family As String

            ' Positions 0 to 5 are the fixed filters, picked by their data value; any later
            ' position is a family group, whose data value is used as its ID.
            If Group_Filter.SelectedIndex < 6 Then
                family = "_Family"
                Select Case (ComboItemD(Group_Filter, -1))
                    Case 0
                        ' When Main_menu_decease_archive is -1, the "2" queries are used with
                        ' extra filters that drop deceased, archived and prospect records.
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "2] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "] WHERE [condition] = 0;"
                        End If
                    Case 1
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load2] where [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load_All" + family + "];"
                        End If
                    Case 2
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "2] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "] WHERE [condition] = 1;"
                        End If
                    Case 3
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "2] WHERE ([condition] = 1 or [condition] = 0)and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "] WHERE ([condition] = 1 or [condition] = 0);"
                        End If
                    Case 4
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "2] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "] WHERE [condition] = 2;"
                        End If
                    Case 5
                        If Main_menu_decease_archive = -1 Then
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "2] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                        Else
                            strSQL = "SELECT * FROM [Qry_Group_Edit_Load" + family + "] WHERE [condition] = 3;"
                        End If
                End Select
            Else

                Dim repSet As Long
                ' Str puts a leading space before a positive number, so Trim is needed to build
                ' clean SQL; for example, Str(12) gives " 12", which becomes "12".
                repSet = CType(ComboItemD(Group_Filter, -1), Long) 'Load family group

                If Main_menu_decease_archive = -1 Then
                    strSQL = "SELECT * FROM [Qry_Legend_family2] WHERE [family_group_ID]=" & Trim(Str(repSet)) & " and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                Else
                    strSQL = "SELECT * FROM [Qry_Legend_family] WHERE [family_group_ID]=" & Trim(Str(repSet)) & ";"
                End If

            End If

            ' Sort_Family_Names runs the SQL built above and fills the list; if strSQL was never
            ' set in the Select Case, it is still empty here.
            Call Sort_Family_Names(Available_Members, strSQL, -7)
        Catch ex As Exception
            Dim comments As String = ""
            ' Any failure while building or loading goes to the shared error routine, and the list
            ' is left cleared or partly filled.
            Call err("Custom Preview Run load", ex, comments, 0)
        End Try
    End Sub

    Private Sub custom_Preview_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Public Sub Run_preview_test(typ As Integer, Optional run_amount As Integer = 0)
        '1-individual family 2-tagged families 3-preview amount
        Call Setup_master_table(1)
        Call Run_Custom_Preview(Available_Members, typ, run_amount)
        ' The format choice is copied into shared state after the preview data is built but before
        ' the report runs, so the report uses the current radio button.
        If family_format.Checked = True Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If
        ' Marks the run as report type 5, using the report held in PassA, before
        ' Run_specific_Report is called.
        Custom_Report_to_run = PassA
        Custom_Report_type = 5
        Call Run_specific_Report(-1)

    End Sub
    Private Sub btn_preview_family_Click(sender As Object, e As EventArgs) Handles btn_preview_family.Click
        'Run a preview of Individually highlighted family's
        If Available_Members.SelectedIndex = -1 Then
            MsgBox("Please highlight the family you wish to run a preview on first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Mode 1 uses the highlighted family, and its run amount is unused, so 0 is passed.
        Call Run_preview_test(1, 0)
    End Sub

    Private Sub btn_preview_tag_Click(sender As Object, e As EventArgs) Handles btn_preview_tag.Click
        'Run preview of Tagged family's
        If Available_Members.CheckedItems.Count = 0 Then
            MsgBox("Please 'Tag' the families you wish to run in the report", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Mode 2 uses the checked (tagged) families; the check above makes sure at least one is
        ' tagged.
        Call Run_preview_test(2, 0)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_preview_run_Click(sender As Object, e As EventArgs) Handles btn_preview_run.Click
        'Run preview with set amounts
        If Val(preview_amount_in.Text) = 0 Then
            MsgBox("Please enter the amount of families that you wish to conduct the preview run for first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Call Run_preview_test(3, CInt(Val(preview_amount_in.Text)))
    End Sub

    Private Sub preview_amount_in_KeyPress(sender As Object, e As KeyPressEventArgs) Handles preview_amount_in.KeyPress
        ' Blocks non-digit keys as they are typed, so the amount box normally holds only digits
        ' for Val to read.
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub preview_amount_in_TextChanged(sender As Object, e As EventArgs) Handles preview_amount_in.TextChanged

    End Sub

    Private Sub Btn_Tag_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        ' Checks every family in the list; it never unchecks, so pressing it again changes
        ' nothing.
        For pop As Integer = 0 To Available_Members.Items.Count - 1
            Available_Members.SetItemChecked(pop, True)
        Next
    End Sub
End Class
