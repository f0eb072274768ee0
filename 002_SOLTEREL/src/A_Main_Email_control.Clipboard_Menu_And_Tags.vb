' Handles the email form's editor commands, list tagging and option toggles. Save As loops back to
' its name dialog until the user accepts a name, then saves. The clipboard menu's items are
' enabled from the editor's state each time it opens, and its actions act on the same editor. In
' the editor, an Enter key press records paragraph values that the next Changed event restores.
' The save button tracks whether the editor holds any text.
Option Explicit On

Imports System.ComponentModel

Imports TXTextControl
Imports TXTextControl.DocumentServer.Fields
Imports System.IO

Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    Private Sub Tool_Save_As_Click(sender As Object, e As EventArgs) Handles Tool_Save_As.Click

' Target of the GoTo below, so choosing to rename reopens the name dialog.
Save_Name:

        Email_Save.ShowDialog()

        ' A pass1 of -1 after the dialog closes ends the save without writing anything.
        If pass1 = -1 Then Exit Sub

        If IO.File.Exists(Email_Path & PassA & ".Erc") = True Then
            ' Yes sends control back to Save_Name; No falls through and saves under the existing
            ' name.
            If MsgBox("The entered name '" & PassA & "' already exists." &
            Carriage_R_D & "Save under a different name?", vbQuestion +
                    vbYesNo, Pc) = vbYes Then GoTo Save_Name

        End If

        Save_Email()

    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        ' Check to see if or what an object is in the clipboard and enable/disable the
        ' appropriate menu items in the context menu.

        Context_Cut.Enabled = Email_Text.CanCopy
        ' Cut and Copy share CanCopy because both need a selection.
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo

        ' Search is offered only when the editor holds text; an empty document disables it.
        If Len(Email_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If

        ' The undo and redo captions are rebuilt on every opening, so they name the current
        ' action.
        Context_Undo.Text = "Undo " & Email_Text.UndoActionName
        Context_Redo.Text = "Redo " & Email_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click

        Email_Text.Cut()

    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click

        Email_Text.Copy()

    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click

        ' Focus is moved to the editor before pasting so the paste lands in it.
        Email_Text.Focus()
        Email_Text.Paste()

    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click

        Email_Text.Undo()

    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click

        Email_Text.Redo()

    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click

        Email_Text.Find()

    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As EventArgs) Handles Context_Colour.Click

        ' The Colour item passes 0 and the Background item passes 1; focus goes back to the editor
        ' afterwards.
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()

    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click

        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()

    End Sub

    Private Sub ToolStripButton1_save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_save.Click

    End Sub

    Private Sub mnuTable_Insert_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert.Click

    End Sub


    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub mnuTable_Click(sender As Object, e As EventArgs) Handles mnuTable.Click

    End Sub


    Private Sub ToolStripButton_Sign_Off_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Signature.Click

        Set_Dafault.ShowDialog()

        ' After the dialog closes, the label shows the chosen signature, or is cleared when none
        ' is set.
        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " & Default_Signature
        Else
            Signature_Label.Text = ""
        End If


    End Sub
    Private Sub Email_List_Sorted(sender As Object, e As EventArgs) Handles Email_List.Sorted

        ' The flag is true only while DoEvents processes pending messages, so handlers that run in
        ' that window see it set.
        sorting_list_manually = True

        Application.DoEvents()

        sorting_list_manually = False

    End Sub

    Private Sub btn_Duty_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        Dim Amount As Integer = 0

        ' Tags every row whose column 1 holds text and counts them; with five rows and three
        ' filled, three rows are ticked and the count reads 3. Rows already ticked with an empty
        ' column 1 stay ticked but are not counted.
        For r As Integer = 0 To Email_List.RowCount - 1
            If Len(Email_List.Item(1, r).Value) > 0 Then
                Email_List.Item(0, r).Value = True
                Amount = Amount + 1
            End If
        Next

        Tag_Amount.Text = Amount

    End Sub

    Private Sub btn_duty_Untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        ' Clears the tick in column 0 of every row and resets the count to zero.
        For r As Integer = 0 To Email_List.RowCount - 1
            Email_List.Item(0, r).Value = False
        Next

        Tag_Amount.Text = 0

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click

        Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        ' Both entries of Tutor_Location are set before ToolBox_Help is called with the form's Tag
        ' and 7.
        Tutor_Location(0) = 15
        Tutor_Location(1) = 4
        ToolBox_Help(Me.Tag, 7)

    End Sub

    Private Sub Email_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Text.KeyPress


        ' Character code 13 is Enter, which starts a new paragraph, so the current paragraph
        ' values are captured first.
        If Asc(e.KeyChar) = 13 Then

            TX_Get_Pargraph_Change_Values(Email_Text)

        End If

    End Sub

    Private Sub Email_Text_Changed(sender As Object, e As EventArgs) Handles Email_Text.Changed

        ' Restores the values captured on Enter when the paragraph-change flag is set.
        If TX_Text_Control_Paragraph_Change = True Then

            TX_Restore_Pargraph_Change_Values(Email_Text)

        End If

        ' Keeps the save button enabled only while the editor has text, touching it only when its
        ' state must change.
        If Len(Email_Text.Text) > 0 Then

            If ToolStripButton1_save.Enabled = False Then
                ToolStripButton1_save.Enabled = True
            End If

        Else

            If ToolStripButton1_save.Enabled = True Then
                ToolStripButton1_save.Enabled = False
            End If


        End If

    End Sub

    Private Sub Email_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles Email_Text.KeyDown

    End Sub

    Private Sub ToolStripButton_CC_Click(sender As Object, e As EventArgs) Handles ToolStripButton_CC.Click

        Email_CC_Control.ShowDialog()

        ' The CC button image shows whether any CC addresses remain after the dialog closes.
        If CC_Email_DataTable.Rows.Count = 0 Then
            ToolStripButton_CC.Image = My.Resources.CC_Non_Active
        Else
            ToolStripButton_CC.Image = My.Resources.CC_Active
        End If

    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub Exchange_Prayer_CheckedChanged(sender As Object, e As EventArgs) Handles Exchange_Prayer.CheckedChanged

        ' Checking this option clears Personal_details, but unchecking it does not tick
        ' Personal_details again.
        If Exchange_Prayer.Checked = True Then
            Prayer_Month.Enabled = True
            Prayer_Year.Enabled = True
            Exchange_Prayer_Active = True
            Personal_details.Checked = False
            Button_Prayer_Setup.Enabled = True
        Else
            Prayer_Month.Enabled = False
            Prayer_Year.Enabled = False
            Exchange_Prayer_Active = False
            Button_Prayer_Setup.Enabled = False
        End If

    End Sub

    Private Sub Button_Prayer_Setup_Click(sender As Object, e As EventArgs) Handles Button_Prayer_Setup.Click

        Exchange_Prayer_Setup.ShowDialog()

    End Sub

    Private Sub Opt_Send_all_Emails_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_Send_all_Emails.CheckedChanged

        ' Mirrors the checkbox into the shared flag on every change.
        If Opt_Send_all_Emails.Checked = True Then
            Exchange_Send_To_All_Family_Emails = True
        Else
            Exchange_Send_To_All_Family_Emails = False
        End If

    End Sub
End Class
