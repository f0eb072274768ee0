' Handles the menus and toolbar of the email composition form: table editing on the Email_Text
' text control, send-method and attachment-option checks, the attachment list, test sends, saving
' and retrieving templates, hyperlinks, spelling, and help or navigation entries. The table popups
' recompute which items are enabled each time they open, and the click handlers rely on those
' states, because they chain straight off Tables.GetItem(). Several handlers talk to modal dialogs
' through shared variables such as PassA and pass1, which are set before ShowDialog and read as
' soon as it returns. Templates are saved as .Erc files under Email_Path named by PassA, and
' saved_name remembers the last name so later saves reuse it without prompting.
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports TXTextControl
Imports MailBee.SmtpMail
Imports MailBee.Mime
Imports MailBee.Pop3Mail

Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the Table menu opens, so the enabled states follow the caret at that moment.
    ''' GetItem() with no argument returns the table holding the caret, or Nothing when the caret is
    ''' outside any table.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening

        ' enable / disable menu items
        Dim tableCurrent As TXTextControl.Table
        tableCurrent = Email_Text.Tables.GetItem()

        mnuTable_Properties.Enabled = Not (tableCurrent Is Nothing)

        If Not tableCurrent Is Nothing Then
            mnuTable_Delete.Enabled = True
            ' Split follows the control's own CanSplit answer, so being inside a table is not
            ' enough to enable it.
            mnuTable_Split.Enabled = tableCurrent.CanSplit
            mnuTable_Select.Enabled = True
        Else
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Tables.CanAdd decides the new-table item whether or not the caret is in a table. The column
    ''' and row items also need a current table, because their handlers call GetItem on it.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening

        ' enable / disable menu items

        Dim tableCurrent As TXTextControl.Table

        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd

        tableCurrent = Email_Text.Tables.GetItem()

        If tableCurrent Is Nothing Then

            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False

        Else

            ' Left and right share one Columns.CanAdd flag, and above and below share one
            ' Rows.CanAdd flag, because the control reports a single answer for either position.
            mnuTable_Insert_ColumnToTheLeft.Enabled = tableCurrent.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = tableCurrent.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = tableCurrent.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = tableCurrent.Rows.CanAdd

        End If

    End Sub

    ''' <summary>
    ''' The dialog gets the text control through its tx field and works on it directly. Nothing is
    ''' read back after ShowDialog returns.
    ''' </summary>
    Private Sub mnuTable_Insert_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click
        ' insert table

        Dim dlgInsertTable As New frmInsertTable
        dlgInsertTable.tx = Email_Text
        dlgInsertTable.ShowDialog()

    End Sub

    ''' <summary>
    ''' Depends on the Insert popup having disabled this item outside a table. Otherwise GetItem
    ''' returns Nothing and the chained call throws.
    ''' </summary>
    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        'insert coumn to the left
        Email_Text.Tables.GetItem.Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        'insert coumn to the right
        Email_Text.Tables.GetItem.Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub

    ''' <summary>
    ''' The second argument asks for exactly one row, placed before the caret's row.
    ''' </summary>
    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click
        'insert row
        Email_Text.Tables.GetItem.Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click
        'insert row
        Email_Text.Tables.GetItem.Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub

    ''' <summary>
    ''' Rebuilds the Delete submenu's states from the table at the caret, the same way the other
    ''' popups do.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening

        ' enable / disable menu items
        Dim tableCurrent As TXTextControl.Table
        tableCurrent = Email_Text.Tables.GetItem()

        If tableCurrent Is Nothing Then

            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False

        Else
            ' Deleting the whole table is gated on Columns.CanRemove, the same flag used for
            ' deleting a column.
            mnuTable_Delete_Table.Enabled = tableCurrent.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = tableCurrent.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = tableCurrent.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = tableCurrent.Cells.CanRemove
            ' The two "entire" items under the Cells submenu reuse the column and row flags,
            ' because their handlers do the same work as Delete Column and Delete Rows.
            mnuTable_Delete_Cells_entireColumn.Enabled = tableCurrent.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = tableCurrent.Rows.CanRemove

        End If

    End Sub

    ''' <summary>
    ''' Remove() with no argument removes the table at the caret, with all its rows and columns.
    ''' </summary>
    Private Sub mnuTable_Delete_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        ' delete table
        Email_Text.Tables.Remove()
    End Sub

    Private Sub mnuTable_Delete_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        'delete column
        Email_Text.Tables.GetItem.Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        'delete Row
        Email_Text.Tables.GetItem.Rows.Remove()
    End Sub

    ''' <summary>
    ''' Cells.Remove on the current table leaves it to the control to move the remaining cells.
    ''' </summary>
    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click
        'delete cell
        Email_Text.Tables.GetItem.Cells.Remove()
    End Sub

    ''' <summary>
    ''' Does the same as Delete Rows, offered from the Cells submenu.
    ''' </summary>
    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click
        'delete row
        Email_Text.Tables.GetItem.Rows.Remove()
    End Sub

    ''' <summary>
    ''' Does the same as Delete Column, offered from the Cells submenu.
    ''' </summary>
    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click
        'Delete coloumn
        Email_Text.Tables.GetItem.Columns.Remove()
    End Sub

    ''' <summary>
    ''' Merges the selected cells of the table at the caret into one.
    ''' </summary>
    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' merge cell
        Email_Text.Tables.GetItem.MergeCells()
    End Sub

    ''' <summary>
    ''' Splits the merged cells at the caret in the table at the caret.
    ''' </summary>
    Private Sub mnuTable_Split_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Split cell
        Email_Text.Tables.GetItem.SplitCells()
    End Sub

    ''' <summary>
    ''' Before splits the table above the caret's row; After, in the next handler, splits it below.
    ''' </summary>
    Private Sub mnuTable_Split_Above_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click
        'split table
        Email_Text.Tables.GetItem.Split(TXTextControl.TableAddPosition.Before)

    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click
        Email_Text.Tables.GetItem.Split(TXTextControl.TableAddPosition.After)

    End Sub

    ''' <summary>
    ''' The row, cell and column are looked up only when a table exists. Otherwise they stay
    ''' Nothing, which disables each matching Select item.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening
        ' enable / disable menu items

        Dim tableCurrent As TXTextControl.Table = Nothing
        Dim rowCurrent As TXTextControl.TableRow = Nothing
        Dim cellCurrent As TXTextControl.TableCell = Nothing
        Dim colCurrent As TXTextControl.TableColumn = Nothing

        tableCurrent = Email_Text.Tables.GetItem()

        If Not tableCurrent Is Nothing Then
            rowCurrent = tableCurrent.Rows.GetItem()
            cellCurrent = tableCurrent.Cells.GetItem()
            colCurrent = tableCurrent.Columns.GetItem()
        End If

        mnuTable_Select_Table.Enabled = Not tableCurrent Is Nothing
        mnuTable_Select_Row.Enabled = Not rowCurrent Is Nothing
        mnuTable_Select_Cell.Enabled = Not cellCurrent Is Nothing
        mnuTable_Select_Column.Enabled = Not colCurrent Is Nothing

    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click
        Email_Text.Tables.GetItem.Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem.Rows.GetItem.[Select]()
    End Sub

    Private Sub mnuTable_Select_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem.Columns.GetItem.Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem.Cells.GetItem.Select()
    End Sub

    ''' <summary>
    ''' Flips gridline display for every table in the control at once, not just the current one.
    ''' </summary>
    Private Sub mnuTable_GridLines_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines

    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click

        ' Opens the control's built-in table formatting dialog for the table at the caret.
        Email_Text.TableFormatDialog()

    End Sub

    ''' <summary>
    ''' Only index 0 allows the Custom Letter and Personal Details attachments. If either is
    ''' checked, choosing another index forces the combo back to 0. That assignment raises this
    ''' event again with index 0, so send_method_change runs for index 0 both in the nested call and
    ''' when this call resumes.
    ''' </summary>
    Private Sub Send_Method_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Send_Method.SelectedIndexChanged

        If Send_Method.SelectedIndex > 0 Then
            If custom_Letter.Checked = True Or Personal_details.Checked = True Then
                MsgBox("Unable to change the 'Create Method' while you have either 'Custom Letter' or 'Personal Details' report as an attachment to this email." & Carriage_R_D & "Both 'Custom Letter' & 'Personal Details' report are designed to only go out when an email is created for each person or family", MsgBoxStyle.Information, Pc)
                Send_Method.SelectedIndex = 0
            End If
        End If

        send_method_change()
    End Sub

    ''' <summary>
    ''' Index 0 enables the [Surname] button, and the [Given] button only when family_group is 0.
    ''' Indexes 1 and 2 disable both buttons and warn if the text already holds those fields. Any
    ''' other index, such as -1, changes nothing.
    ''' </summary>
    Private Sub send_method_change()

        Select Case Send_Method.SelectedIndex

            Case 0
                If family_group = 0 Then
                    ToolStripButton_Given.Enabled = True
                End If
                ToolStripButton_Surname.Enabled = True
            Case 1
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
                test_text()
            Case 2
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
                test_text()
        End Select
    End Sub

    ''' <summary>
    ''' test uses -1 as a found flag. InStr returns a 1-based position or 0, so "Dear [Given],"
    ''' gives 6 and trips the warning, while text with neither field leaves test at 0.
    ''' </summary>
    Private Sub test_text()

        Dim test As Integer = 0

        If InStr(Email_Text.Text, "[Given]") > 0 Then test = -1
        If InStr(Email_Text.Text, "[Surname]") > 0 Then test = -1

        If test = -1 Then
            MsgBox("You have now chosen a mode in which individual emails will not go out to everybody, this means the replacement fields [Given] & [Surname] which are currently in your email will not be replaced with peoples names." & Carriage_R_D & "For these replacement fields to work you must choose the 'Create Individual Emails' option.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicks on the header (RowIndex -1) or on column 0 are ignored. In Email_Mode 3,
    ''' editing is refused with a message; in other modes, the edit button handler runs with Dummy
    ''' as its event arguments.
    ''' </summary>
    Private Sub Email_List_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Email_List.CellDoubleClick

        If Email_Mode <> 3 Then

            If e.RowIndex > -1 AndAlso e.ColumnIndex > 0 Then
                If Email_List.CurrentRow.Index > -1 Then
                    btn_edit_Click(sender, Dummy)
                End If
            End If
        Else
            If e.RowIndex > -1 AndAlso e.ColumnIndex > 0 Then
                MsgBox("An edit function is not available currently because you already have all the email addresses loaded from the family file", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub

    Private Sub bnt_Attachment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnt_Attachment.Click

        Try
            ' The Using block disposes the dialog on every exit path, including the early Exit Sub
            ' statements inside it.
            Using OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog()

            ' Starts browsing in the last attachment folder when one is remembered. Any exception
            ' while choosing falls back to local_Data_Saving_Folder.
            Try
                'When choosing attachments, start in the last attachment folder if there is one
                If Len(Email_Attachment_Path) > 0 Then
                    OpenFileDialog1.InitialDirectory = Email_Attachment_Path
                Else
                    OpenFileDialog1.InitialDirectory = local_Data_Saving_Folder
                End If
            Catch ex As Exception
                OpenFileDialog1.InitialDirectory = local_Data_Saving_Folder
            End Try
            OpenFileDialog1.Title = "Select File to add as attachment"

            ' Cancel leaves the list untouched.
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

            If OpenFileDialog1.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The chosen folder is kept in Email_Attachment_Path and rewritten as the only line of
            ' Email_Attachment.dat, so the next browse starts there. Failures here are swallowed,
            ' so the attachment is still added.
            Dim Temp_Var As String = OpenFileDialog1.FileName
            Try
                Email_Attachment_Path = IO.Path.GetDirectoryName(Temp_Var)

                If File.Exists(local_setting_path & "Email_Attachment.dat") Then
                    File.Delete(local_setting_path & "Email_Attachment.dat")
                End If

                Dim wfile5 As StreamWriter = New StreamWriter(local_setting_path & "Email_Attachment.dat")

                wfile5.WriteLine(Email_Attachment_Path)
                wfile5.Close()
                wfile5.Dispose()
            Catch ex As Exception

            End Try

            ' Duplicates are refused by comparing each listed item with the full selected path.
            ' Because of this, every entry in the list is unique.
            For count1 As Integer = 0 To Attachment_list.Items.Count - 1
                If Attachment_list.Items(count1) = Temp_Var Then
                    MsgBox("Unable to add this attachment as the attachment has already been added", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next

            Attachment_list.Items.Add(Temp_Var)


            ' At least one item now exists, so Remove becomes usable.
            btn_Remove.Enabled = True
            End Using

        Catch ex As Exception
            ' Any failure in the whole routine goes to err with a context label and an empty
            ' Details string.
            Dim Details As String = ""
            err("Add Email Attachment", ex, Details, 0)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' A selection is required first. Removing by SelectedItem takes out the selected entry, since
    ''' the add handler never lets the same path in twice.
    ''' </summary>
    Private Sub btn_Remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Remove.Click

        If Attachment_list.SelectedIndex = -1 Then
            MsgBox("Please select which attachment you would like to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Attachment_list.Items.Remove(Attachment_list.SelectedItem)

        ' Remove is disabled again once the list is empty, matching how the add handler enables
        ' it.
        If Attachment_list.Items.Count = 0 Then
            btn_Remove.Enabled = False
        End If
    End Sub


    Private Sub ToolStripButton_test_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_test.Click
        Dim custom_letter_word As String = ""
        Dim Personal_details_word As String = ""

        ' The test needs both a body and a subject, so an empty value in either stops before any
        ' dialog opens.
        If Len(Email_Text.Text) = 0 Or Len(Subject.Text) = 0 Then
            MsgBox("Please enter in a message and subject to send first by choosing the 'Compose Email' option", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If custom_Letter.Checked = True Then
            custom_letter_word = "Custom Letter"
        End If

        If Personal_details.Checked = True Then
            Personal_details_word = "Personal Details"
        End If

        ' The two words serve only as flags here. Both set gives one combined notice; otherwise
        ' each set option gets its own notice. The send still goes ahead without those
        ' attachments.
        If Len(custom_letter_word) > 0 And Len(Personal_details_word) > 0 Then
            MsgBox("Custom Letter and Personal Details have been chosen to be attached to the email. Because both of these require people from the data base these attachments will not go out with this test email.", MsgBoxStyle.Information, Pc)
        Else
            If Len(custom_letter_word) > 0 Then
                MsgBox("Custom Letter has been chosen to be attached to the email. Because Custom Letter Details' require people from the data base this attachment will not go out with this test email.", MsgBoxStyle.Information, Pc)
            End If

            If Len(Personal_details_word) > 0 Then
                MsgBox("Personal Details has been chosen to be attached to the email. Because 'Personal Details' require people from the data base this attachment will not go out with this test email.", MsgBoxStyle.Information, Pc)
            End If

        End If

        ' PassA is set before the dialog opens and read again after it closes, so whatever value
        ' the dialog leaves there becomes the recipient.
        PassA = Email_Address
        Email_Test.ShowDialog()

        If pass1 = True Then

            ' Email_List2 is cleared and refilled with two identical rows carrying PassA, and
            ' Test_Email_Sms_Active is set before Create_Emails(1) is called.
            Email_List2.Rows.Clear()

            Email_List2.Rows.Add(True, "", "", "Pastoral Care Test Email", PassA, 1, 0, 0, "", "Pastoral Care Test Email")
            Email_List2.Rows.Add(True, "", "", "Pastoral Care Test Email", PassA, 1, 0, 0, "", "Pastoral Care Test Email")

            Test_Email_Sms_Active = True
            Create_Emails(1)



        End If

    End Sub

    Private Sub ToolStripButton2_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_History.Click
        Email_History.ShowDialog()


    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Polls until Queue_Active.Dat is gone, then checks for queue files once and turns itself off.
    ''' The check runs again only if something re-enables the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If File.Exists(Email_Data_Path & "Queue_Active.Dat") = False Then
            Check_for_Queue_files()
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub


    ''' <summary>
    ''' Uses a MailBee Smtp object only to build and serialize the message; nothing is sent. Errors
    ''' at any step go to err and the routine ends.
    ''' </summary>
    Private Sub Save_Email()

        Try

            Cloud_Module.Cloud_Email_Template_Change_Update() '08/03/2018

            Dim Email_Save As New MailBee.SmtpMail.Smtp()

            ' Left1 is passed the length minus one, so the folder given as RelatedFilesFolder is
            ' one character shorter than Email_Current_Edit_Path. MailBee resolves related files
            ' against that folder.
            Dim Joe As String = CommonFunction.Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)

            Email_Save.Message.Builder.RelatedFilesFolder = Joe
            Dim sEmployee_Html As String = ""

            ' The control's content is exported as HTML into a string, which Korean_Conversion
            ' receives before it becomes the message body.
            Email_Text.Save(sEmployee_Html, TXTextControl.StringStreamType.HTMLFormat)
            CommonSub.Korean_Conversion(sEmployee_Html)

            Email_Save.Message.Subject = Trim(Subject.Text)
            Email_Save.BodyHtmlText = sEmployee_Html

            ' -----MailBee Setting------
            Email_Save.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.ImportFromUris)


            ' Any existing file with this name is deleted first so SaveMessage writes a fresh
            ' copy. saved_name then takes PassA, so later saves skip the name prompt.
            If IO.File.Exists(Email_Path & PassA & ".Erc") Then
                Kill(Email_Path & PassA & ".Erc")
            End If
            Email_Save.Message.SaveMessage(Email_Path & PassA & ".Erc")
            saved_name = PassA

            ' The local save is already finished here. The cloud branches only add a notice or an
            ' optional upload, and a failed upload leaves the local file in place.
            If Cloud_Active = True Then
                If Cloud_Emails_Active = False Then
                    MsgBox("Unable to add this Email Template to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Email & Signature Templates enabled within its setup area." & Carriage_R_D & "To enable Email Templates over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D & "This Email Template will now be saved locally on this workstation.", MsgBoxStyle.Information, Pc)
                Else
                    If MsgBox("Currently you are in Cloud mode and this Email Template has been saved locally" & Carriage_R_D & "Would you like this Email Template also updated at the church office?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                        Try
                            ' A stale copy in the guest edit folder is removed before the new file
                            ' is zipped for upload. Any failure shows the upload folder path in a
                            ' message instead of raising.
                            If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc") Then
                                File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc")
                            End If

                            '20/12/2017
                            Cloud_Zip.Zip_Up_file_Custom(Email_Path & PassA & ".Erc", PassA & ".Erc")
                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", MsgBoxStyle.Information, Pc)
                        End Try
                    End If
                End If
            End If

60:

        Catch ex As Exception
            Dim Details As String = ""
            err("Save Email", ex, Details, 0)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' The load runs only when pass1 is not True after the dialog; PassA then names the .Erc file
    ''' under Email_Path.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_retrieve.Click

        Try


            Email_Retrieve.ShowDialog()
            If pass1 <> True Then
                Dim Pass1A As String = Email_Path & PassA & ".Erc"
                Dim Pass2A As String = ""

                Dim Pass3A As String = Email_Current_Edit_Path

                Load_In_Email(Email_Text, Pass1A, Pass2A, Pass3A, 0)

                ' Pass2A starts empty and is read back after Load_In_Email, so the subject shown
                ' is whatever that call leaves in it.
                Subject.Text = Pass2A

                ToolStripButton1_save.Enabled = True

                ' Remembering the name lets a later save overwrite this template without asking
                ' for a name.
                saved_name = PassA


                ' Highlighting is reapplied after loading, following the current Checked state of
                ' the view option.
                Email_Module.HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)


            End If

        Catch ex As Exception
            Dim Details As String = ""
            err("Load Email", ex, Details, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        ' Format_Filter_Load_Icon is set before the dialog opens. Afterwards the icon shows "none"
        ' only when all three filter flags are 0.
        Format_Filter_Load_Icon = True
        Format_Filters.ShowDialog()

        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' Format_Load_Now is a one-shot flag. It is cleared before the load handler runs, so a
        ' repeat needs the dialog to set it again.
        If Format_Load_Now = True Then
            Format_Load_Now = False
            ToolStripButton_Load_Click(sender, Dummy)

        End If

    End Sub
    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub Speller_Switch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Email_Text, Speller_Switch, 1)

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Opens the options dialog of the spell checker held on Startup_Background.
        Startup_Background.TxSpellChecker1.OptionsDialog()

    End Sub

    Private Sub Email_Text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Email_Text_CursorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Text.CursorChanged

    End Sub

    ''' <summary>
    ''' Clicking a link opens the hyperlink dialog on the control instead of following the link.
    ''' </summary>
    Private Sub Email_Text_HypertextLinkClicked(ByVal sender As System.Object, ByVal e As TXTextControl.HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked


        Dim dlgHyp As New Email_Hyperlinks
        dlgHyp.tx = Email_Text

        dlgHyp.ShowDialog()

    End Sub

    Private Sub ToolStripDropDown_HyperLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDown_HyperLink.Click

    End Sub

    Private Sub ToolStripDropDown_HyperLink_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDown_HyperLink.DropDownOpening

        ' Edit is enabled when the caret is on either a hypertext link or a document link, and
        ' Create only when it is on neither, so exactly one of the two is enabled. And evaluates
        ' both GetItem calls each time.
        Edit_hyperlink.Enabled = Not (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)
        Create_Hyperlink.Enabled = Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing

    End Sub
    Private Sub Edit_hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_hyperlink.Click
        Dim dlgHyp As New Email_Hyperlinks
        dlgHyp.tx = Email_Text

        dlgHyp.ShowDialog()

    End Sub

    Private Sub ViewHyperlinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_HyperLinks.Click
        ' The toggle is driven by the menu text: text containing "ON" switches highlighting on and
        ' relabels the item to offer "OFF", and the other branch does the reverse. Hyper_link_view
        ' follows the same state.
        If InStr(View_HyperLinks.Text, "ON") > 0 Then

            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"

            Hyper_link_view = True
            Call HighlightHyperlinks(Email_Text, True)

        Else
            Hyper_link_view = False
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"

            Call HighlightHyperlinks(Email_Text, False)

        End If
    End Sub

    Private Sub Create_Hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Hyperlink.Click
        Dim dlgHyp As New Email_Hyperlinks
        dlgHyp.tx = Email_Text

        dlgHyp.ShowDialog()

        ' Rehighlights after the dialog so a newly created link shows at once, using the item's
        ' Checked state.
        Call HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)


    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()

        ' Spelling is re-run after the user dictionary changes, so words just added or removed are
        ' marked again.
        Redo_spelling_check(Email_Text)

    End Sub

    Private Sub ToolStripDropDownButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton2.Click

    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    ''' <summary>
    ''' Each time an image is created, every image in the control that is not inline is converted.
    ''' It is embedded as data, made resizable, given export filter index 2 and set inline as a
    ''' character. Images already inline are left alone, and exceptions are swallowed so a failure
    ''' does not interrupt the insert.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated
        '20/10/2018

        Try
            For Each image As TXTextControl.Image In Email_Text.Images

                '20/10/2018
                If image.InsertionMode.ToString <> "AsCharacter" Then
                    image.SaveMode = TXTextControl.ImageSaveMode.SaveAsData
                    image.Sizeable = True
                    image.ExportFilterIndex = 2
                    image.InsertionMode = TXTextControl.ImageInsertionMode.AsCharacter

                End If


            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Email_Text_ImageMoved(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageMoved
        ' Repaints the control after an image moves.
        Email_Text.Refresh()
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 11)

    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Toolbox_Close(0)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The help entries differ only in the number passed along with the form's Tag.
        ToolBox_Help(Tag, 1)

    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Tag, 2)

    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Tag, 3)

    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Tag, 4)

    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Tag, 5)

    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(10)


    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' Closing through Me.Close raises the form's normal closing events.
        Me.Close()

    End Sub


    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()

    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()


    End Sub

    ''' <summary>
    ''' A custom letter is allowed only in mode 0. Unchecking it inside this handler raises
    ''' CheckedChanged again with False, which disables Email_Letter on that nested pass.
    ''' </summary>
    Private Sub custom_Letter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles custom_Letter.CheckedChanged

        If custom_Letter.Checked = True Then

            If Send_Method.SelectedIndex > 0 Then
                MsgBox("A letter can only be attached when the 'Create Method' is set to individual email mode.", MsgBoxStyle.Information, Pc)
                custom_Letter.Checked = False
            Else
                Email_Letter.Enabled = True
            End If
        Else
            Email_Letter.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Follows the same rule as the custom letter option, with btn_details_edit in place of
    ''' Email_Letter.
    ''' </summary>
    Private Sub Personal_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Personal_details.CheckedChanged
        If Personal_details.Checked = True Then

            If Send_Method.SelectedIndex > 0 Then
                MsgBox("A personal details report can only be attached when the 'Create Method' is set to individual email mode.", MsgBoxStyle.Information, Pc)
                Personal_details.Checked = False
            Else
                btn_details_edit.Enabled = True
            End If
        Else
            btn_details_edit.Enabled = False
        End If

    End Sub

    Private Sub btn_details_edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_details_edit.Click

        ' pass12 holds 78 only while the report dialog is open and is reset to 0 as soon as it
        ' closes.
        pass12 = 78
        Pre_Flight_Manual_Report.ShowDialog()
        pass12 = 0

    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Getting_Started_Menu.Click
        '25/03/2019
        ToolBox_Help(Tag, 6)

    End Sub


    ''' <summary>
    ''' Test is an Integer, so assigning True stores -1. Any saved name skips the prompt and
    ''' overwrites that template.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Save_Record.Click

        Dim Test As Integer
        ' pass1 is cleared first so a True left by an earlier dialog cannot skip this save.
        pass1 = 0
        Test = 0

        If Len(saved_name) > 0 Then Test = True

        If Test = 0 Then
checkthis64:
            ' A True pass1 after the dialog jumps to the end without saving. If the name already
            ' exists, Yes reopens the dialog and No falls through to overwrite. For example,
            ' entering an existing name and answering No makes Save_Email delete and rewrite that
            ' .Erc file.
            Email_Save.ShowDialog()
            If pass1 = True Then
                GoTo checkthis969
            End If
            If File.Exists(Email_Path & PassA & ".Erc") = True Then
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then GoTo checkthis64
            End If
        Else
            PassA = saved_name
        End If


        Save_Email()

checkthis969:
    End Sub

End Class
