' Lets the user open a queued email file, edit it in a TX Text Control editor, and write it back
' to the same file. Shown calls Load_In_Email, which parses the stored message with MailBee, puts
' the HTML body in the editor, copies attachments into the Email_Queue_Edit working folder, and
' fills the shared Email_Edit_Names recipient lists. Change handlers set Edit_Change, which
' FormClosing reads to offer a save; Load_In_Email and Shown clear it again after their own edits.
' save_email rebuilds a new MailBee message from the form, the working folder and the recipient
' lists, then overwrites the original file. It also sets Major_Edit_Change for code outside the
' form.
Imports System.ComponentModel
Imports System.IO

Public Class Email_Edit
    ''' <summary>
    ''' Brings back TopMost after the help button turned it off. That handler sets
    ''' Top_Most_Reactivate to True, which is -1 as an Integer, and this resets it to 0 so the
    ''' restore happens only once.
    ''' </summary>
    Private Sub Email_Edit_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Top_Most_Reactivate = -1 Then
            Me.TopMost = True
            Top_Most_Reactivate = 0
        End If
    End Sub
    ''' <summary>
    ''' Offers to save unsaved edits and cancels the close if save_email reports -1 through dfl. If
    ''' save_email throws, it logs the error and leaves dfl at 0, so the form still closes.
    ''' </summary>
    Private Sub Email_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim dfl As Integer


            ' Edit_Change is set by the text, subject, receipt and priority handlers and by
            ' attachment and recipient changes, and cleared after a load or a save.
            If Edit_Change = True Then
                If MsgBox("This email has been changed, would you like to save the changes before exiting?", vbQuestion + vbYesNo, Pc) = vbYes Then


                    Call save_email(dfl)
                    ' save_email sets dfl = True when the subject is blank; True stored in an
                    ' Integer is -1, so that case keeps the form open.
                    If dfl = -1 Then
                        e.Cancel = True
                        Exit Sub
                    End If

                End If
            End If
            ' status_change is made visible only when Edit_Mode = 2, so Reset_Email_Status can
            ' become True only for that mode. Load resets it to False each time.
            If status_change.Visible = True Then
                If status_change.Checked = True Then Reset_Email_Status = True
            End If

            ' Email_Edit_Names is a shared form instance whose lists hold the recipients, so it is
            ' hidden here rather than left open.
            Email_Edit_Names.Hide()
        Catch ex As Exception
            Call err("Email Edit Form Closing ", ex, "", 0)
        End Try
    End Sub
    Private Sub Email_Edit_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>
    ''' Sends key presses to the help system, using the form's Tag to pick the topic.
    ''' </summary>
    Private Sub Email_Edit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Email_Edit_Leave(sender As Object, e As EventArgs) Handles Me.Leave


    End Sub
    ''' <summary>
    ''' Sender text captured by Load_In_Email and written back unchanged as From by save_email.
    ''' </summary>
    Dim Address_From As String
    ''' <summary>
    ''' Integer used as a flag so that Spelling_Setup runs only on the first Load of this instance.
    ''' </summary>
    Dim loaded As Integer
    Dim email_shown As Integer
    ''' <summary>
    ''' Integer used as a Boolean "unsaved changes" flag; True is stored as -1.
    ''' </summary>
    Dim Edit_Change As Integer

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the designer sizes are built under the scale mode and then rescaled.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.

        Call Scale_Mode_Auto_Set(Me)     'The windows scale mode has to be set here
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)        'Resets the original Form and control sizes     

    End Sub
    ''' <summary>
    ''' Prepares the form before it is shown. The email itself is loaded later, in Shown.
    ''' </summary>
    Private Sub Email_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Hyper_link_view = True

            ' Empties the working folder so files from an earlier edit can't be taken as this
            ' email's attachments or images.
            Call RemoveFiles(Email_Queue_Edit, "*.*")

            If loaded = False Then
                Call Spelling_Setup(Email_Text, Spell_Image, Speller_Switch, True)
                loaded = True
            End If

            ' Load clears Major_Edit_Change and only a successful save_email sets it, so after the
            ' form closes it shows whether the file was rewritten.
            Major_Edit_Change = False

            Call LoadHelp(Me)

            ' The item order matters: index 0 is Low, 1 Normal and 2 High. Both the importance
            ' mapping in Load_In_Email and the one in save_email rely on it.
            Email_Priotity.Items.Add("Low")
            Email_Priotity.Items.Add("Normal")
            Email_Priotity.Items.Add("High")

            Reset_Email_Status = False
            ' Edit_Mode 2 shows the status reset checkbox and the error report button, and Shown
            ' then opens the error report on its own.
            If Edit_Mode = 2 Then
                status_change.Visible = True
                ToolStripButton2_error.Visible = True
            Else
                ToolStripButton2_error.Visible = False
            End If
        Catch ex As Exception
            Call err("Email Edit Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Email_Edit_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel


    End Sub
    Private Sub Email_Edit_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub
    ''' <summary>
    ''' Refreshes the editor so its content is redrawn at the new size.
    ''' </summary>
    Private Sub Email_Edit_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Email_Text.Refresh()
    End Sub
    ''' <summary>
    ''' Runs after the form is visible, so the window is already drawn while the message is parsed
    ''' and loaded.
    ''' </summary>
    Private Sub Email_Edit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' TopMost is set only when Auto_Start_Send is 0.
            If Auto_Start_Send = 0 Then Me.TopMost = True

            Email_Text.Focus()

            ' Lets pending paint and focus messages run before the slower message load starts.
            Application.DoEvents()

            ' The file being edited is Email_To_Edit_Path & Email_To_Edit. Its parts are unpacked
            ' into Email_Queue_Edit, which is the same folder save_email later reads attachments
            ' and related files from.
            Call Load_In_Email(Email_Text, Email_To_Edit_Path & Email_To_Edit, Email_Queue_Edit)

            ' turned_off_hyper_link is shared outside this form; once it is True, later opens skip
            ' this first highlighting pass. Recolouring links fires the editor's Changed event, so
            ' Edit_Change is cleared again right after.
            If turned_off_hyper_link = False Then
                turned_off_hyper_link = True
                Call Me.HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
                Edit_Change = False
            End If

            ' In error mode the report dialog opens at once. Dummy is passed as the event args
            ' because the handler does not read them.
            If Edit_Mode = 2 Then
                Application.DoEvents()
                Call ToolStripButton2_error_Click(sender, Dummy)
            End If

            Call CursorFree()
        Catch ex As Exception
            Call err("Email Edit Shown", ex, "", 0)
        End Try

    End Sub
    Private Sub ToolStripButton_save_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the form from the message file at load_pth, using pth as the working folder; pth must
    ''' end with a separator because file names are appended to it directly. The HTML body goes into
    ''' TX, attachments go into pth and Attachment_list, recipients go into Email_Edit_Names, and
    ''' subject, priority and read-receipt go into their controls. The message is read twice: once
    ''' as a MailMessage to extract the HTML body and related files, and once through an Smtp object
    ''' for everything else.
    ''' </summary>
    Public Sub Load_In_Email(ByVal TX As TXTextControl.TextControl, load_pth As String, ByVal pth As String)

        Try

            ' atch and internal_img are Integers used as Booleans, where True is -1.
            Attachment_list.Items.Clear()
            Dim atch As Integer
            Dim internal_img As Integer

            atch = False

            ' Clears the working folder before MailBee writes this message's related files into
            ' it.
            Call RemoveFiles(pth, "*.*")

            MailBee.Global.LicenseKey = Mailbee_license

            'Working folder for open/save operations
            Dim m_WorkingFolder As String = pth
            ' Fixed name of the HTML file written into the working folder and then loaded into the
            ' editor.
            Dim m_EmailFileName As String = "Retreive.html"


            ' We create an object of the MailMessage class:
            Dim retrieve As New MailBee.Mime.MailMessage

            ' First, we load the file and save all its related files to our working folder 
            retrieve.LoadMessage(load_pth)

            ' Set the working folder to store related files and other data
            retrieve.Parser.WorkingFolder = pth

            Dim htmlDoc As String
            ' Writes the embedded files into the working folder and returns HTML that refers to
            ' them there, so the editor can find the images when it loads the file.
            htmlDoc = retrieve.GetHtmlAndSaveRelatedFiles(m_WorkingFolder, CType(0, MailBee.Mime.VirtualMappingType), CType(2, MailBee.Mime.MessageFolderBehavior))
            ' The False argument overwrites any existing Retreive.html instead of appending to it.
            Dim sw As StreamWriter = New StreamWriter(m_WorkingFolder + m_EmailFileName, False)
            sw.Write(htmlDoc)
            sw.Close()

            ' Loads the HTML from disk instead of from the string, so relative image paths resolve
            ' against the working folder.
            TX.Load(m_WorkingFolder + "Retreive.html", TXTextControl.StreamType.HTMLFormat)


            ' A second copy of the message, loaded into an Smtp object, supplies the subject,
            ' addresses, importance, receipt and attachments.
            Dim smtp As New MailBee.SmtpMail.Smtp

            smtp.Message.LoadMessage(load_pth)

            ' Debug aid: when show_plain_text_part is set, the plain-text body is shown in a
            ' message box.
            If show_plain_text_part = True Then MsgBox(smtp.Message.BodyPlainText, vbInformation, "Plain Text View Mode")

            ' Writes the HTML and related files to Retreive.html again, replacing the file the
            ' editor was loaded from.
            smtp.Message.SaveHtmlAndRelatedFiles(m_WorkingFolder + "Retreive.html")


            ' Every attachment is saved into the working folder, but only those whose name does
            ' not contain INTERNAL_IMAGE_ are listed. For example, "Logo_internal_image_1.png"
            ' matches after UCase and is saved but not shown.
            For Each Attch As MailBee.Mime.Attachment In smtp.Message.Attachments
                internal_img = 0

                Dim attName As String = IO.Path.GetFileName(Attch.Filename)

                ' internal_img is reset to 0 at the top of each pass so one match doesn't carry
                ' over to the next attachment.
                If InStr(UCase(attName), "INTERNAL_IMAGE_") > 0 Then internal_img = True

                ' The True argument lets a file of the same name in the working folder be
                ' overwritten.
                Attch.Save(pth + attName, True)

                ' Tag 1 marks an entry as a bare file name inside the working folder; save_email
                ' joins it with Email_Queue_Edit. Files added by hand use tag 2 with a full path.
                If internal_img = 0 Then
                    Call ListBuild(Attachment_list, attName, 1)
                    atch = True
                End If
            Next

            ' Setting Subject.Text fires Subject_TextChanged, which is why Edit_Change is cleared
            ' at the end of this method.
            Subject.Text = smtp.Message.Subject

            ' The sender is kept in Address_From, which the form has no control to edit, so
            ' save_email writes it back unchanged.
            Address_From = smtp.Message.From.AsString
            Me.Text = "Email Edit" & " (From - " & smtp.Message.From.AsString & ")"

            Dim Email_Address = smtp.To.AsString


            Dim Email As String
            Dim eddsname As String

            Email_Edit_Names.List_to.Items.Clear()
            Email_Edit_Names.List_Bcc.Items.Clear()
            Email_Edit_Names.List_CC.Items.Clear()

            ' Each recipient is listed with its display name and its address stored together by
            ' ListBuild9. save_email and the recipient dialog read them back in that pairing.
            For Each mailAddress As MailBee.Mime.EmailAddress In smtp.Message.[To]
                Email = mailAddress.Email
                eddsname = mailAddress.DisplayName

                Call ListBuild9(Email_Edit_Names.List_to, eddsname, Email)
            Next

            For Each mailAddress As MailBee.Mime.EmailAddress In smtp.Message.Bcc
                Email = mailAddress.Email
                eddsname = mailAddress.DisplayName

                Call ListBuild9(Email_Edit_Names.List_Bcc, eddsname, Email)
            Next
            For Each mailAddress As MailBee.Mime.EmailAddress In smtp.Message.Cc
                Email = mailAddress.Email
                eddsname = mailAddress.DisplayName

                Call ListBuild9(Email_Edit_Names.List_CC, eddsname, Email)
            Next

            ' The summary labels are filled from the collections' ToString; any failure here is
            ' ignored so the rest of the load still happens.
            Try
                Label_To.Text = smtp.Message.To.ToString    ' Email_To.Text
                Label_Bcc.Text = smtp.Message.Bcc.ToString   'Email_Bcc.Text
                label_cc.Text = smtp.Message.Cc.ToString    ' Email_CC.Text
            Catch ex As Exception

            End Try

            Dim I As Integer

            ' Importance values are mapped to combo indexes: 3 gives index 1 (Normal), 4 gives
            ' index 0 (Low), and 1 gives index 2 (High). Any other value leaves the selection as
            ' it was.
            I = CInt(smtp.Message.Importance)
            Select Case I
                Case 3
                    Email_Priotity.SelectedIndex = 1
                Case 4
                    Email_Priotity.SelectedIndex = 0
                Case 1
                    Email_Priotity.SelectedIndex = 2
            End Select

            ' Any non-empty receipt address ticks the box; save_email then rebuilds the receipt
            ' headers from Email_Name and Email_Address, not from this value.
            If Len(smtp.Message.ConfirmReceipt) > 0 Then ReadReceipt.Checked = True


            ' Remove is enabled only when at least one visible attachment was listed.
            If atch = True Then btn_Remove.Enabled = True Else btn_Remove.Enabled = False

            ' Setting the subject, priority and receipt above fired the change handlers, so the
            ' flag is cleared to leave a freshly loaded email seen as unchanged.
            Edit_Change = False

        Catch ex As Exception
            Call err("Email Edit Load Email", ex, "", 0)
        End Try
    End Sub
