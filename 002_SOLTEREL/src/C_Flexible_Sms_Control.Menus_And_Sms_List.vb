Imports TXTextControl


Partial Public Class C_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2_retrieve.Click
        Try

            Sms_Retrieve.ShowDialog()

            If pass1 = -1 Then
                Exit Sub
            End If

            ' Only the first line is read. This works because save_SMS stores the template on one
            ' line with "!%#" for each line break. An empty file makes ReadLine return Nothing, so
            ' Replace throws and the catch below reports it.
            Dim procFile As String = Sms_Path & PassA & ".Src"
            Dim objReader As New System.IO.StreamReader(procFile)
            Dim Ftext As String
            Ftext = objReader.ReadLine
            objReader.Close()
            objReader.Dispose()
            Ftext = Ftext.Replace("!%#", vbCrLf)
            Sms_Text.Text = Ftext
            ToolStripButton1_save.Enabled = True
            saved_name = PassA

            Work_Out_Txt_Costs()

        Catch Exception_err As Exception

            Dim Err_msg As String = ""
            err("C Load SMS", Exception_err, Err_msg, 0)

        End Try
    End Sub

    Private Sub Speller_Switch_Click(sender As System.Object, e As System.EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Sms_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    ' this is for the spell check dictionaries
    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()

        Redo_spelling_check(Sms_Text)

    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl.SelectedIndexChanged

    End Sub

    Private Sub Tool_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_Record.Click
        pass1 = 0

        Dim known As Integer = 0

        ' After a retrieve or an earlier save, saved_name is set and Save reuses it without asking
        ' for a name.
        If Len(saved_name) > 0 Then
            known = -1
        End If

        If known = 0 Then

            ' Repeats while the chosen name already exists and the user answers Yes to pick
            ' another. Answering No leaves the loop and overwrites the existing file.
            Do

                Sms_Save.ShowDialog()

                If pass1 = -1 Then
                    Exit Sub
                End If

                If IO.File.Exists(Sms_Path & PassA & ".Src") Then
                    Dim msg As String = ""
                    msg = "The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?"
                    Dim answer As Microsoft.VisualBasic.MsgBoxResult
                    answer = MsgBox(msg, Microsoft.VisualBasic.MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
                    If answer = Microsoft.VisualBasic.MsgBoxResult.No Then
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

    End Sub

    ''' <summary>
    ''' Unlike Save, this always asks for a name, even when saved_name is set.
    ''' </summary>
    Private Sub Tool_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_As.Click
        Do

            Sms_Save.ShowDialog()

            If pass1 = -1 Then
                Exit Sub
            End If

            If IO.File.Exists(Sms_Path & PassA & ".Src") Then
                Dim msg As String = ""
                msg = "The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?"
                Dim answer As Microsoft.VisualBasic.MsgBoxResult
                answer = MsgBox(msg, Microsoft.VisualBasic.MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
                If answer = Microsoft.VisualBasic.MsgBoxResult.No Then
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        save_SMS()

    End Sub

    ''' <summary>
    ''' Writes the text under the name in PassA. Line breaks become "!%#" so the whole template fits
    ''' on the one line that the retrieve handler reads back. Leading and trailing blanks are
    ''' trimmed.
    ''' </summary>
    Private Sub save_SMS()

        Try
            Cloud_SMS_Template_Change_Update()

            If IO.File.Exists(Sms_Path & PassA & ".Src") Then
                Kill(Sms_Path & PassA & ".Src")
            End If

            Dim procFile As String = Sms_Path & PassA & ".Src"
            Dim objWriter As New System.IO.StreamWriter(procFile)
            Dim Ftext As String
            Ftext = Trim(Sms_Text.Text)
            Ftext = Ftext.Replace(vbCrLf, "!%#")
            objWriter.Write(Ftext)
            objWriter.Close()
            objWriter.Dispose()
            ' Only reached after a successful write, so a failed save keeps the previous name.
            saved_name = PassA
        Catch Exception_err As Exception

            Dim Err_msg As String = ""
            err("C Save SMS", Exception_err, Err_msg, 0)

        End Try

    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        ' Enabled / Disable clipboard operations based on
        ' their availability
        Context_Cut.Enabled = Sms_Text.CanCopy
        Context_Copy.Enabled = Sms_Text.CanCopy
        Context_Paste.Enabled = Sms_Text.CanPaste
        Context_Undo.Enabled = Sms_Text.CanUndo
        Context_Redo.Enabled = Sms_Text.CanRedo


        ' Search is offered only when there is text to search.
        If Len(Sms_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If


        ' Show the undo / redo one level actions 
        Context_Undo.Text = "Undo " + Sms_Text.UndoActionName
        Context_Redo.Text = "Redo " + Sms_Text.RedoActionName
    End Sub

    Private Sub Context_Cut_Click(sender As System.Object, e As System.EventArgs) Handles Context_Cut.Click
        ' Calls the cut method
        Sms_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As System.Object, e As System.EventArgs) Handles Context_Copy.Click
        ' Calls the copy method
        Sms_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As System.Object, e As System.EventArgs) Handles Context_Paste.Click
        ' Calls the paste method
        Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Undo.Click
        ' Calls the undo method
        Sms_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Redo.Click
        ' Calls the redo method
        Sms_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As System.Object, e As System.EventArgs) Handles Context_Search.Click
        Sms_Text.Find()
    End Sub

    Private Sub Sms_List_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Sms_List.CellClick

    End Sub

    Private Sub Sms_List_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Sms_List.CellContentClick

        ' if using list sorting -1, if not do normal action
        If sorting_list_manually <> -1 Then
            ' select if clicking on tag or untag column
            If Sms_List.CurrentCell.ColumnIndex = 0 Then
                ' ignore if clicking above first row such as the header row
                If Sms_List.CurrentRow.Index > -1 Then
                    ' only tag if there is a number in the mobile cell
                    If Len(Sms_List(3, Sms_List.CurrentRow.Index).Value) > 0 Then
                        ' Toggles the tag and moves the label count by one. Val of an empty label
                        ' gives 0.
                        If Sms_List(0, Sms_List.CurrentRow.Index).Value = False Then
                            Sms_List(0, Sms_List.CurrentRow.Index).Value = True
                            Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                        Else
                            Sms_List(0, Sms_List.CurrentRow.Index).Value = False
                            Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The flag stays -1 while DoEvents runs, so clicks queued during the sort arrive while tagging
    ''' is blocked and are dropped.
    ''' </summary>
    Private Sub Sms_List_Sorted(sender As System.Object, e As System.EventArgs) Handles Sms_List.Sorted
        ' while the data grid sorts, ignore clicks on the tag column
        sorting_list_manually = -1
        Application.DoEvents()
        sorting_list_manually = 0
    End Sub

    ''' <summary>
    ''' Tags every row with text in column 1 and a mobile number in column 3 and sets the label to
    ''' that count, replacing the running total.
    ''' </summary>
    Private Sub btn_Duty_tag_Click(sender As System.Object, e As System.EventArgs) Handles btn_tag.Click
        Dim val_tag As Integer = 0
        For i As Integer = 0 To Sms_List.RowCount - 1
            If Len(Sms_List(1, i).Value) > 0 AndAlso Len(Sms_List(3, i).Value) > 0 Then

                Sms_List(0, i).Value = True
                val_tag += 1
            End If
        Next
        Tag_Amount.Text = val_tag
        Work_Out_Txt_Costs()
    End Sub

    ''' <summary>
    ''' Clears every tag, so the count can be reset to 0 without checking each row.
    ''' </summary>
    Private Sub btn_duty_Untag_Click(sender As System.Object, e As System.EventArgs) Handles btn_untag.Click
        For i As Integer = 0 To Sms_List.RowCount - 1

            Sms_List(0, i).Value = False
        Next
        Tag_Amount.Text = 0
        Work_Out_Txt_Costs()
    End Sub


    Private Sub C_Flexible_Sms_Control_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving) ' the SMS account that the balance, costs and sending read, as the family file's SMS window loads it
        Sms_Tracking_Control.load_Records() ' the tracking numbers that Tracking lists and the SMS's creation reads, as SMS Reminder loads them
        Item_list.Width = ToolStrip1.Left + ToolStripLabel1.Bounds.Right - Item_list.Left ' where Mono's larger fonts widen the list, it keeps to its place in the toolbar, off Send, as in the SMS Manager
        Dim tabs() As String = New String() {"Load in Phone Numbers", "Compose SMS"}
        Dim value() As Integer = New Integer() {0, 1}
        Create_List(tabs, value, Item_list) ' the two pages, the first selected, as the family file's SMS window lists them
    End Sub

    ' Each opening gets a new window, as the family file's SMS window does: its Shown lists the owner's people once.
    Private Sub C_Flexible_Sms_Control_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Sms_Tracking_Control.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(CStr(Me.Tag))
    End Sub

    ' Only the message is cleared; the recipient list stays.
    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        If MsgBox("Please confirm that you wish to clear this SMS", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Sms_Text.Text = ""
            Sms_Text.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every edit of the message recounts its characters, messages and cost; save is offered
    ''' only while the message holds text.
    ''' </summary>
    Private Sub Sms_Text_Changed(sender As Object, e As EventArgs) Handles Sms_Text.Changed
        Work_Out_Txt_Costs()
        ToolStripButton1_save.Enabled = Len(Trim(Sms_Text.Text)) > 0
    End Sub

    ''' <summary>
    ''' Each entry opens its tab (the entry's value, or its position). The list tools work on
    ''' the list tab, the message tools on the compose tab.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        If Item_list.SelectedIndex < 0 Then Exit Sub
        Dim value As Integer = Item_list.SelectedIndex
        If TypeOf Item_list.SelectedItem Is ItemData Then value = DirectCast(Item_list.SelectedItem, ItemData).Value1
        If value < TabControl.TabCount Then TabControl.SelectedIndex = value
        If value = 1 Then
            ToolStripButton2_retrieve.Enabled = True
            ToolStripButton1_save.Enabled = Len(Trim(Sms_Text.Text)) > 0
        Else
            ToolStripButton2_retrieve.Enabled = False
            ToolStripButton1_save.Enabled = False
        End If
    End Sub

End Class
