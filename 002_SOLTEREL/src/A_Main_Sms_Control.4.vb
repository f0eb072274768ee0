Partial Public Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_retrieve.Click

        Try

            Sms_Retrieve.ShowDialog()

            ' A pass1 of -1 means the dialog was cancelled.
            If pass1 = -1 Then Exit Sub

            Dim File1 As String = Sms_Path & PassA & ".Src"

            Dim txtFileReader1 As New IO.StreamReader(File1)

            Dim line As String

            ' Only the first line of the file is read. Inside it, each "!%#" marker stands for a
            ' line break and becomes CrLf. An empty file makes ReadLine return Nothing, so Replace
            ' throws and the Catch below reports it.
            line = txtFileReader1.ReadLine.Replace("!%#", vbCrLf)

            Sms_Text.Text = line

            txtFileReader1.Close()
            txtFileReader1.Dispose()

            ' The -1 converts to True, so Save becomes available once a draft is loaded.
            ToolStripButton1_save.Enabled = -1

            ' The loaded name is kept so that a later Save writes back to the same draft.
            saved_name = PassA

            Work_Out_Txt_Costs()


        Catch ex As Exception

            Dim Err_Message As String = ""
            err("Load SMS", ex, Err_Message, 0)

        End Try

    End Sub


    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Reset_Sort_Window()

        ' pass1 is cleared before the dialog, so -1 afterwards can only mean a cancel from this
        ' dialog.
        pass1 = 0

        Sms_Birthdate.ShowDialog()

        If pass1 = -1 Then Exit Sub

        SMS_Birthdate_Load = -1

        ' The sort window loads first so that the settings below are applied after its load code
        ' runs and stay in place.
        Format_Sort.Format_Sort_Load(sender, dummy)

        Format_Sort.Enable_sort_order.Checked = True
        Format_Sort.Individual_Format.Checked = True
        Format_Sort.Sort_list.SelectedIndex = 2
        Format_Sort.Date_anniversary.Checked = True
        Format_Sort.Date_Date_From.Text = PassA
        Format_Sort.Date_Date_To.Text = PassB

        Dim date_from As String = PassA
        Dim date_to As String = PassB

        Correct_Date_Order(date_from, date_to)

        date_from = DB_Date_Format(date_from)
        date_to = DB_Date_Format(date_to)

        Dim Date_From_Mo As Integer = Val(Left1(date_from, 2))
        Dim Date_To_Mo As Integer = Val(Left1(date_to, 2))
        Dim Date_From_Da As Integer = Val(Mid1(date_from, 4, 2))
        Dim Date_To_Da As Integer = Val(Mid1(date_to, 4, 2))

        ' Month times 100 plus day gives a number that sorts by calendar date regardless of year.
        ' For example, 03/15 becomes 315 and 12/01 becomes 1201. This assumes DB_Date_Format puts
        ' the month in characters 1-2 and the day in characters 4-5.
        Sort_Date_From = ((Date_From_Mo * 100) + Date_From_Da)
        Sort_Date_To = ((Date_To_Mo * 100) + Date_To_Da)

        If pass2 = -1 Then

            Sort_Age_From = Val(PassC)
            Sort_Age_To = Val(PassD)

            ' Ages are put in order, so 40 to 20 becomes 20 to 40.
            If Sort_Age_From > Sort_Age_To Then
                Swap_Number(Sort_Age_From, Sort_Age_To)
            End If

        Else
            ' With no age range chosen, both bounds are -1.
            Sort_Age_From = -1
            Sort_Age_To = -1
        End If

        sms_birthdate_daylight_saving = Sms_Daylight_Saving

        ' Scheduling is cleared and locked, and individual mode is selected, before the people
        ' list loads. The load then uses these settings.
        Schedule.Checked = 0
        Schedule.Enabled = 0

        mode_individual.Checked = -1

        Load_Peoples_Files()


    End Sub

    Private Sub Reset_Sort_Window()

        On Error Resume Next
        ' Disposing the sort window before use means the birthday settings start from a fresh
        ' window. Any error from the dispose is ignored.
        Format_Sort.Dispose()

    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click

        Format_Filter_Load_Icon = -1
        Format_Filters.ShowDialog()

        ' The active icon shows if any one of the three filter flags is nonzero.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' A nonzero Format_Load_Now reloads the list right away with the new filters.
        If Format_Load_Now <> 0 Then ToolStripButton_Load_Click(sender, dummy)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub


    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Sms_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()

        Redo_spelling_check(Sms_Text)
    End Sub
    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton2.Click

    End Sub
    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 10)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Toolbox_Close(0)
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

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(16)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub
    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub Tool_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_Record.Click

        pass1 = 0

        Dim Override_to_ack_send_mode_is_ok As Integer = 0

        ' Once a draft has been loaded or saved, Save reuses that name and skips the name prompt.
        If Len(saved_name) > 0 Then
            Override_to_ack_send_mode_is_ok = -1
        End If

        If Override_to_ack_send_mode_is_ok = 0 Then

            Do
                Sms_Save.ShowDialog()

                If pass1 = -1 Then
                    ' A cancelled name dialog jumps past save_SMS, so nothing is written.
                    GoTo bypass_S_M_S_save
                End If

                ' Yes asks for another name. No leaves the loop and saves over the existing draft.
                If IO.File.Exists(Sms_Path & PassA & ".Erc") Then
                    If (MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & _
                               "Save under a different name?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = _
                        MsgBoxResult.Yes) Then
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

            Loop

        Else

            PassA = saved_name

        End If

        save_SMS()

