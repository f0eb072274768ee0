' Reloads filtered people for the SMS reminder form, saves and loads roster settings together with
' the message text, provides the message box's edit menu, checks or unchecks all duties, and tags
' recipients. load_filters_data runs the progress dialog only when a filter flag is -1, then calls
' load_People. Save and Load share one file, Sms_Path & PassA & ".Src". Save stores line breaks as
' "!%#" so that Load can recover the whole message with a single ReadLine. The tagging handlers
' update Tag_Amount, set Roster_memory_change to -1 and call Work_Out_Txt_Costs.
Imports System.IO

Imports System.Data.OleDb


Imports System.Drawing.Drawing2D

Imports System.Drawing.Printing

Partial Public Class SMS_Reminder
    Inherits System.Windows.Forms.Form

    Sub load_filters_data()

        ' The flags use -1 for on, which matches VB's True. If no flag is -1, the dialog is
        ' skipped and load_People runs on the existing data.
        If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then

            ' Format_Progress_Run is set before the modal dialog opens, and cancel_operation is
            ' read only after the dialog closes.
            Format_Progress_Run = 1 : Build_Master_Table_Progress.ShowDialog()

            ' On cancel, each open filter form is disposed and its *_on flag is reset to 0, so
            ' later checks do not reach a disposed form. The method then exits without calling
            ' load_People.
            If cancel_operation = -1 Then

                ToolStripButton_Filters.Image = My.Resources.Filter_None : Format_Filter_Active = 0

                If Format_data_on = -1 Then

                    Format_Filters_Data.Dispose() : Format_data_on = 0

                End If

                If Format_more_on = -1 Then

                    Format_Filters_More.Dispose() : Format_more_on = 0

                End If

                If Format_filters_on = -1 Then

                    Format_Filters.Dispose() : Format_filters_on = 0

                End If

                If Format_tagging_on = -1 Then

                    Format_Filters_Tagging.Dispose() : Format_tagging_on = 0

                End If

                Exit Sub

            End If

            ' An empty result only shows a message, and load_People still runs afterwards.
            If Master_Table.Rows.Count = 0 Then

                MsgBox("No people found based on the Filters selection", MsgBoxStyle.Information, Pc)

            End If

        End If

        load_People()

    End Sub
    Private Sub ToolStripButton1_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Save.Click

        ' Both the start date and the finish date are read from the same start selection.
        Roster_Start_Date = ListDesc(start, -1) : Roster_Finish_Date = ListDesc(start, -1)

        Dim Num As Integer = 0

        Dim Hide_Mobile_No As Integer = If(Hidden_Mobile.Checked = True, -1, 0)

        ' The message file is written only when Save_Rosters_ShotForm returns -1.
        If Save_Rosters_ShotForm(Project, Duty, Num, Hide_Mobile_No) = -1 Then

            Try

                Dim path As String

                ' Deleting the old file first means the writer always starts from an empty file.
                If File.Exists(Sms_Path & PassA & ".Src") Then

                    Kill(Sms_Path & PassA & ".Src")

                End If

                path = Sms_Path & PassA & ".Src"

                Dim objWriter As New System.IO.StreamWriter(path)

                Using objWriter

                Dim str As String

                str = Trim(Sms_Text.Text)

                ' Each CR/LF pair becomes "!%#" so the message is stored on one line. For example,
                ' "Hi" + CRLF + "Bye" is saved as "Hi!%#Bye".
                str = str.Replace(vbCrLf, "!%#")

                objWriter.Write(str)

                objWriter.Close()

                objWriter.Dispose()

                End Using

            Catch ex As Exception

                MsgBox("The message could not be saved: " & ex.Message, MsgBoxStyle.Exclamation, Pc)

            End Try

        End If

    End Sub
    Private Sub ToolStripButton2_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_Load.Click

        ' The selection is cleared to -1 before loading and restored if the load returns -1.
        ' Otherwise the loop below selects the item whose text equals Roster_Start_Date, and the
        ' selection stays -1 if no item matches.
        Dim start_index As Integer = start.SelectedIndex : start.SelectedIndex = -1

        Dim T_tag, T_mobile As Integer

        If Load_Rosters_Shortform(Project, Duty, T_tag, T_mobile) = -1 Then

            start.SelectedIndex = start_index : Exit Sub

        End If

        For fill As Integer = 0 To start.Items.Count - 1

            If Roster_Start_Date = start.Items.Item(fill).ToString Then start.SelectedIndex = fill : Exit For

        Next

        ' Any nonzero T_mobile checks the box, because -1 converts to True.
        Hidden_Mobile.Checked = If(T_mobile <> 0, -1, 0)

        ' Read errors are swallowed and Sms_Text is left unchanged. This includes a missing file,
        ' and an empty file, where ReadLine returns Nothing and Replace then throws.
        Try

            Dim str1 As String

            Dim objReader1 As StreamReader

            Dim path_1 As String = Sms_Path & PassA & ".Src"

            objReader1 = New StreamReader(path_1)

            Using objReader1

            str1 = objReader1.ReadLine

            objReader1.Close()

            objReader1.Dispose()

            End Using

            ' Reverses the encoding used by Save, turning each "!%#" back into a line break.
            Sms_Text.Text = str1.Replace("!%#", vbCrLf)

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For fill As Integer = 0 To Duty.Items.Count - 1

            Duty.SetItemChecked(fill, False)

        Next

    End Sub
    Private Sub btn_date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_date.Click

        ' Inserts the placeholder at the caret, replacing any selected text.
        Sms_Text.Selection.Text = "[Roster_Date]" : Sms_Text.Focus()

    End Sub
    Private Sub ContextMenu_Objects_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        ' Cut is enabled on CanCopy, since both commands need a selection.
        Me.Context_Cut.Enabled = Me.Sms_Text.CanCopy()

        Me.Context_Copy.Enabled = Me.Sms_Text.CanCopy()

        Me.Context_Paste.Enabled = Me.Sms_Text.CanPaste()

        Me.Context_Undo.Enabled = Me.Sms_Text.CanUndo()

        Me.Context_Redo.Enabled = Me.Sms_Text.CanRedo()

        ' Search is enabled only when the message has at least one character.
        If Len(Sms_Text.Text) > 0 Then

            Me.Context_Search.Enabled = True

        Else

            Me.Context_Search.Enabled = False

        End If

        ' The menu captions take the name of the pending undo or redo action from the text
        ' control.
        Me.Context_Undo.Text = "Undo " + Me.Sms_Text.UndoActionName

        Me.Context_Redo.Text = "Redo " + Me.Sms_Text.RedoActionName

    End Sub
    Private Sub Context_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Cut.Click

        Me.Sms_Text.Cut()

    End Sub
    Private Sub Context_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Copy.Click

        Me.Sms_Text.Copy()

    End Sub
    Private Sub Context_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Paste.Click

        ' The editor is focused first so the paste lands in Sms_Text.
        Me.Sms_Text.Focus() : Me.Sms_Text.Paste()

    End Sub
    Private Sub Context_Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Undo.Click

        Me.Sms_Text.Undo()

    End Sub
    Private Sub Context_Redo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Redo.Click

        Me.Sms_Text.Redo()

    End Sub
    Private Sub Context_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Search.Click

        Me.Sms_Text.Find()

    End Sub
    Private Sub Select_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_All.Click

        For stage_3 As Integer = 0 To Duty.Items.Count - 1

            Duty.SetItemChecked(stage_3, True)

        Next

    End Sub
    Private Sub Unselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unselect.Click

        For stage_3 As Integer = 0 To Duty.Items.Count - 1

            Duty.SetItemChecked(stage_3, False)

        Next

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tag.Click

        Dim People_counter As Integer = 0

        For Tagging As Integer = 0 To Send_SMS.RowCount - 1

            ' A row is tagged only when its column 1 is non-empty. Rows that were already tagged
            ' are counted again, so with 5 rows of which 3 have text in column 1, Tag_Amount shows
            ' 3.
            If Len(Send_SMS.Item(1, Tagging).Value) > 0 Then Send_SMS.Item(0, Tagging).Value = True : People_counter += 1

        Next

        ' Roster_memory_change = -1 marks that something changed, and the text cost is recomputed
        ' from the new tags.
        Tag_Amount.Text = People_counter : Roster_memory_change = -1 : Work_Out_Txt_Costs()

    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click

        For contact As Integer = 0 To Send_SMS.RowCount - 1

            Send_SMS.Item(0, contact).Value = False

        Next

        ' Every row is untagged, so the count is set straight to 0 without a loop.
        Roster_memory_change = -1 : Tag_Amount.Text = 0 : Work_Out_Txt_Costs()

    End Sub
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Details.Click

        ' Both branches need a current row in their grid. Grid_view 0 reads from Send_SMS; any
        ' other value reads from No_Mobile. Note that the two grids build the name from different
        ' cells: 1 and 2 for Send_SMS, 1 and 0 for No_Mobile.
        If Grid_view = 0 Then

            PassA = Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(1).Value & " " & Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(2).Value
            PassB = Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(4).Value
            PassC = Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(5).Value & " (" & Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(6).Value & ")"

        Else

            PassA = No_Mobile.Rows(No_Mobile.CurrentRow.Index).Cells(1).Value & " " & No_Mobile.Rows(No_Mobile.CurrentRow.Index).Cells(0).Value
            PassB = No_Mobile.Rows(No_Mobile.CurrentRow.Index).Cells(3).Value
            PassC = ""

            ' No_Mobile rows use a separate details dialog and return without writing anything
            ' back to the grid.
            SMS_Reminder_Details2.ShowDialog() : Exit Sub

        End If

        ' Val turns a non-numeric column 7 into 0. pass1 is reset so that only the dialog setting
        ' it to -1 triggers the write-back below.
        pass2 = CInt(Val(Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(7).Value)) : pass1 = 0

        SMS_Reminder_Details.ShowDialog()

        If pass1 = -1 Then

            ' The dialog passes its results back in PassA and PassB, which go into columns 5 and 6
            ' of the current row.
            Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(5).Value = PassA : Send_SMS.Rows(Send_SMS.CurrentRow.Index).Cells(6).Value = PassB

        End If

    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub Return_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Return_Id.TextChanged

    End Sub
    Private Sub Sms_Text_TextFrameRightClicked(ByVal sender As Object, ByVal e As TXTextControl.TextFrameEventArgs) Handles Sms_Text.TextFrameRightClicked

    End Sub

End Class
