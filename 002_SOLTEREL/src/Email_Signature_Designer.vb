' Lets the user compose an email signature in the Email_Text rich-text control, with table, image,
' hyperlink, colour, spelling and clipboard commands, and stores it as a MIME message file named
' PassA & ".Eso" under Email_Signature_Path. The form-level change flag ties the handlers
' together: text, key and image events set it to -1, and a completed save, load or new document
' sets it back to 0. Closing, retrieving and starting a new document each first ask Yes/No/Cancel,
' run Tool_Save_Record through PerformClick on Yes, and then reread change to learn whether the
' save really happened. The name and file dialogs hand their results back through the shared pass1
' and PassA values, and a save can also copy the file towards the cloud folder when cloud mode is
' on.
Imports TXTextControl
Imports System.Runtime

Public Class Email_Signature_Designer

    ''' <summary>
    ''' Name of the signature last saved or loaded; while it is empty or Nothing, Len returns 0 and
    ''' Save prompts for a name, otherwise Save reuses it silently.
    ''' </summary>
    Dim saved_name As String
    ''' <summary>
    ''' change is -1 while there are unsaved edits and 0 when clean; loaded guards the one-time
    ''' reset in the Shown handler; dont_show_message is set to -1 by the close button so
    ''' FormClosing does not ask a second time.
    ''' </summary>
    Dim change, loaded, dont_show_message As Integer
    ''' <summary>
    ''' Caption captured at load so the saved name can be appended as "caption (name)" without
    ''' piling up earlier names.
    ''' </summary>
    Dim Original_caption As String

    ''' <summary>
    ''' Runs for every close route, including ExitToolStripMenuItem and the window's own close box;
    ''' only the close button skips the prompt by setting dont_show_message first.
    ''' </summary>
    Private Sub Email_Sign_Off_Designer_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If change = -1 And dont_show_message = 0 Then
            ' AbortRetryIgnore (2) plus OkCancel (1) adds up to style 3, which is the
            ' Yes/No/Cancel box, so the results tested below are vbCancel, vbYes and, implicitly,
            ' vbNo.
            Dim MsgResult As Integer = MsgBox("The current Signature document has been changed without saving" & Carriage_R_D & "Do you wish to save this document now?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, PC)
            If MsgResult = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
            ' After the save click, change is still -1 if the user cancelled the name dialog or
            ' Save_Signature failed before resetting it, so the close is cancelled rather than
            ' losing the document.
            If MsgResult = vbYes Then
                Tool_Save_Record.PerformClick()
                If change = -1 Then
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' DO NOTHING
            End If
        End If
        ' Reached on No, on a completed save, or when nothing was changed; a cancelled close exits
        ' earlier and never gets here.
        Return_To_Main_Menu(Me)
    End Sub

    Private Sub Email_Sign_Off_Designer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Email_Sign_Off_Designer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Hyperlink highlighting starts in the on state, matching the caption toggle handled
            ' in ViewHyperlinksToolStripMenuItem_Click.
            Hyper_link_view = -1
            ' Empties the working folder that Save_Signature later uses as the related-files
            ' folder and that the retrieve handler passes to Load_In_Email, so files left from an
            ' earlier session are not picked up.
            RemoveFiles(Email_Current_Edit_Path, "*.*")
            ' The last argument is -1 here and 1 in Speller_Switch_Click; both pass the same
            ' editor and switch item.
            Spelling_Setup(Email_Text, Speller_Switch, -1)
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            ' The MailBee licence key must be set before Save_Signature creates its Smtp object.
            MailBee.Global.LicenseKey = Mailbee_license
            Original_caption = Me.Text
            LoadHelp(Me)
        Catch ex As Exception
            err("Email Signature Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Table menu items just before the menu opens; the click handlers further down call
    ''' GetItem() without a Nothing check and depend on this enabling.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable.DropDownOpening
        ' Nothing here means the caret is not inside a table, and then every table-specific item
        ' is disabled.
        Dim t As Table = Email_Text.Tables.GetItem()
        mnuTable_Properties.Enabled = (t IsNot Nothing)
        If t IsNot Nothing Then
            mnuTable_Delete.Enabled = True
            mnuTable_Split.Enabled = t.CanSplit
            mnuTable_Select.Enabled = True
        Else
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Insert-table depends only on whether a table may be added at the caret; the row and column
    ''' items also need an existing table at the caret.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert.DropDownOpening
        Dim t As Table = Nothing

        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd
        t = Email_Text.Tables.GetItem()
        If t Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            ' Left and right column inserts share one CanAdd test, as do the two row inserts.
            mnuTable_Insert_ColumnToTheLeft.Enabled = t.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = t.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = t.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = t.Rows.CanAdd
        End If

    End Sub

    Private Sub mnuTable_Insert_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert_Table.Click
        Dim frmInsTable As New frmInsertTable

        ' The insert dialog works directly on Email_Text through its tx field, so the table
        ' appears in this document when the dialog inserts it.
        frmInsTable.tx = Email_Text
        frmInsTable.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only while the insert popup has enabled this item, which requires a table at the caret.
    ''' </summary>
    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert_ColumnToTheLeft.Click
        Email_Text.Tables.GetItem().Columns.Add(TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert_ColumnToTheRight.Click
        Email_Text.Tables.GetItem().Columns.Add(TableAddPosition.After)
    End Sub

    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert_RowAbove.Click
        ' The second argument adds exactly one row, placed before (above) the current row; the
        ' RowBelow handler uses After.
        Email_Text.Tables.GetItem().Rows.Add(TableAddPosition.Before, 1)
    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Insert_RowBelow.Click
        Email_Text.Tables.GetItem().Rows.Add(TableAddPosition.After, 1)
    End Sub

    ''' <summary>
    ''' Decides the Delete submenu from the current table's CanRemove flags; with no table the four
    ''' main delete items are turned off.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete.DropDownOpening
        Dim t As Table = Nothing

        t = Email_Text.Tables.GetItem()
        If t Is Nothing Then
            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False
        Else
            mnuTable_Delete_Table.Enabled = t.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = t.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = t.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = t.Cells.CanRemove
            mnuTable_Delete_Cells_entireColumn.Enabled = t.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = t.Rows.CanRemove
        End If

    End Sub

    Private Sub mnuTable_Delete_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Table.Click
        ' Removes the table at the caret through the Tables collection rather than through
        ' GetItem().
        Email_Text.Tables.Remove()
    End Sub

    Private Sub mnuTable_Delete_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Column.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Rows.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Cells_shiftLeft.Click
        ' Deletes the selected cells, letting the remaining cells shift left as the item name
        ' shows.
        Email_Text.Tables.GetItem().Cells.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Cells_entireRow.Click
        ' Same Rows.Remove call as mnuTable_Delete_Rows_Click; the two menu items reach one
        ' operation.
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Delete_Cells_entireColumn.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().MergeCells()
    End Sub

    Private Sub mnuTable_Split_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().SplitCells()
    End Sub

    Private Sub mnuTable_Split_Above_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Split_Above.Click
        Email_Text.Tables.GetItem().Split(TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Split_Below.Click
        Email_Text.Tables.GetItem().Split(TableAddPosition.After)
    End Sub

    ''' <summary>
    ''' Table, row, cell and column are each looked up on their own, and each Select item is enabled
    ''' only when its own lookup returns something.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Select.DropDownOpening
        Dim t As Table = Nothing
        Dim r As TableRow = Nothing
        Dim c As TableCell = Nothing
        Dim col As TableColumn = Nothing

        t = Email_Text.Tables.GetItem()
        ' Row, cell and column stay Nothing when there is no table, so all four Select items end
        ' up disabled together.
        If t IsNot Nothing Then
            r = t.Rows.GetItem()
            c = t.Cells.GetItem()
            col = t.Columns.GetItem()
        End If

        mnuTable_Select_Table.Enabled = (t IsNot Nothing)
        mnuTable_Select_Row.Enabled = (r IsNot Nothing)
        mnuTable_Select_Cell.Enabled = (c IsNot Nothing)
        mnuTable_Select_Column.Enabled = (col IsNot Nothing)
    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Select_Table.Click
        Email_Text.Tables.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    Private Sub mnuTable_GridLines_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flips the grid-line display shared by all tables in Email_Text.
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines
    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuTable_Properties.Click
        ' Opens the control's built-in table format dialog for the table at the caret; the popup
        ' enables this only when such a table exists.
        Email_Text.TableFormatDialog()
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        ' The second argument is 0 for the text colour item and 1 for the background item; the
        ' context menu handlers use the same pair, and focus goes back to the editor afterwards.
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The spelling options live on the TxSpellChecker1 component of Startup_Background, so the
        ' settings there are shared rather than owned by this form.
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        ' Runs after the dictionary dialog closes, so the check uses whatever was changed in that
        ' dialog.
        Redo_spelling_check(Email_Text)
    End Sub

    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        Dim objResponse As Object
        Dim intResults2 As Integer
        ' MsgBoxStyle.Question (32) plus YesNo (4); only Yes clears, and change is left as the
        ' text events set it, so the cleared document still counts as edited.
        objResponse = MsgBox("Please confirm that you wish to clear this Signature Document", MsgBoxStyle.Question + MsgBoxStyle.YesNo, PC)
        intResults2 = objResponse
        If intResults2 = vbYes Then
            Email_Text.Text = ""
            Email_Text.Focus()
        End If
    End Sub

    Private Sub Edit_hyperlink_Click(sender As Object, e As EventArgs) Handles Edit_hyperlink.Click
        ' The hyperlink dialog edits Email_Text through its tx field; the same dialog serves edit,
        ' create and clicked-link.
        Dim frmHyperlinks As New Email_Hyperlinks
        frmHyperlinks.tx = Email_Text
        frmHyperlinks.ShowDialog()
    End Sub

    Private Sub ViewHyperlinksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles View_HyperLinks.Click
        ' The menu caption doubles as the state: while it offers 'ON' the view is switched on and
        ' the caption changes to offer 'OFF', and the reverse on the next click, with
        ' Hyper_link_view kept in step.
        If InStr(View_HyperLinks.Text, "ON") > 0 Then
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Hyper_link_view = -1
            HighlightHyperlinks(Email_Text, True)
        Else
            Hyper_link_view = 0
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"
            HighlightHyperlinks(Email_Text, False)
        End If
    End Sub

    Private Sub Create_Hyperlink_Click(sender As Object, e As EventArgs) Handles Create_Hyperlink.Click
        Dim frmHyperlinks As New Email_Hyperlinks
        frmHyperlinks.tx = Email_Text
        frmHyperlinks.ShowDialog()
        ' After a link is created, highlighting is applied again according to
        ' View_HyperLinks.Checked so the new link follows the current view.
        HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
    End Sub

    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click
        Email_Image.ShowDialog()
        ' Email_Image reports through pass1 and PassA; pass1 = 0 ends here with nothing inserted,
        ' otherwise PassA holds the image file name.
        If pass1 = 0 Then
            Exit Sub
        End If
        Dim Image1 As New TXTextControl.Image
        Image1.FileName = PassA
        ' The image is added left-aligned in DisplaceText mode; the ImageCreated handler then
        ' converts it to paragraph mode.
        Email_Text.Images.Add(Image1, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.DisplaceText)
    End Sub

    Private Sub Email_Text_Changed(sender As Object, e As EventArgs) Handles Email_Text.Changed
        ' Pairs with Email_Text_KeyPress, which calls TX_Get_Pargraph_Change_Values when Enter is
        ' pressed; the restore runs here once the control reports the change.
        If TX_Text_Control_Paragraph_Change = -1 Then
            TX_Restore_Pargraph_Change_Values(Email_Text)
        End If
        ' Save and New are enabled only while the document has text, and are touched only when
        ' their state actually has to flip; the TextChanged handler repeats this test.
        If Len(Email_Text.Text) > 0 Then
            If ToolStripButton1_save.Enabled = False Then
                ToolStripButton1_save.Enabled = True
                ToolStripButton1_new.Enabled = True
            End If
        Else
            If ToolStripButton1_save.Enabled = True Then
                ToolStripButton1_save.Enabled = False
                ToolStripButton1_new.Enabled = False
            End If
        End If
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Email_Text_HypertextLinkClicked(sender As Object, e As TXTextControl.HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked
        Dim frmHyperlinks As New Email_Hyperlinks
        frmHyperlinks.tx = Email_Text
        frmHyperlinks.ShowDialog()
    End Sub

    Private Sub Email_Text_ImageCreated(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            ' Any new image marks the document as unsaved, even if the loop below throws.
            change = -1
            For Each img As TXTextControl.Image In Email_Text.Images
                ' The enum name is compared as text; every image not inserted as a character is
                ' given whole-image saving, made resizable, set to export filter 2 and forced into
                ' paragraph mode, and the pass covers all images in the document each time one is
                ' created.
                If img.InsertionMode.ToString <> "AsCharacter" Then
                    img.SaveMode = ImageSaveMode.EntireImage
                    img.Sizeable = True
                    img.ExportFilterIndex = 2
                    ' Errors raised while adjusting images are swallowed, so a failure leaves the
                    ' remaining images unchanged without any message.
                    img.InsertionMode = TXTextControl.ImageInsertionMode.AsParagraph
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Email_Text_ImageDeleted(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageDeleted
        change = -1
    End Sub

    Private Sub Email_Text_ImageMoved(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageMoved
        ' The editor is redrawn after a move before the document is marked as changed.
        Email_Text.Refresh()
        change = -1
    End Sub

    Private Sub Email_Text_ImageSized(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageSized
        change = -1
    End Sub

    Private Sub Email_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Text.KeyPress
        ' Character 13 is the carriage return that Enter produces, so the paragraph values are
        ' captured only when a new paragraph is being started; every key press marks the document
        ' changed.
        If Asc(e.KeyChar) = 13 Then
            TX_Get_Pargraph_Change_Values(Email_Text)
        End If
        change = -1
    End Sub

    Private Sub Email_Text_TextChanged(sender As Object, e As EventArgs) Handles Email_Text.TextChanged
        ' Unlike the Changed handler, this one also flags unsaved edits, so any text change counts
        ' for the save prompts.
        change = -1
        If Len(Email_Text.Text) > 0 Then
            If ToolStripButton1_save.Enabled = False Then
                ToolStripButton1_save.Enabled = True
                ToolStripButton1_new.Enabled = True
            End If
        Else
            If ToolStripButton1_save.Enabled = True Then
                ToolStripButton1_save.Enabled = False
                ToolStripButton1_new.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Other handlers call this through PerformClick and then inspect change: it stays -1 when the
    ''' name dialog is cancelled.
    ''' </summary>
    Private Sub Tool_Save_Record_Click_1(sender As Object, e As EventArgs) Handles Tool_Save_Record.Click
        Dim answer As Integer
        pass1 = 0
        answer = 0
        ' A document that already has a name is saved again under it with no dialog.
        If Len(saved_name) > 0 Then
            answer = -1
        End If
        If answer = 0 Then
            Do
                ' pass1 is set before Email_Save opens, and the dialog sets it to -1 on cancel;
                ' the entered name comes back in PassA.
                pass1 = 790
                Email_Save.ShowDialog()
                If pass1 = -1 Then Exit Sub
                ' If the name is taken, Yes reopens the dialog for another name and No leaves the
                ' loop and overwrites; for example, entering an existing name and answering No
                ' replaces that .Eso file.
                If (System.IO.File.Exists(Email_Signature_Path & PassA & ".Eso")) Then
                    If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, PC) = vbNo Then
                        Exit Do
                    End If

                Else
                    Exit Do
                End If
            Loop
        Else
            ' PassA is loaded with the remembered name because Save_Signature always builds its
            ' path from PassA.
            PassA = saved_name
        End If
        Save_Signature()
    End Sub

    ''' <summary>
    ''' Same naming loop as Tool_Save_Record but always run, so the document can be saved under a
    ''' new name; saved_name then follows the new name.
    ''' </summary>
    Private Sub Tool_Save_As_Click_1(sender As Object, e As EventArgs) Handles Tool_Save_As.Click
        Do
            pass1 = 790
            Email_Save.ShowDialog()
            If pass1 = -1 Then Exit Sub
            If (System.IO.File.Exists(Email_Signature_Path & PassA & ".Eso")) Then
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, PC) = vbNo Then
                    Exit Do
                End If

            Else
                Exit Do
            End If
        Loop
        Save_Signature()

    End Sub

    ''' <summary>
    ''' Builds the HTML body, lets MailBee pull in the referenced images and writes the whole
    ''' message to the .Eso file, then updates the name, caption and change flag and optionally
    ''' starts the cloud copy.
    ''' </summary>
    Private Sub Save_Signature()
        Try
            ' Called before anything is written, so it runs even if the save later fails.
            Cloud_Email_Template_Change_Update()
            Dim smtp1 As New MailBee.SmtpMail.Smtp
            ' Left1 is given the length minus one, dropping the last character of
            ' Email_Current_Edit_Path (a path ending in a separator loses that separator) before
            ' MailBee uses it as the folder for related files.
            Dim path1 = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            smtp1.Message.Builder.RelatedFilesFolder = path1

            Dim BodyHTML As String = ""
            ' The document is exported as HTML into a string, passed through Korean_Conversion and
            ' used as the message body.
            Email_Text.Save(BodyHTML, StringStreamType.HTMLFormat)
            Korean_Conversion(BodyHTML)
            smtp1.BodyHtmlText = BodyHTML
            ' ImportFromUris embeds the files the HTML refers to, such as inserted images, so the
            ' saved message carries them.
            smtp1.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.ImportFromUris)
            ' Any earlier file of the same name is deleted before writing; this is how the
            ' overwrite chosen in the naming loop takes effect.
            If (System.IO.File.Exists(Email_Signature_Path & PassA & ".Eso")) Then Kill(Email_Signature_Path & PassA & ".Eso")
            smtp1.Message.SaveMessage(Email_Signature_Path & PassA & ".Eso")
            ' Name and caption are updated only after the file write succeeds; an exception jumps
            ' to the catch and leaves change at -1, which keeps a pending close or load from going
            ' ahead.
            saved_name = PassA
            Me.Text = Original_caption & " (" & saved_name & ")"
            ' The Cloud_Change.dat marker is written only when absent, so its time stays that of
            ' the first save since it was last removed.
            If Not System.IO.File.Exists(Email_Signature_Path & "Cloud_Change.dat") Then
                Dim objWriter3 As New System.IO.StreamWriter(Email_Signature_Path & "Cloud_Change.dat")
                objWriter3.WriteLine(Now)
                objWriter3.Close()
                objWriter3.Dispose()
            End If
            change = 0

            ' Cloud work happens only after the local save is complete; if templates are not
            ' enabled on the cloud side the user is told the copy stays local.
            If Cloud_Active = -1 Then
                If Cloud_Emails_Active = 0 Then
                    MsgBox("Unable to add this Email Signature Template to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Email && Signature Templates enabled within its setup area." & Carriage_R_D & "To enable Email Signature Templates over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D & "This Signature template will now be saved locally on this workstation.", MsgBoxStyle.Information, PC)
                Else

                    If MsgBox("Currently you are in Cloud mode and this Email Signature Template has been saved locally" & Carriage_R_D & "Would you like this Email Signature Template also updated at the church office?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, PC) = vbYes Then
                        Try
                            ' Any older copy in the guest edit folder is deleted before the file
                            ' is zipped up; a failure in either step shows the Dropbox message
                            ' instead of the general error.
                            If System.IO.File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".Eso") Then System.IO.File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".Eso")
                            Zip_Up_file_Custom(Email_Signature_Path & PassA & ".Eso", PassA & ".Eso")
                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", MsgBoxStyle.Information, PC)
                        End Try
                    Else
                    End If
                End If
            End If

        Catch ex As Exception
            err("Save Email Signature", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Asks to save unsaved edits before loading another signature: Cancel (2) aborts, Yes (6)
    ''' saves and aborts if change is still -1, and No discards.
    ''' </summary>
    Private Sub ToolStripButton2_retrieve_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_retrieve.Click
        Try
            If change = -1 Then
                Dim answer As Integer
                answer = MsgBox("The current Signature document has been changed without saving" & Carriage_R_D & "Do you wish to save this document now?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, PC)
                If answer = 2 Then
                    Exit Sub
                Else
                    If answer = 6 Then
                        Tool_Save_Record.PerformClick()
                        If change = -1 Then Exit Sub
                    End If
                End If
            End If

            ' Signature_Load returns pass1 = -1 on cancel and otherwise the chosen name in PassA.
            Signature_Load.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Dim path1 As String = Email_Signature_Path & PassA & ".Eso"
            Dim pathA As String = ""
            Dim pathB As String = Email_Current_Edit_Path
            ' The chosen .Eso file is read into Email_Text, with an empty pathA and the working
            ' edit folder as pathB.
            Load_In_Email(Email_Text, path1, pathA, pathB, 0)
            ToolStripButton1_save.Enabled = True
            ToolStripButton1_new.Enabled = True
            saved_name = PassA
            HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
            Me.Text = Original_caption & " (" & saved_name & ")"
            ' Reset after all loading steps, so the change events raised while filling the editor
            ' do not count as user edits.
            change = 0
        Catch ex As Exception
            err("Load Email", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Item states are worked out each time the menu opens; Cut uses CanCopy because both need a
    ''' selection.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        Context_Cut.Enabled = Email_Text.CanCopy
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo
        If Len(Email_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If
        ' Undo and Redo captions name the action they would undo or redo.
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
        ' Focus is given to the editor before pasting so the paste goes into Email_Text.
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
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(24)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, -1)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim Toolbox_Open As Integer
        ' A freshly declared local, holding 0, is passed.
        Toolbox_Close(Toolbox_Open)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        ' Same Yes/No/Cancel check as the retrieve handler; after it, dont_show_message is set so
        ' FormClosing does not repeat the prompt.
        If change = -1 Then
            Dim answer As Integer
            answer = MsgBox("The current Signature document has been changed without saving" & Carriage_R_D & "Do you wish to save this document now?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, PC)
            If answer = 2 Then
                Exit Sub
            Else
                If answer = 6 Then
                    Tool_Save_Record.PerformClick()
                    If change = -1 Then Exit Sub
                Else
                End If
            End If
        End If
        dont_show_message = -1
        Me.Close()
    End Sub

    Private Sub Email_Sign_Off_Designer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs only on the first Shown event and clears any change flag raised while the form was
        ' loading and drawing, so a fresh designer does not ask to save.
        If loaded = 0 Then
            loaded = -1
            change = 0
        End If

    End Sub

    Private Sub ToolStripButton1_save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_save.Click

    End Sub

    ''' <summary>
    ''' Same save check as the close button; after it the editor is emptied, Save and New are
    ''' disabled, and change is set to 0 so the blank document has nothing to save.
    ''' </summary>
    Private Sub ToolStripButton1_new_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_new.Click
        If change = -1 Then
            Dim answer As Integer
            answer = MsgBox("The current Signature document has been changed without saving" & Carriage_R_D & "Do you wish to save this document now?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, PC)
            If answer = 2 Then
                Exit Sub
            Else
                If answer = 6 Then
                    Tool_Save_Record.PerformClick()
                    If change = -1 Then Exit Sub
                Else
                End If
            End If
        End If
        ToolStripButton1_new.Enabled = False
        ToolStripButton1_save.Enabled = False
        Email_Text.Text = ""
        change = 0
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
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

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with 7.
        Tutor_Location(0) = 16
        Tutor_Location(1) = 4
        ToolBox_Help(Me.Tag, 7)
    End Sub

End Class