bypass_S_M_S_save:

    End Sub

    Private Sub Tool_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_As.Click

        Do
            Sms_Save.ShowDialog()

            If pass1 = -1 Then Exit Sub

            If IO.File.Exists(Sms_Path & PassA & ".Erc") Then
                ' Yes shows the name dialog again. No saves over the existing draft.
                If (MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & _
                           "Save under a different name?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = _
                    MsgBoxResult.Yes) Then
                Else
                    save_SMS()
                    Exit Sub
                End If
            Else
                save_SMS()
                Exit Sub
            End If

        Loop

    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        ' Cut uses CanCopy because both need a selection.
        Context_Cut.Enabled = Sms_Text.CanCopy
        Context_Copy.Enabled = Sms_Text.CanCopy
        Context_Paste.Enabled = Sms_Text.CanPaste
        Context_Undo.Enabled = Sms_Text.CanUndo
        Context_Redo.Enabled = Sms_Text.CanRedo

        If Len(Sms_Text.Text) > 0 Then
            Context_Search.Enabled = -1
        Else
            Context_Search.Enabled = 0
        End If

        Context_Undo.Text = "Undo " + Sms_Text.UndoActionName
        Context_Redo.Text = "Redo " + Sms_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(sender As System.Object, e As System.EventArgs) Handles Context_Cut.Click
        Sms_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As System.Object, e As System.EventArgs) Handles Context_Copy.Click
        Sms_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As System.Object, e As System.EventArgs) Handles Context_Paste.Click
        ' The text control takes focus first so the paste goes into it.
        Me.Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Undo.Click
        Sms_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Redo.Click
        Sms_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As System.Object, e As System.EventArgs) Handles Context_Search.Click
        Sms_Text.Find()
    End Sub
    Private Sub Sms_List_Sorted(sender As Object, e As System.EventArgs) Handles Sms_List.Sorted

        ' Events processed during DoEvents see the flag set to -1, which marks them as coming from
        ' a sort. The flag is back to 0 afterwards.
        sorting_list_manually = -1
        System.Windows.Forms.Application.DoEvents()
        sorting_list_manually = 0

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        Dim tmp As Integer = 0
        For i = 0 To Sms_List.RowCount - 1

            ' Only rows with a value in column 1 are tagged and counted. The count therefore
            ' leaves out any rows that were already tagged but have an empty column 1.
            If Len(Sms_List.Item(1, i).Value) > 0 Then
                Sms_List.Item(0, i).Value = True
                tmp += 1
            End If

        Next
        Tag_Amount.Text = tmp
        Work_Out_Txt_Costs()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        For i = 0 To Sms_List.RowCount - 1

            Sms_List.Item(0, i).Value = False

        Next
        ' Every row is untagged, so the count is simply zero.
        Tag_Amount.Text = 0
        Work_Out_Txt_Costs()

    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 15
        Tutor_Location(1) = 3
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