#Region "TableMenu"

    ''' <summary>
    ''' Enables the table menu items from the table at the caret. GetItem() returns Nothing outside
    ''' a table, and the click handlers below depend on these items being disabled in that case.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening

        ' set enabled status of Table-related menu items
        Dim myTable As TXTextControl.Table = Email_Text.Tables.GetItem()
        mnuTable_Properties.Enabled = (myTable IsNot Nothing)
        If myTable IsNot Nothing Then
            mnuTable_Delete.Enabled = True
            mnuTable_Split.Enabled = myTable.CanSplit
            mnuTable_Select.Enabled = True
        Else
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Insert Table depends only on Tables.CanAdd. Row and column inserts need a table at the caret
    ''' and that table's own CanAdd.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening

        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd

        Dim myTable As TXTextControl.Table = Email_Text.Tables.GetItem()
        If myTable Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = myTable.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = myTable.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = myTable.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = myTable.Rows.CanAdd
        End If

    End Sub
    ''' <summary>
    ''' Opens the insert-table dialog, which works directly on the editor through its tx field.
    ''' </summary>
    Private Sub mnuTable_Insert_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click

        Dim frm As New frmInsertTable
        frm.tx = Me.Email_Text
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' These click handlers call GetItem() without checking it, and rely on the popups above having
    ''' disabled them when the caret is outside a table.
    ''' </summary>
    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub
    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub
    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub
    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub
    ''' <summary>
    ''' Sets the delete items from the current table. Delete Table follows Columns.CanRemove, and
    ''' the entire-row and entire-column items follow their row and column CanRemove.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening

        Dim myTable As TXTextControl.Table = Email_Text.Tables.GetItem()
        If myTable Is Nothing Then
            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False
        Else
            mnuTable_Delete_Table.Enabled = myTable.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = myTable.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = myTable.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = myTable.Cells.CanRemove
            mnuTable_Delete_Cells_entireColumn.Enabled = myTable.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = myTable.Rows.CanRemove
        End If
    End Sub
    ''' <summary>
    ''' Removes the table at the caret.
    ''' </summary>
    Private Sub mnuTable_Delete_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        Email_Text.Tables.Remove()
    End Sub
    Private Sub mnuTable_Delete_Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub
    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub
    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click
        Email_Text.Tables.GetItem().Cells.Remove()
    End Sub
    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub
    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().MergeCells()
    End Sub
    Private Sub mnuTable_Split_Cells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().SplitCells()
    End Sub
    Private Sub mnuTable_Split_Above_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.Before)
    End Sub
    Private Sub mnuTable_Split_Below_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.After)
    End Sub
    ''' <summary>
    ''' Each Select item is enabled only when a table, row, cell or column exists at the caret, so
    ''' the select clicks below don't get Nothing.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening

        ' set enabled status of Table-related menu items
        Dim myTable As TXTextControl.Table = Nothing
        Dim myTableRow As TXTextControl.TableRow = Nothing
        Dim myTableCell As TXTextControl.TableCell = Nothing
        Dim myTableColumn As TXTextControl.TableColumn = Nothing

        ' get current table
        myTable = Email_Text.Tables.GetItem()
        If myTable IsNot Nothing Then
            ' get current Table row, cell, and column
            myTableRow = myTable.Rows.GetItem()
            myTableCell = myTable.Cells.GetItem()
            myTableColumn = myTable.Columns.GetItem()
        End If

        ' enable menu items if corresponding Table row, cell, or columns
        ' exists at actual insertion point
        mnuTable_Select_Table.Enabled = (myTable IsNot Nothing)
        mnuTable_Select_Row.Enabled = (myTableRow IsNot Nothing)
        mnuTable_Select_Cell.Enabled = (myTableCell IsNot Nothing)
        mnuTable_Select_Column.Enabled = (myTableColumn IsNot Nothing)

    End Sub
    Private Sub mnuTable_Select_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click
        Email_Text.Tables.GetItem().Select()
    End Sub
    Private Sub mnuTable_Select_Row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub
    Private Sub mnuTable_Select_Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub
    Private Sub mnuTable_Select_Cell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    ''' <summary>
    ''' Switches the editor's table gridlines between shown and hidden.
    ''' </summary>
    Private Sub mnuTable_GridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines
    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click
        Email_Text.TableFormatDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Saves without closing. The dfl result is not used here, so a blank-subject warning just
    ''' leaves the form open as it is.
    ''' </summary>
    Private Sub ToolStripButton_Save_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton_Save.Click
        Dim dfl As Integer

        Try
            Call save_email(dfl)
        Catch ex As Exception
            Call err("Email Edit Save", ex, "", 0)
        End Try
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TextColourToolStripMenuItem.Click

        Call Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()

    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click

        Call Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()

    End Sub

    ''' <summary>
    ''' The recipients are left as they are; clearing Email_Text.Text fires Changed, so the cleared
    ''' email counts as unsaved.
    ''' </summary>
    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        'This button only clears the "messy" text from the copying and editing a basic email not an error email

        If MsgBox("Please confirm that you wish to clear this email", vbQuestion + vbYesNo, Pc) = vbYes Then
            ReadReceipt.Checked = False
            Subject.Text = ""
            Attachment_list.Items.Clear()
            Email_Text.Text = ""
            btn_Remove.Enabled = False
            Email_Text.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Email_Image reports its result through the shared pass1 and PassA values: pass1 non-zero
    ''' means an image was chosen, and PassA is its file path.
    ''' </summary>
    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click
        Dim objImage As TXTextControl.Image

        Email_Image.ShowDialog()


        If pass1 <> False Then

            objImage = New TXTextControl.Image
            objImage.FileName = PassA
            Email_Text.Images.Add(objImage, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.AsCharacter)
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so unsaved changes are still offered for saving.
    ''' </summary>
    Private Sub ToolStripButton_Cancel_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Cancel.Click
        Me.Close()


    End Sub
    ''' <summary>
    ''' Rebuilds the whole message from the form and overwrites the original file. It returns dfl =
    ''' True (-1) only when the subject is blank. Any exception is logged and leaves dfl unchanged,
    ''' and in that case Edit_Change stays set.
    ''' </summary>
    Sub save_email(ByRef dfl As Integer)
        Dim SubFolder As String
        Dim str2 As String
        Dim strRelatedFiles As String
        Dim qe As String
        Dim Html As String

        Try

            ' Trim means a subject of only spaces counts as blank.
            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter the 'Subject' of this email before saving it", vbInformation + vbOKOnly, Pc)
                dfl = True
                Exit Sub
            End If

            Dim SMTPETQ As New MailBee.SmtpMail.Smtp

            ' Drops the last character of Email_Queue_Edit, which is the trailing separator, to
            ' get a folder path for RelatedFilesFolder.
            SubFolder = Left1(Email_Queue_Edit, Len(Email_Queue_Edit) - 1)

            SMTPETQ.Message.Builder.RelatedFilesFolder = SubFolder

            SMTPETQ.Message.From.AsString = Address_From

            SMTPETQ.Message.Subject = Trim(Subject.Text)

            ' Reverses the mapping from Load_In_Email: index 0 becomes Low, 1 Normal, 2 Highest.
            ' With no selection (-1) Importance is not set.
            Select Case Email_Priotity.SelectedIndex
                Case 0
                    SMTPETQ.Message.Importance = MailBee.Mime.MailPriority.Low
                Case 1
                    SMTPETQ.Message.Importance = MailBee.Mime.MailPriority.Normal
                Case 2
                    SMTPETQ.Message.Importance = MailBee.Mime.MailPriority.Highest
            End Select

            If ReadReceipt.Checked = True Then
                ' Return – Receipt
                SMTPETQ.Message.ConfirmRead = Email_Name & " <" & Email_Address & ">"
                ' Both receipt headers are addressed to the current user (Email_Name and
                ' Email_Address), not to Address_From. The delivery notification condition is set
                ' from a cast value when the box is ticked, and cast 0 when it isn't.
                SMTPETQ.Message.ConfirmReceipt = Email_Name & " <" & Email_Address & ">"
                SMTPETQ.DeliveryNotification.NotifyCondition = CType(7, MailBee.SmtpMail.DsnNotifyCondition)
            Else
                SMTPETQ.Message.ConfirmReceipt = ""
                SMTPETQ.Message.ConfirmRead = ""
                SMTPETQ.DeliveryNotification.NotifyCondition = CType(0, MailBee.SmtpMail.DsnNotifyCondition)

            End If

            strRelatedFiles = ""

            ' Each entry's tag says how to find its file: 1 is a name in the working folder, 2 is
            ' a full path. Files that no longer exist on disk are skipped without any message.
            If Attachment_list.Items.Count > 0 Then

                Dim TBA As Integer


                For atl As Integer = 0 To Attachment_list.Items.Count - 1

                    TBA = ListItemD(Attachment_list, atl)

                    If TBA = 1 Then strRelatedFiles = Email_Queue_Edit & Attachment_list.Items.Item(atl).ToString
                    If TBA = 2 Then strRelatedFiles = Attachment_list.Items.Item(atl).ToString

                    If System.IO.File.Exists(strRelatedFiles) Then

                        SMTPETQ.AddAttachment(strRelatedFiles)

                    End If
                Next atl
            End If

            ' Each recipient is rebuilt as display text followed by the stored value in angle
            ' brackets, the same pairing Load_In_Email stored through ListBuild9.
            For lt = 0 To Email_Edit_Names.List_to.Items.Count - 1
                qe = Email_Edit_Names.List_to.Items.Item(lt).ToString
                str2 = ListItemD9(Email_Edit_Names.List_to, lt)

                SMTPETQ.To.AddFromString(qe + "<" + str2 + ">")
            Next

            For lt = 0 To Email_Edit_Names.List_Bcc.Items.Count - 1
                qe = Email_Edit_Names.List_Bcc.Items.Item(lt).ToString
                str2 = ListItemD9(Email_Edit_Names.List_Bcc, lt)
                SMTPETQ.Bcc.AddFromString(qe + "<" + str2 + ">")
            Next

            For lt = 0 To Email_Edit_Names.List_CC.Items.Count - 1
                qe = Email_Edit_Names.List_CC.Items.Item(lt).ToString
                str2 = ListItemD9(Email_Edit_Names.List_CC, lt)
                SMTPETQ.Cc.AddFromString(qe + "<" + str2 + ">")
            Next

            Html = ""

            ' The editor saves its content as an HTML string; images it writes out are found
            ' through RelatedFilesFolder in the next steps.
            Email_Text.Save(Html, TXTextControl.StringStreamType.HTMLFormat)

            SMTPETQ.BodyHtmlText = Html

            ' Pulls the files the HTML body refers to into the message, looking them up in the
            ' related-files folder set above.
            SMTPETQ.Message.ImportRelatedFiles(CType(1, MailBee.Mime.ImportRelatedFilesOptions))

            ' Deletes the old file first so SaveMessage writes to a path that no longer exists.
            If System.IO.File.Exists(Email_To_Edit_Path & Email_To_Edit) Then System.IO.File.Delete(Email_To_Edit_Path & Email_To_Edit)
            SMTPETQ.Message.SaveMessage(Email_To_Edit_Path + Email_To_Edit)

            ' Edit_Change is cleared only after the file is written; an exception before this
            ' leaves the form marked as changed.
            Edit_Change = False

            Major_Edit_Change = True

        Catch ex As Exception
            Call err("Email Edit Save2", ex, "", 0)
        End Try

    End Sub
    Private Sub ToolStripButton5_Hyperlink_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Adds a file chosen by the user, stored with its full path and tag 2 so save_email uses the
    ''' path as it stands.
    ''' </summary>
    Private Sub bnt_Attachment_Click(sender As Object, e As EventArgs) Handles bnt_Attachment.Click
        Dim sEmailAttachment As String

        Try
            ' Using disposes the dialog, and the Exit Sub paths inside the block dispose it too.
            Using fileChoose As New OpenFileDialog
            fileChoose.InitialDirectory = local_Data_Saving_Folder
            fileChoose.Title = "Select File to add as attachment"

            If fileChoose.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            If fileChoose.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If
            Edit_Change = True

            sEmailAttachment = fileChoose.FileName

            Call ListBuild(Attachment_list, sEmailAttachment, 2)

            btn_Remove.Enabled = True
            End Using

        Catch ex As Exception
            Call err("Email Edit Attachment", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Removes the selected attachment from the list only; the file stays on disk. save_email
    ''' attaches only what is still listed.
    ''' </summary>
    Private Sub btn_Remove_Click(sender As Object, e As EventArgs) Handles btn_Remove.Click

        Try

            If Attachment_list.SelectedIndex = -1 Then
                MsgBox("Please select which attachment you would like to remove first", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If

            Attachment_list.Items.Remove(Attachment_list.SelectedItem)
            Edit_Change = True

            If Attachment_list.Items.Count = 0 Then btn_Remove.Enabled = False

        Catch ex As Exception
            Call err("Email Edit Attachment Remove", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the error report dialog; Shown also calls this in Edit_Mode 2.
    ''' </summary>
    Private Sub ToolStripButton2_error_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_error.Click

        Email_Edit_Error_Report.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the shared recipient dialog and, if it returns pass1 = True, rebuilds the three
    ''' summary labels from its lists.
    ''' </summary>
    Private Sub ToolStripButton1_recipient_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_recipient.Click

        Dim UDS As String
        Dim edds As String

        ' pass1 is shared with other dialogs, so it is reset first so that an old True can't be
        ' read as a confirm here.
        pass1 = 0

        Email_Edit_Names.ShowDialog()

        If pass1 = True Then

            Try

                UDS = ""
                edds = ""
                Dim fdy As String
                Dim eddsname As String
                Dim Email As String
                fdy = ""

                ' Each entry adds its item text, its stored value in angle brackets and a comma.
                ' Two To entries, "A" with stored value "x" and "B" with "y", give "A<x>,B<y>,",
                ' with the trailing comma kept.
                For lt = 0 To Email_Edit_Names.List_to.Items.Count - 1
                    Email = Email_Edit_Names.List_to.Items.Item(lt).ToString
                    eddsname = ListItemD9(Email_Edit_Names.List_to, lt)

                    UDS = UDS & Email & "<" & eddsname & ">,"
                Next

                For lt = 0 To Email_Edit_Names.List_Bcc.Items.Count - 1
                    Email = Email_Edit_Names.List_Bcc.Items.Item(lt).ToString
                    eddsname = ListItemD9(Email_Edit_Names.List_Bcc, lt)
                    edds = edds & Email & "<" & eddsname & ">,"
                Next

                For lt = 0 To Email_Edit_Names.List_CC.Items.Count - 1
                    Email = Email_Edit_Names.List_CC.Items.Item(lt).ToString
                    eddsname = ListItemD9(Email_Edit_Names.List_CC, lt)
                    fdy = fdy & Email & "<" & eddsname & ">,"
                Next
                Label_To.Text = UDS    ' Email_To.Text
                Label_Bcc.Text = edds   'Email_Bcc.Text
                label_cc.Text = fdy    ' Email_CC.Text

            Catch ex As Exception

            End Try
            ' The email is marked changed whenever the dialog is confirmed, even if no recipient
            ' was changed.
            Edit_Change = True
        End If
    End Sub

    ''' <summary>
    ''' Any edit in the body, including programmatic ones such as loading or link recolouring, sets
    ''' the unsaved flag.
    ''' </summary>
    Private Sub Email_Text_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Email_Text.Changed
        Edit_Change = True
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Subject_TextChanged(sender As Object, e As EventArgs) Handles Subject.TextChanged
        Edit_Change = True
    End Sub

    Private Sub ReadReceipt_CheckedChanged(sender As Object, e As EventArgs) Handles ReadReceipt.CheckedChanged
        Edit_Change = True
    End Sub

    Private Sub Email_Priotity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_Priotity.SelectedIndexChanged
        Edit_Change = True
    End Sub

    ''' <summary>
    ''' Turns TopMost off so the help window can come to the front; Email_Edit_Activated turns it
    ''' back on when this form is activated again.
    ''' </summary>
    Private Sub ToolStripButton1_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Help.Click
        'Help icon used here for a reference to the rules used 

        If Me.TopMost = True Then
            Me.TopMost = False
            Top_Most_Reactivate = True
        End If

        LoadHelpButton(Me.Tag)

    End Sub
    Private Sub Error_Label_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Switches spell checking through the same helper Load uses to set it up.
    ''' </summary>
    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Call Spelling_Setup(Email_Text, Spell_Image, Speller_Switch, 1)
    End Sub
    ''' <summary>
    ''' Clicking a link opens the link editor; the shared pass2 value says whether it made a change
    ''' worth saving.
    ''' </summary>
    Private Sub Email_Text_HypertextLinkClicked(sender As Object, e As TXTextControl.HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked
        Dim frm As New Email_Hyperlinks
        frm.tx = Me.Email_Text
        frm.ShowDialog()
        If pass2 = True Then
            Edit_Change = True
        End If


    End Sub
    ''' <summary>
    ''' After any image is created, every image not placed as a character is switched to anchored,
    ''' sizeable and saved into the document, with export filter index 2. Images added by the image
    ''' button are inserted AsCharacter and so are left as they are.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(ByVal sender As Object, ByVal e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            Dim objImage As TXTextControl.Image

            For Each objImage In Email_Text.Images
                ' The insertion mode is compared by its enum name as a string.
                If objImage.InsertionMode.ToString <> "AsCharacter" Then
                    objImage.SaveMode = TXTextControl.ImageSaveMode.SaveToDocument
                    objImage.Sizeable = True
                    objImage.ExportFilterIndex = 2
                    objImage.InsertionMode = TXTextControl.ImageInsertionMode.Anchor

                End If
            Next

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Redraws the editor after an image is moved.
    ''' </summary>
    Private Sub Email_Text_ImageMoved(ByVal sender As Object, ByVal e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageMoved
        Email_Text.Refresh()

    End Sub
    Private Sub Email_Text_MouseHover(sender As Object, e As EventArgs)

    End Sub
    Private Sub Email_Text_MouseUp(sender As Object, e As MouseEventArgs) Handles Email_Text.MouseUp

    End Sub

    ''' <summary>
    ''' Unlike editing a link, creating one then repaints every link so the new one gets the current
    ''' view colouring.
    ''' </summary>
    Private Sub Create_Hyperlink_Click(sender As Object, e As EventArgs) Handles Create_Hyperlink.Click

        Dim frm As New Email_Hyperlinks
        frm.tx = Me.Email_Text
        frm.ShowDialog()



        Call Me.HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)

    End Sub
    Private Sub Edit_hyperlink_Click(sender As Object, e As EventArgs) Handles Edit_hyperlink.Click

        Dim frm As New Email_Hyperlinks
        frm.tx = Me.Email_Text
        frm.ShowDialog()
        If pass2 = True Then
            Edit_Change = True
        End If
    End Sub

    ''' <summary>
    ''' The menu caption is the state toggle: a caption containing "ON" means the view is now off
    ''' and should be turned on. Hyper_link_view is updated before HighlightHyperlinks because
    ''' ShowLink reads it.
    ''' </summary>
    Private Sub View_HyperLinks_Click(sender As Object, e As EventArgs) Handles View_HyperLinks.Click


        If InStr(View_HyperLinks.Text, "ON") > 0 Then
            Hyper_link_view = True
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Call Me.HighlightHyperlinks(Email_Text, True)
        Else
            Hyper_link_view = False
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"
            Call Me.HighlightHyperlinks(Email_Text, False)
        End If
    End Sub
    Private Sub ToolStripDropDown_HyperLink_Click(sender As Object, e As EventArgs) Handles ToolStripDropDown_HyperLink.Click

        ' Edit is enabled when the caret is in a hypertext link or a document link, and Create
        ' only when it is in neither, so only one of the two is ever enabled. The same logic runs
        ' on click and on drop-down opening.
        Edit_hyperlink.Enabled = Not (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)

        Create_Hyperlink.Enabled = Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing

    End Sub
    Private Sub ToolStripDropDown_HyperLink_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripDropDown_HyperLink.DropDownOpening

        Edit_hyperlink.Enabled = Not (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)

        Create_Hyperlink.Enabled = Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing

    End Sub
    ''' <summary>
    ''' Recolours every hypertext and document link by moving the selection onto each one in turn,
    ''' then puts the user's selection back.
    ''' </summary>
    Public Sub HighlightHyperlinks(ByVal tx As TXTextControl.TextControl, ByVal Highlight As Boolean)

        ' The selection is saved first because ShowLink moves it to each link.
        Dim tmpSelStart As Integer = tx.Selection.Start
        Dim tmpSelLength As Integer = tx.Selection.Length

        Dim HypertextLink As TXTextControl.HypertextLink
        Dim docLink As TXTextControl.DocumentLink

        For Each HypertextLink In tx.HypertextLinks
            Call ShowLink(tx, HypertextLink, Highlight)
        Next

        For Each docLink In tx.DocumentLinks
            Call ShowLink(tx, docLink, Highlight)
        Next

        tx.Selection.Start = tmpSelStart
        tx.Selection.Length = tmpSelLength

        ' Applied only when nothing was selected, so text typed at the caret is black and not
        ' underlined.
        If tmpSelLength = 0 Then
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.None
            tx.Selection.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Selects the link's text and colours it blue and underlined when the shared Hyper_link_view
    ''' is True, or black with no underline otherwise. The Highlight argument does not affect the
    ''' result. The selection start is the link's Start minus one.
    ''' </summary>
    Public Sub ShowLink(ByVal tx As TXTextControl.TextControl, ByVal Link As TXTextControl.TextField, ByVal Highlight As Boolean)

        ' set the selection
        tx.Selection.Start = Link.Start - 1
        tx.Selection.Length = Link.Length

        ' if highlighted, underline the selected characters  


        If Hyper_link_view = True Then
            tx.Selection.ForeColor = Color.Blue
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
        Else
            tx.Selection.ForeColor = Color.Black
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.None
        End If

    End Sub

    ''' <summary>
    ''' Replaces the misspelled word found when the menu opened with the clicked suggestion. On
    ''' Error Resume Next means any failure is silently ignored.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        On Error Resume Next

        Dim clickedItemText As String = e.ClickedItem.Text

        ' This is the placeholder item added when there are no suggestions, so it must not be used
        ' as a replacement.
        If clickedItemText = "No suggestions found." Then Exit Sub


        Email_Text.MisspelledWords.Remove(word, clickedItemText)
    End Sub
    ''' <summary>
    ''' The misspelled word under the mouse, kept from Opening so ItemClicked can replace it. It is
    ''' declared As Object, so its members are resolved at run time.
    ''' </summary>
    Dim word As Object
    ''' <summary>
    ''' Rebuilds the context menu each time it opens, from spelling suggestions for the word under
    ''' the mouse.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next


        ContextMenuStrip1.Items.Clear()

        Dim unit As Integer
        Using g As Graphics = Email_Text.CreateGraphics()
            ' Twips per pixel, using 1440 twips per inch: at 96 DPI, 1440 / 96 = 15, so a mouse
            ' point of (10, 20) pixels becomes (150, 300) twips.
            unit = CInt(1440 / g.DpiX)
        End Using
        Dim pt As New Point((Email_Text.PointToClient(MousePosition).X) * unit, (Email_Text.PointToClient(MousePosition).Y) * unit)

        ' If the mouse is not over a misspelled word this returns Nothing and the menu stays
        ' empty.
        word = Email_Text.MisspelledWords.GetItem(pt)

        If word Is Nothing Then Exit Sub

        ' Fills TxSpellChecker1.Suggestions for that word; each suggestion becomes one menu item.
        TxSpellChecker1.CreateSuggestions(word.Text)

        ' create the menu
        For Each suggestion As TXTextControl.Proofing.Suggestion In TxSpellChecker1.Suggestions

            Dim item As New ToolStripMenuItem(suggestion.Text)

            ContextMenuStrip1.Items.Add(item)

        Next

        ' A placeholder item is added when there are no suggestions; ItemClicked ignores it by its
        ' text.
        If ContextMenuStrip1.Items.Count = 0 Then
            ContextMenuStrip1.Items.Add("No suggestions found.")
        End If


    End Sub

    ''' <summary>
    ''' Clicking any of the three recipient labels opens the same recipient dialog, passing Dummy as
    ''' the event args.
    ''' </summary>
    Private Sub Label_To_Click(sender As Object, e As EventArgs) Handles Label_To.Click
        ToolStripButton1_recipient_Click(sender, Dummy)

    End Sub

    Private Sub Label_To_TextChanged(sender As Object, e As EventArgs) Handles Label_To.TextChanged

    End Sub

    Private Sub Label_Bcc_Click(sender As Object, e As EventArgs) Handles Label_Bcc.Click
        ToolStripButton1_recipient_Click(sender, Dummy)

    End Sub

    Private Sub Label_Bcc_TextChanged(sender As Object, e As EventArgs) Handles Label_Bcc.TextChanged

    End Sub

    Private Sub Email_Text_Click_1(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub label_cc_Click(sender As Object, e As EventArgs) Handles label_cc.Click
        ToolStripButton1_recipient_Click(sender, Dummy)


    End Sub

    Private Sub label_cc_TextChanged(sender As Object, e As EventArgs) Handles label_cc.TextChanged

    End Sub

End Class
