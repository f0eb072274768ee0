' Collects how a report should be emailed and then opens B_Flexible_Email_Control modally. The
' email1, email2 and email3 choices map to Email_Mode 7, 8 and 9. The radio pair is tracked in
' pass2 and copied into pass1. An optional named PDF copy of Temp_Email_Report.pdf can be
' attached. Recipients come from a chain: picking in Group_Choice reloads Group_List, picking a
' list reloads Group_people, and picking a person fills address2.
Imports SOLTEREL.CommonClass

Public Class Email_Output_Format
    ''' <summary>
    ''' last_selection is passed to both list loaders; loading is -1 only while load_Group_list
    ''' runs, and 0 otherwise.
    ''' </summary>
    Private last_selection, loading As Integer
    Private Sub Output_Format_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means a closed instance cannot be shown again.
        Dispose()
    End Sub
    Public Sub New()
        ' Auto scaling is set before the designer builds the controls and the rescale mode after,
        ' so the second call sees the finished control tree.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Output_Format_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Build_Group_ListBox(Group_Choice)
            ' Setting SelectedIndex raises Group_Choice_SelectedIndexChanged, which fills
            ' Group_List; an empty group list is left unselected.
            If Group_Choice.Items.Count > 0 Then Group_Choice.SelectedIndex = 0
            ' pass2 = -1 matches RadioButton1; pass3 = 0 means no attachment until Attach is
            ' ticked.
            pass2 = -1
            pass3 = 0
        Catch ex As Exception
            err("Email Report Load Event", ex)
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        pass2 = -1
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        pass2 = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling clears the attachment name so no earlier value carries into a later email.
        attach_to_email = ""
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Email.Click
        ' Only email3 needs a single chosen person; the other modes send without one.
        If email3.Checked AndAlso Group_people.SelectedIndex = -1 Then
            MsgBox("Please select the person who you would like to send the email to", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Attach.Checked Then
            If Len(Trim(Report_Name.Text)) = 0 Then
                MsgBox("Please enter the report name that you wish to attach to the email first", MsgBoxStyle.Information, Pc)
                Return
            End If
            attach_to_email = Trim(Report_Name.Text)
            ' The name is appended straight to local_Data_Saving_Folder, so that path must end
            ' with a separator. For example, "MONTHLY" becomes the folder path plus "MONTHLY.pdf".
            ' Any earlier file of that name is deleted first, so the attachment is a fresh copy of
            ' the temporary report.
            If IO.File.Exists(local_Data_Saving_Folder & attach_to_email & ".pdf") Then IO.File.Delete(local_Data_Saving_Folder & attach_to_email & ".pdf")
            FileCopy(local_Data_Saving_Folder & "Temp_Email_Report.pdf", local_Data_Saving_Folder & attach_to_email & ".pdf")
        End If
        ' pass1 is read from RadioButton1 itself rather than from pass2.
        If RadioButton1.Checked Then pass1 = -1 Else pass1 = 0
        PassA = "Report Viewer Email"
        ' If no email option is checked, Email_Mode keeps whatever value it held before.
        If email1.Checked Then Email_Mode = 7
        If email2.Checked Then Email_Mode = 8
        If email3.Checked Then Email_Mode = 9

        ' ShowDialog blocks until the email form closes, and this dialog stays open behind it.
        B_Flexible_Email_Control.ShowDialog()
    End Sub

    Private Sub Attach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Attach.CheckedChanged
        If Attach.Checked Then
            ' pass3 = -1 flags that a named attachment is wanted.
            pass3 = -1
            Label2.Enabled = True
            Report_Name.Enabled = True
            Report_Name.Focus()
        Else
            Label2.Enabled = False
            Report_Name.Enabled = False
            pass3 = 0
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Report_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Report_Name.KeyPress
        ' Backspace (8) and space (32) pass through. Any other key is upper-cased only for the
        ' test and dropped unless it is A–Z or 0–9. So typing "b" enters "b", and typing "-" is
        ' rejected.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) <> 32 Then
                Dim X As String = UCase(e.KeyChar)
                If (X < "A" Or X > "Z") And (X < "0" Or X > "9") Then e.Handled = True
            End If
        End If
    End Sub

    Private Sub Report_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Report_Name.TextChanged

    End Sub

    Private Sub email1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email1.CheckedChanged
        ' The email1 mode uses no group person, so Panel2 is disabled and the email button is free
        ' to use.
        Btn_Email.Enabled = True
        Panel2.Enabled = False
        Label1.Enabled = True
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
    End Sub

    Private Sub email2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email2.CheckedChanged
        Panel2.Enabled = True
        Label1.Enabled = False
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False
        ' The group modes force RadioButton2 and pass2 = 0; Group_Choice may switch it back for
        ' codes 11 and 12.
        RadioButton2.Checked = True
        pass2 = 0
        ' email2 needs at least one person in the list, while email3 (below) needs a selected one.
        If Group_people.Items.Count > 0 Then Btn_Email.Enabled = True Else Btn_Email.Enabled = False
    End Sub

    Private Sub email3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email3.CheckedChanged
        Panel2.Enabled = True
        Label1.Enabled = False
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False
        RadioButton2.Checked = True
        pass2 = 0
        If Group_people.SelectedIndex > -1 Then Btn_Email.Enabled = True Else Btn_Email.Enabled = False
    End Sub

    Private Sub Group_Choice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_Choice.SelectedIndexChanged
        Try
            ' A "Security Restriction" entry is refused by resetting to index 0, which raises this
            ' event again for that entry.
            If Group_Choice.Items.Item(Group_Choice.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access '" & security_group_restriction & " '", MsgBoxStyle.Information, Pc)
                Group_Choice.SelectedIndex = 0
                Return
            End If
            ' The recipient controls stay disabled until Group_List selection re-enables them.
            Btn_Email.Enabled = False
            Group_people.Enabled = False
            Label3.Enabled = False
            Group_Total.Enabled = False

            Dim cur_group_selection As Integer = ListItemD(Group_Choice)

            Group_Total.Text = "Total = 0"
            loading = -1
            load_Group_list(Group_List, Group_people, cur_group_selection, btn_group_edit, address2, last_selection)
            loading = 0
            If email2.Checked Or email3.Checked Then
                ' Category codes 11 and 12 select RadioButton1 (pass2 = -1) in group modes, and
                ' all other codes select RadioButton2.
                If cur_group_selection = 11 Or cur_group_selection = 12 Then
                    RadioButton1.Checked = True
                    pass2 = -1
                Else
                    RadioButton2.Checked = True
                    pass2 = 0
                End If
            End If
        Catch ex As Exception
            err("Email Group Choice Select event", ex)
        End Try
    End Sub

    Private Sub Group_List_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_List.SelectedIndexChanged
        Dim cur_group_selection As Integer = ListItemD(Group_Choice)

        load_group_people(Group_Total, address2, cur_group_selection, Group_people, Group_List, btn_group_edit, last_selection)
        If Group_List.SelectedIndex > -1 Then
            btn_group_edit.Enabled = True
            Label3.Enabled = True
            Group_people.Enabled = True
            address2.Enabled = True
            Group_Total.Enabled = True
        Else
            btn_group_edit.Enabled = False
            Label3.Enabled = False
            Group_people.Enabled = False
            address2.Enabled = False
            Group_Total.Enabled = False
        End If
        ' In this single-line nested If, the Else belongs to the inner If, so the button is
        ' untouched when email2 is unchecked.
        If email2.Checked Then If Group_people.Items.Count > 0 Then Btn_Email.Enabled = True Else Btn_Email.Enabled = False
        ' In email3 mode the button waits for a person to be picked in Group_people.
        If email3.Checked Then Btn_Email.Enabled = False
    End Sub

    Private Sub Group_people_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Group_people.DoubleClick
        ' Double-clicking a person is a shortcut for pressing the email button.
        If Group_people.SelectedIndex > -1 Then Btn_Email.PerformClick()
    End Sub

    Private Sub Group_people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_people.SelectedIndexChanged
        Try
            ' The button is enabled whenever people exist, even with none selected; Btn_Email's
            ' own check covers email3.
            If Group_people.Items.Count > 0 Then Btn_Email.Enabled = True Else Btn_Email.Enabled = False
            If Group_people.SelectedIndex > -1 Then
                ' Codes 11 and 12 load address format 1, and the others format 2. Codes 8, 4, 5, 7
                ' and 12 then also load their matching details into address2. Code 12 therefore
                ' gets both format 1 and the family dates.
                If ListItemD(Group_Choice) = 12 Or ListItemD(Group_Choice) = 11 Then
                    load_address(Group_people, address2, 1)
                Else
                    load_address(Group_people, address2, 2)
                End If

                If ListItemD(Group_Choice) = 8 Then load_Flexi_Details(address2, Group_List, Group_people)
                If ListItemD(Group_Choice) = 4 Then load_Medical_Details(address2, Group_List, Group_people)
                If ListItemD(Group_Choice) = 5 Then Load_Relationship_Details(address2, Group_List, Group_people)
                If ListItemD(Group_Choice) = 7 Then load_Indiviudal_dates_Details(address2, Group_List, Group_people)
                If ListItemD(Group_Choice) = 12 Then load_Family_dates_Details(address2, Group_List, Group_people)
            Else
                address2.Text = ""
            End If
        Catch ex As Exception
            err("Group People Select index change", ex)
        End Try
    End Sub

    Private Sub Email_Output_Format_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Showing the form re-enables the email button, overriding any disabling done by earlier
        ' load-time handlers.
        CursorFree()
        Btn_Email.Enabled = True
    End Sub
End Class
