''' <summary>
''' Lets the user preview address labels or name tags before the real report runs. Load sets the
''' mode from pass7, where 2 means name tags and hides the format buttons. It fills Group_Filter
''' with six fixed filters and any family groups security allows, then fills Available_Members
''' through load_people, which runs again on every filter change. All three preview buttons go
''' through Run_preview_test, which builds the selection, records the format and runs report 47 or
''' 48.
''' </summary>
Public Class Global_Label_Preview
    Private loaded As Integer
    Dim current_Group As Integer

    Private Sub custom_Preview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Disposing on close frees the form, so a new instance is needed to preview again.
        Me.Dispose()

    End Sub
    Private Sub custom_Preview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys go to the help handler with the form's Tag, the same value the Help button passes.
        LoadHelpKey(e, Me.Tag)

    End Sub
    Private Sub custom_Preview_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub custom_Preview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If pass7 = 2 Then
            Me.Text = "Name Tag Preview"
            Individual_format.Checked = True
            Label1.Visible = False
            family_format.Visible = False
            Individual_format.Visible = False
        Else
            Me.Text = "Address Label"
            family_format.Checked = True
        End If

        Help_Setup.LoadHelp(Me)

        current_Group = 11
        Change_To_Arial_10_Font(Available_Members)

        ' The fixed entries carry the numbers 0 to 5 that load_people matches in its Select Case,
        ' so group entries start at index 6.
        ComboBuild(Group_Filter, "Active Families", 0)
        ComboBuild(Group_Filter, "All Families", 1)
        ComboBuild(Group_Filter, "Privacy Request by Family", 2)
        ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
        ComboBuild(Group_Filter, "Prospect Families", 4)
        ComboBuild(Group_Filter, "Archive Families", 5)

        ' The flag is raised only around Secure_Test, so the check stays quiet here and the notice
        ' appears only when the placeholder is picked.
        suppress_security_message = -1

        If Secure_Test(60) = 0 Then


            OpenSV("Qry_family_group_list")

            Dim hh As Long = 0
            For hh = 0 To MaxRowSV Step 1
                ' Each group row is added with its family_group_id as the item's number.
                ComboBuild(Group_Filter, ViewSV("Group1", hh), ViewSV("family_group_id", hh))
            Next
        Else
            ' Without access this placeholder takes index 6.
            ComboBuild(Group_Filter, "Security Restriction", 0)

        End If
        suppress_security_message = 0

        ' Setting index 0 raises SelectedIndexChanged, which loads the list before the direct
        ' load_people call.
        Group_Filter.SelectedIndex = 0
        load_people()
        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If


        ' This runs after the pass7 branch, so for name tags, where the format buttons are
        ' hidden, it keeps the individual mode.
        If Default_Report_Format = 0 AndAlso pass7 <> 2 Then
            family_format.Checked = True
        Else
            Individual_format.Checked = True
        End If

    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_Filter.SelectedIndexChanged

        Dim selectedIndex As Integer
        If selectedIndex = -1 Then
        Else
            ' Choosing the placeholder shows the notice and falls back to index 0, which fires
            ' this handler again and reloads Active Families.
            If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", MsgBoxStyle.Information, Pc)

                Group_Filter.SelectedIndex = 0
                Exit Sub

            End If

            load_people()
        End If

    End Sub
    Private Sub load_people()

        Try

            Dim mynum As Long
            Dim SQL As String = ""
            Dim src As String
            Available_Members.Items.Clear()

            ' Indexes 0 to 5 filter on [condition], while a higher index is a family group whose
            ' number goes into the WHERE clause. For example, group 12 gives
            ' "[family_group_ID]=12;" because Trim removes the leading space that Str adds.
            If Group_Filter.SelectedIndex < 6 Then
                src = "_Family"

                Select Case ComboItemD(Group_Filter, -1)
                    Case 0
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load" + src + "] WHERE [condition] = 0;"

                    Case 1
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load_All" + src + "];"

                    Case 2
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load" + src + "] WHERE [condition] = 1;"

                    Case 3
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load" + src + "] WHERE ([condition] = 1 or [condition] = 0);"

                    Case 4
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load" + src + "] WHERE [condition] = 2;"

                    Case 5
                        SQL = "SELECT * FROM [Qry_Group_Edit_Load" + src + "] WHERE [condition] = 3;"
                End Select
            Else
                mynum = ComboItemD(Group_Filter, -1)

                SQL = "SELECT * FROM [Qry_Legend_family] WHERE [family_group_ID]=" + Trim(Str(mynum)) + ";"

            End If
            Sort_Family_Names(Available_Members, SQL, -7)


        Catch ex As Exception
            Dim ErrString As String = ""
            ' The error goes to the shared err routine instead of being raised, so the list keeps
            ' whatever was filled before the failure.
            err("Custom Preview Run load", ex, ErrString, 0)
        End Try

    End Sub


    Private Sub custom_Preview_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' -1 is Visual Basic's True and marks the form as displayed.
        Me.loaded = -1

    End Sub
    ''' <summary>
    ''' The typ values match the callers: 1 for the highlighted family, 2 for tagged families and 3
    ''' for the first run_amount families. When pass7 is 1, report 47 runs and Pass6 is stored as
    ''' label_Tag_Id. Any other value runs report 48 and stores Pass6 as Name_Tag_Id.
    ''' </summary>
    Public Sub Run_preview_test(ByVal typ As Integer, Optional ByVal run_amount As Integer = 0)

        Setup_master_table(1)
        Run_Custom_Preview(Available_Members, typ, run_amount)

        If family_format.Checked = True Then
            ' The format choice is recorded before Run_specific_Report starts.
            Format_Family_Mode = True
        Else
            Format_Family_Mode = False
        End If
        Custom_Report_type = 0
        Dim repor As Integer = 0
        If pass7 = 1 Then
            repor = 47
            label_Tag_Id = Pass6
        Else
            repor = 48
            Name_Tag_Id = Pass6
        End If

        Run_specific_Report(repor)
    End Sub

    Private Sub btn_preview_family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_preview_family.Click
        If Available_Members.SelectedIndex = -1 Then
            MsgBox("Please highlight the family you wish to run a preview on first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Run_preview_test(1)
    End Sub

    Private Sub btn_preview_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_preview_tag.Click
        If Available_Members.CheckedItems.Count = 0 Then
            MsgBox("Please 'Tag' the families you wish to run in the report", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Run_preview_test(2)

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_preview_run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_preview_run.Click
        ' Val gives 0 for empty or non-numeric text, so blank or zero input is rejected.
        If Val(preview_amount_in.Text) = 0 Then
            MsgBox("Please enter the amount of families that you wish to conduct the preview run for first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Run_preview_test(3, CInt(Val(preview_amount_in.Text)))

    End Sub

    Private Sub preview_amount_in_KeyPress(sender As Object, e As KeyPressEventArgs) Handles preview_amount_in.KeyPress
        Numbers_Only(e, 0)

    End Sub

    Private Sub preview_amount_in_TextChanged(sender As Object, e As EventArgs) Handles preview_amount_in.TextChanged

    End Sub
End Class
