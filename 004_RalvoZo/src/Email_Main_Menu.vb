' Email composer form: the user writes an HTML message in a TX Text Control editor, picks
' recipients from a contacts grid and from saved group lists, then saves, reloads, test-sends or
' sends it. Contacts come from a comma-separated file and groups from fixed-length record files
' listed in a combo box; both grids feed one tagged count kept in Tagged_amount. Saving turns the
' editor's HTML into a MailBee message written as a .Erc file, and saved_name remembers that file
' so later saves overwrite it. Sending checks the global SMTP settings, recipients, subject and
' attachments, puts the body into shared globals, and then opens the Email_Send dialog. Dialogs
' return their results through the shared pass1 and PassA globals, so each caller reads them
' straight after ShowDialog.
Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports TXTextControl
Public Class Email_Main_Menu
    ''' <summary>
    ''' Name of the .Erc file last saved or retrieved. While it is empty, Tool_Save_Record asks for
    ''' a name; once it is set, that save overwrites the file without asking.
    ''' </summary>
    Dim saved_name As String
    ''' <summary>
    ''' Running count of tagged recipient rows, shown in tag_label. work_out_tag recounts it from
    ''' scratch, and the two CellContentClick handlers move it up or down by one.
    ''' </summary>
    Dim Tagged_amount As Integer
    ''' <summary>
    ''' Stays 0 until the family-list warning has been shown for the list now loaded, then becomes
    ''' -1. Loading another list resets it to 0, so the warning can appear again.
    ''' </summary>
    Dim family_display As Integer

    Private Sub Email_Main_Menu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The window size is stored before the main menu is shown again and this form is disposed.
        Get_Window_Size(Me)
        Main_Menu.Show()
        ' Email_Attachment is used through its default instance. After it is disposed, the next
        ' access creates a new one with an empty Attachment_list, so attachments do not carry over
        ' to the next time this form opens.
        Email_Attachment.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub Email_Main_Menu_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Runs each time the Table menu opens. GetItem returns the table at the current input
    ''' position, or Nothing when the caret is outside any table, and every sub-item is enabled from
    ''' that result.
    ''' </summary>
    Private Sub mnuTable_Popup(sender As Object, e As EventArgs) Handles mnuTable.DropDownOpening
        Dim tbl As TXTextControl.Table = Email_Text.Tables.GetItem()
        mnuTable_Properties.Enabled = (Not tbl Is Nothing)

        If Not tbl Is Nothing Then
            mnuTable_Delete.Enabled = True
            mnuTable_Split.Enabled = tbl.CanSplit
            mnuTable_Select.Enabled = True
        Else
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Inserting a new table depends only on the editor's Tables.CanAdd. The column and row items
    ''' also need a table at the caret, because their click handlers call GetItem() and use the
    ''' result directly.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(sender As Object, e As EventArgs) Handles mnuTable_Insert.DropDownOpening
        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd
        Dim tbl As TXTextControl.Table = Email_Text.Tables.GetItem()

        If tbl Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = tbl.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = tbl.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = tbl.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = tbl.Rows.CanAdd
        End If
    End Sub

    Private Sub mnuTable_Insert_Table_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert_Table.Click

        Dim frmInsertTable = New frmInsertTable
        frmInsertTable.tx = Email_Text
        frmInsertTable.ShowDialog()

    End Sub

    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        ' Runs only when the popup enabled this item, which means a table was found at the caret,
        ' so GetItem() returns a table here. The same holds for the other insert, delete, split
        ' and select handlers below.
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub


    Private Sub mnuTable_Insert_ColumnToTheRight_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub


    Private Sub mnuTable_Insert_RowAbove_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert_RowAbove.Click
        ' The second argument adds a single row.
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub


    Private Sub mnuTable_Insert_RowBelow_Click(sender As Object, e As EventArgs) Handles mnuTable_Insert_RowBelow.Click
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub

    ''' <summary>
    ''' The entire-row and entire-column sub-items are only updated in the Else branch. When there
    ''' is no table they keep their earlier state, but their parent Cells item is disabled, so they
    ''' cannot be reached.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(sender As Object, e As EventArgs) Handles mnuTable_Delete.DropDownOpening

        Dim tbl As TXTextControl.Table = Email_Text.Tables.GetItem()

        If tbl Is Nothing Then

            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False

        Else

            mnuTable_Delete_Table.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = tbl.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = tbl.Cells.CanRemove

            mnuTable_Delete_Cells_entireColumn.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = tbl.Rows.CanRemove

        End If


    End Sub


    Private Sub mnuTable_Delete_Table_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Table.Click
        ' Tables.Remove is called without a table argument and works on the table at the input
        ' position.
        Email_Text.Tables.Remove()
    End Sub


    Private Sub mnuTable_Delete_Column_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Column.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Rows.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click
        ' Removes the selected cells from the table at the caret; this is the shift-left choice.
        Email_Text.Tables.GetItem().Cells.Remove()
    End Sub


    Private Sub mnuTable_Delete_Cells_entireRow_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireColumn_Click(sender As Object, e As EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Merge_Cells_Click(sender As Object, e As EventArgs)
        Email_Text.Tables.GetItem().MergeCells()
    End Sub

    Private Sub mnuTable_Split_Cells_Click(sender As Object, e As EventArgs)
        Email_Text.Tables.GetItem().SplitCells()
    End Sub

    Private Sub mnuTable_Split_Above_Click(sender As Object, e As EventArgs) Handles mnuTable_Split_Above.Click
        ' Split is reachable only through mnuTable_Split, which mnuTable_Popup enables from
        ' tbl.CanSplit.
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Split_Below_Click(sender As Object, e As EventArgs) Handles mnuTable_Split_Below.Click
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.After)
    End Sub

    ''' <summary>
    ''' Each of the four Select items is enabled only when its row, cell, column or table exists at
    ''' the caret. Row, cell and column stay Nothing when there is no table.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(sender As Object, e As EventArgs) Handles mnuTable_Select.DropDownOpening
        Dim tbl As TXTextControl.Table = Nothing
        Dim row As TXTextControl.TableRow = Nothing
        Dim cell As TXTextControl.TableCell = Nothing
        Dim col As TXTextControl.TableColumn = Nothing

        tbl = Email_Text.Tables.GetItem()

        If Not tbl Is Nothing Then
            row = tbl.Rows.GetItem()
            cell = tbl.Cells.GetItem()
            col = tbl.Columns.GetItem()
        End If

        mnuTable_Select_Table.Enabled = (Not tbl Is Nothing)
        mnuTable_Select_Row.Enabled = (Not row Is Nothing)
        mnuTable_Select_Cell.Enabled = (Not cell Is Nothing)
        mnuTable_Select_Column.Enabled = (Not col Is Nothing)

    End Sub

    Private Sub mnuTable_Select_Table_Click(sender As Object, e As EventArgs) Handles mnuTable_Select_Table.Click
        Email_Text.Tables.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(sender As Object, e As EventArgs) Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Column_Click(sender As Object, e As EventArgs) Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(sender As Object, e As EventArgs) Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub


    Private Sub mnuTable_GridLines_Click(sender As Object, e As EventArgs)
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines
    End Sub

    Private Sub mnuTable_Properties_Click(sender As Object, e As EventArgs) Handles mnuTable_Properties.Click
        Email_Text.TableFormatDialog()
    End Sub

    ''' <summary>
    ''' Fills Available_list with one entry per .eml file in lists_path, then picks an entry.
    ''' Setting SelectedIndex raises Available_list_SelectedIndexChanged, and that handler loads the
    ''' chosen list into Group_List.
    ''' </summary>
    Private Sub load_available_list()

        Dim file_location1 As String

        file_location1 = lists_path

        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(file_location1)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.eml")
        Dim fi As IO.FileInfo
        Dim short_name As String
        Dim long_name As String

        For Each fi In aryFi
            Try
                ' Left1 is given the name length minus 4, the length of ".eml". For "Youth.eml",
                ' which has 9 characters, it receives 5. A file name shorter than 4 characters
                ' makes Len minus 4 negative, and the Catch skips that file.
                short_name = Left1(fi.Name, Len(fi.Name) - 4)
                long_name = Right1(fi.Name, 4)
                ' The full file name is stored along with the display name.
                ' Available_list_SelectedIndexChanged later gets it back with ComboItemD9 and adds
                ' it to lists_path to open the file.
                ComboBuild9(Available_list, short_name, fi.Name)
            Catch ex As Exception

            End Try
        Next fi

        Dim total As Integer
        Dim counter As Integer
        ' When group_to_open is set, the entry whose trimmed text equals it is selected. If no
        ' entry matches, nothing is selected and Group_List stays empty. When group_to_open is
        ' empty, the first entry is selected if there is one.
        If Len(group_to_open) > 0 Then
            total = Me.Available_list.Items.Count - 1
            For counter = 0 To total
                If Trim(group_to_open) = Trim(Available_list.Items(counter).ToString) Then
                    Available_list.SelectedIndex = counter
                    Exit Sub
                End If
            Next counter
        Else
            If Me.Available_list.Items.Count > 0 Then
                Available_list.SelectedIndex = 0
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer controls exist, and Scale_Mode_Rescale_Set runs
    ''' after InitializeComponent has created them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Email_Main_Menu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Setup_Window_Size(Me)
            LoadHelp(Me)

            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            ' -1 marks hyperlink view as on, matching VB's True value. It agrees with the caption
            ' just set, and View_HyperLinks_Click reads that caption to decide which way to
            ' switch.
            Hyper_link_view = -1

            Change_To_Arial_10_Font(Contact_list)
            Spelling_Setup(Email_Text, Speller_Switch, -1)
            ' The MailBee license key is set here, before any Smtp object is created when saving
            ' or sending.
            MailBee.Global.LicenseKey = Mailbee_license
            ' Contacts load before the group lists. Choosing a list calls work_out_tag, which
            ' counts tagged rows in both grids.
            load_contacts()
            load_available_list()

            Email_Priotity.Items.Add("Low")
            Email_Priotity.Items.Add("Normal")
            Email_Priotity.Items.Add("High")
            ' Index 1 is "Normal", the middle of the three priorities.
            Email_Priotity.SelectedIndex = 1

            Send_Method.Items.Add("Create Individual Emails")
            Send_Method.Items.Add("Add 'Address' to the 'To' Field")
            Send_Method.Items.Add("Add 'Address' to the 'Bcc' Field")
            ' Index 0 sends one email per person. Send_Email_now treats any index above 0 as a
            ' shared To or Bcc send, where the [Given] and [Surname] placeholders are not
            ' replaced.
            Send_Method.SelectedIndex = 0

            ' Called with the edit folder and an all-files pattern. The same folder is the
            ' related-files folder in Save_Email and is passed to Load_In_Email on retrieve.
            RemoveFiles(Email_Current_Edit_Path, "*.*")

        Catch ex As Exception
            Dim addition As String
            addition = ""
            ' Any failure during load, including a malformed contacts line, is reported through
            ' err under the label "Main Menu load".
            err("Main Menu load", ex, addition, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Each line of C_Contacts.dat is split on commas. Field 2 becomes the tag checkbox, fields 4
    ''' and 3 fill columns 1 and 2, and field 7, the address, fills column 3. Lines with an empty
    ''' field 7 are skipped.
    ''' </summary>
    Public Sub load_contacts()
        If System.IO.File.Exists(path & "C_Contacts.dat") Then
            Dim myStream5 As New System.IO.StreamReader(path & "C_Contacts.dat")
            Dim line As String
            Dim comma1() As String
            Dim Row_add As Integer

            Try
            Contact_list.Rows.Clear()
            Do While myStream5.Peek <> -1
                line = myStream5.ReadLine()
                comma1 = Split(line, ",")
                ' A line with fewer than eight fields makes comma1(7) out of range. Because this
                ' Try has no Catch, the exception goes up to the caller once Finally has closed
                ' the file.
                If Len(comma1(7)) > 0 Then
                    Row_add = Contact_list.Rows.Add()
                    ' Val converts field 2 to a number first, so "1" gives True, while "0", an
                    ' empty field or non-numeric text all give False.
                    Contact_list.Rows(Row_add).Cells(0).Value = CBool(Val(comma1(2)))
                    Contact_list.Rows(Row_add).Cells(1).Value = comma1(4)
                    Contact_list.Rows(Row_add).Cells(2).Value = comma1(3)
                    Contact_list.Rows(Row_add).Cells(3).Value = comma1(7)
                End If
            Loop
            Finally
            myStream5.Close()
            myStream5.Dispose()
            End Try
        End If
    End Sub

#Region "Help"

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
#End Region


    Private Sub Email_Main_Menu_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The page width follows the form width plus 190, so an 800-wide form gives a page width
        ' of 990.
        Email_Text.PageSize.Width = Me.Width + 190
        Email_Text.Refresh()
    End Sub

    Private Sub Email_Main_Menu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The resize handler is called directly so the page width is set from the form's width
        ' when the form is first shown.
        Email_Main_Menu_Resize(sender, Dummy)
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Given_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Given.Click
        On Error Resume Next
        ' Column 5 of Group_List holds the family flag from the record file. The first click on a
        ' family row shows the warning and inserts nothing; because family_display is then -1,
        ' later clicks insert [Given] without warning.
        If Group_List.CurrentRow.Index > -1 Then
            If Group_List.Item(5, Group_List.CurrentRow.Index).Value = True Then
                If family_display = 0 Then
                    family_display = -1
                    MsgBox("Currently you have a family list loaded which means no given name is available for the 'Given' name object, when creating the emails this object will be left blank for those families", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
        End If
        ' The placeholder replaces the current selection. Send_Email_now looks for this exact text
        ' when warning about To or Bcc sends.
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Surname.Click
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub


    Private Sub Create_Hyperlink_Click(sender As Object, e As EventArgs) Handles Create_Hyperlink.Click
        Dim frmRecordHyperlink = New Email_Hyperlinks
        frmRecordHyperlink.tx = Email_Text
        frmRecordHyperlink.ShowDialog()
        ' Highlighting is applied again after the dialog so a new link follows the current view
        ' setting.
        HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
    End Sub

    Private Sub Edit_hyperlink_Click(sender As Object, e As EventArgs) Handles Edit_hyperlink.Click
        Dim frmRecordHyperlink = New Email_Hyperlinks

        frmRecordHyperlink.tx = Email_Text

        frmRecordHyperlink.ShowDialog()
    End Sub


    Private Sub View_HyperLinks_Click(sender As Object, e As EventArgs) Handles View_HyperLinks.Click
        ' The caption names the action the click will take. Finding "ON" therefore means the view
        ' is off now and is being switched on, and the caption then changes to offer "OFF".
        If InStr(View_HyperLinks.Text, "ON") > 0 Then
            Hyper_link_view = -1
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            HighlightHyperlinks(Email_Text, True)
        Else
            Hyper_link_view = 0
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"
            HighlightHyperlinks(Email_Text, False)
        End If
    End Sub


    Private Sub Email_Text_Changed(sender As Object, e As EventArgs) Handles Email_Text.Changed
        ' Works with Email_Text_KeyPress. An Enter key stores the paragraph values there, and when
        ' the shared flag is -1 they are put back here after the change.
        If Startup_Shutdown.TX_Text_Control_Paragraph_Change = -1 Then
            TX_Restore_Pargraph_Change_Values(Email_Text)
        End If

        ' Save is enabled only while the editor has text, so an emptied message cannot be saved
        ' from the toolbar.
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

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Email_Text_HypertextLinkClicked(sender As Object, e As HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked
        Dim frmRecordHyperlink = New Email_Hyperlinks

        frmRecordHyperlink.tx = Email_Text

        frmRecordHyperlink.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every image in the document is checked on each creation, not just the new one. Any image not
    ''' placed as a character is switched to inline and made sizeable. The test uses the enum's name
    ''' as a string, and errors are ignored.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            For Each img As TXTextControl.Image In Email_Text.Images
                If img.InsertionMode.ToString <> "AsCharacter" Then
                    img.SaveMode = CType(1, ImageSaveMode)
                    img.Sizeable = True
                    img.ExportFilterIndex = 2
                    img.InsertionMode = ImageInsertionMode.AsCharacter
                End If
            Next img
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Email_Text_ImageMoved(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageMoved
        Email_Text.Refresh()
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        ' The second argument is 0 here and 1 for the background colour item below.
        Email_common.Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Email_common.Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        ' Only the receipt flag, subject, body and attachment list are reset. Recipients, tags and
        ' saved_name are kept, so a later Save Record still writes to the last saved name.
        If MsgBox("Please confirm that you wish to clear this email", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            ReadReceipt.Checked = False
            Subject.Text = ""
            Email_Text.Text = ""
            Email_Attachment.Attachment_list.Items.Clear()
            Email_Text.Focus()
        End If
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        ' Called with 1 here and with -1 from the Load handler.
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub


    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub


    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        ' The check is run again after the user dictionary may have changed.
        Redo_spelling_check(Email_Text)
    End Sub

    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click
        Dim result As Integer
        Dim image1 As TXTextControl.Image
        Try
            ' For this dialog a pass1 of 0 ends the insert. Otherwise PassA holds the image file
            ' name the dialog returns.
            Email_Image.ShowDialog()
            If pass1 = 0 Then
                Exit Sub
            End If
            image1 = New TXTextControl.Image()
            image1.FileName = PassA

            Email_Text.Images.Add(image1, CType(1, TXTextControl.HorizontalAlignment), -1, CType(131072, TXTextControl.ImageInsertionMode))
        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("Email add image", ex, addition, 0)
        End Try
    End Sub

    Private Sub ToolStripButton1_save_Click(sender As Object, e As EventArgs)
        Dim result As Integer
        Dim myStream5 As MailBee.SmtpMail.Smtp
        Dim related_location As String
        Dim email_subject As String
        Dim Text2 As String
        Try
            pass1 = 0
            result = 0
            If Len(saved_name) > 0 Then
                If MsgBox("The current email has been saved under the name " & saved_name & Carriage_R_D & "Would you like to save this email under the same name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    result = -1
                End If
            End If
            If result = 0 Then
10:
                Email_Save.ShowDialog()
                If pass1 = -1 Then
                    Exit Sub
                End If
                If System.IO.File.Exists(Email_Path & PassA & ".Erc") Then
                    If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                        GoTo 10
                    End If
                End If
            Else
                PassA = saved_name
            End If
            myStream5 = New Smtp
            related_location = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            myStream5.Message.Builder.RelatedFilesFolder = related_location
            Text2 = ""

            Email_Text.Save(Text2, TXTextControl.StringStreamType.HTMLFormat)
            myStream5.Message.Subject = Trim(Subject.Text)
            myStream5.BodyHtmlText = Text2
            myStream5.Message.ImportRelatedFiles(CType(1, MailBee.Mime.ImportRelatedFilesOptions))

            If System.IO.File.Exists(Email_Path & PassA & ".Erc") Then
                Kill(Email_Path & PassA & ".Erc")
            End If


            myStream5.Message.SaveMessage(Email_Path & PassA & ".Erc")
            saved_name = PassA
        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("Save Email", ex, addition, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Email_Retrieve sets pass1 to -1 on cancel and otherwise leaves the chosen name in PassA. The
    ''' name is used without its .Erc extension.
    ''' </summary>
    Private Sub ToolStripButton2_retrieve_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_retrieve.Click
        Try
            Email_Retrieve.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            Dim first_file As String
            Dim text_email As String
            Dim ignore_thos As String
            first_file = Email_Path & PassA & ".Erc"
            text_email = ""
            ignore_thos = Email_Current_Edit_Path
            ' text_email is read back after the call and becomes the subject. The edit folder is
            ' passed so the loaded message's content can be placed there.
            Load_In_Email(Email_Text, first_file, text_email, ignore_thos)
            Subject.Text = text_email
            ToolStripButton1_save.Enabled = True
            ' The retrieved name becomes saved_name, so Save Record overwrites that same file.
            saved_name = PassA
            HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("Load Email", ex, addition, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Send_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Send.Click
        Focus_Object.Focus()
        ' 0 marks a normal send, so Send_Email_now checks that at least one recipient is tagged.
        ' The test button sets -1 instead.
        Test_Email_Sms_Active = 0
        Send_Email_now()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order, then hands off to Email_Send: SMTP server, login when
    ''' authentication is on, port when automatic port and SSL is off, sender address, sender name,
    ''' placeholder warning, recipients, subject, and attachment files. The first failure shows a
    ''' message and ends the send.
    ''' </summary>
    Public Sub Send_Email_now()
        Try
            Dim result As Integer
            Dim Loopy As Integer
            Dim focus1 As String
            Dim Email_check As Integer
            Dim attachment_found As String
            Dim counter1 As Integer
            focus_hidden.Focus()
            If Len(Smtp_server_D) = 0 Then
                MsgBox("Unable to create any emails because the SMTP setup has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Database Variables' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' When authentication is on, an empty username or password sets result to -1, and one
            ' message covers both cases.
            If Server_Authentication_D = -1 Then
                If Len(Mail_User_Name_D) = 0 Then
                    result = -1
                End If
                If Len(Mail_Password_D) = 0 Then
                    result = -1
                End If
                If result = -1 Then
                    MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Database Variables' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            If Auto_Port_SSL_D = 0 Then
                If Port_D = 0 Then
                    MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Database Variables' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            If Len(Email_Address_D) = 0 Then
                MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Database Variables' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Email_Name_D) = 0 Then
                MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Database Variables' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' For the To and Bcc modes the placeholders cannot be personalised. result is reused
            ' here to hold the MsgBox answer, and choosing No cancels.
            If Send_Method.SelectedIndex > 0 Then
                If InStr(Email_Text.Text, "[Surname]") <> 0 Or InStr(Email_Text.Text, "[Given]") <> 0 Then
                    result = MsgBox("You have chosen to send a single email to all selected people using the 'To' or 'Bcc' fields of the email, in this mode the replacement fields Surname & Given will not work, using these replacement fields only work when sending individual emails." & Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If result = vbNo Then Exit Sub
                End If
            End If

            ' A test send skips the recipient check, because its address comes from the test
            ' dialog through PassA.
            If Test_Email_Sms_Active = -1 Then

            Else
                Email_check = 0

                ' A grid is searched only when its Include box is checked. The lists are searched
                ' only if no contact is tagged, so one tagged row in either grid is enough.
                If Include_Contacts.Checked Then
                    For Loopy = 0 To Contact_list.RowCount - 1
                        If Contact_list.Item(0, Loopy).Value = True Then
                            Email_check = -1
                            Exit For
                        End If
                    Next Loopy
                End If
                If Include_Lists.Checked Then
                    If Email_check = 0 Then
                        For Loopy = 0 To Group_List.RowCount - 1
                            If Group_List.Item(0, Loopy).Value = True Then
                                Email_check = -1
                                Exit For
                            End If
                        Next Loopy
                    End If
                End If
                If Email_check = 0 Then
                    MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

            End If

100:

            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If

            ' Every attachment path must still exist on disk. The first missing file ends the send
            ' and names that path.
            If Email_Attachment.Attachment_list.Items.Count > 0 Then
                counter1 = Email_Attachment.Attachment_list.Items.Count - 1
                For Loopy = 0 To counter1
                    attachment_found = Email_Attachment.Attachment_list.Items(Loopy).ToString
                    If System.IO.File.Exists(attachment_found) = False Then
                        MsgBox("The attachment '" & attachment_found & " cannot be found on this computer." & Carriage_R_D & "Please remove this attachment or place back the file into the attachment location before creating this email.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
            End If


            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""

            ' Both the HTML and plain-text versions of the body go into shared globals for the
            ' Email_Send dialog to read. They are cleared first because Save writes into the
            ' string passed in.
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)

            Dim Email_Send1 = New Email_Send
            ' Email_Send runs modally with this form as owner and reports failures through
            ' email_error_occured. A value of -1 leads to the error report window.
            Email_Send1.ShowDialog(Me)

            If email_error_occured = -1 Then
                MsgBox("The emails have been sent, at least one email had an error in sending, the next window will give a report of the email(s) that failed", MsgBoxStyle.Information, Pc)
                Email_Send_Error.ShowDialog()
            Else
                MsgBox("Success - Emails have been sent", MsgBoxStyle.Information, Pc)
            End If
            ' The flag is reset only after a send that got this far. An earlier exit leaves it as
            ' it was until the next Send or Test click sets it again.
            Test_Email_Sms_Active = 0
        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("Email Create", ex, addition, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Attachments_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Attachments.Click
        Email_Attachment.ShowDialog()
        If Email_Attachment.Attachment_list.Items.Count = 0 Then
            ' The toolbar icon shows whether any attachments are listed after the dialog closes.
            ToolStripButton_Attachments.Image = My.Resources.Attachment_none
        Else
            ToolStripButton_Attachments.Image = My.Resources.Attachment_active
        End If
    End Sub

    Private Sub Include_Lists_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Lists.CheckedChanged
        If Include_Lists.Checked = True Then
            Group_List.Enabled = True
        Else
            Group_List.Enabled = False
        End If
        ' Both Include handlers enable or disable their grid and pass it to Turn_user_Grid_on_off.
        ' Send_Email_now and work_out_tag also read these check boxes to decide which grid counts.
        Turn_user_Grid_on_off(Group_List)
    End Sub


    Private Sub Include_Contacts_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Contacts.CheckedChanged
        If Include_Contacts.Checked = True Then
            Contact_list.Enabled = True
        Else
            Contact_list.Enabled = False
        End If
        Turn_user_Grid_on_off(Contact_list)
    End Sub


    Private Sub ToolStripButton2_History_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_History.Click
        Email_History.ShowDialog()
    End Sub

    Private Sub ToolStripDropDown_HyperLink_Click(sender As Object, e As EventArgs) Handles ToolStripDropDown_HyperLink.Click
        ' Edit is enabled when the caret is on a hypertext link or a document link, and Create
        ' only when it is on neither, so exactly one of the two is enabled.
        Edit_hyperlink.Enabled = Not (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)
        Create_Hyperlink.Enabled = Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing
    End Sub

    Private Sub ToolStripButton_test_Click(sender As Object, e As EventArgs) Handles ToolStripButton_test.Click
        If Len(Email_Text.Text) = 0 Or Len(Subject.Text) = 0 Then
            MsgBox("Please enter in a message and subject to send first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' PassA is preset to the sender address before the test dialog opens. For this dialog a
        ' pass1 of -1 means go ahead, the opposite of the save and retrieve dialogs.
        PassA = Email_Address_D
        Email_Send_Test.ShowDialog()
        If pass1 = -1 Then
            Test_Email_Sms_Active = -1
            Send_Email_now()
        End If
    End Sub

    Private Sub Available_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_list.SelectedIndexChanged
        ' Loads the selected record file into Group_List. With On Error Resume Next, a failing
        ' record or file operation is skipped instead of stopping the load.
        On Error Resume Next
        If Available_list.SelectedIndex > -1 Then
            family_display = 0
            Group_List.Rows.Clear()
            Dim start1 As String

            start1 = lists_path & ComboItemD9(Available_list, Available_list.SelectedIndex)
            ' File number 1 is opened for random access with the record length of Com_Send, so
            ' each FileGet reads exactly one record.
            FileOpen(1, start1, OpenMode.Random, OpenAccess.Read, , Len(Com_Send))
            Dim total As Integer
            ' The record count is the file length divided by the record length. A 1200-byte file
            ' with 120-byte records gives 10, read below as records 1 to 10.
            total = (LOF(1) / Len(Com_Send))

            For counter As Integer = 1 To total
                FileGet(1, Com_Send, counter)
                Dim Send_tag As Integer
                Dim Send_family As Integer
                Dim Send_type As String
                Dim Send_name As String
                Dim Send_surname As String
                Dim Send_data As String

                Send_tag = Com_Send.tag
                Send_family = Com_Send.family_group
                Send_type = Trim(Com_Send.E_type)
                Send_name = Trim(Com_Send.E_Name)
                Send_surname = Trim(Com_Send.E_Surname)
                Send_data = Trim(Com_Send.E_Data)

                ' A name whose first character code is 0 is treated as empty.
                If Asc(Send_name) = 0 Then
                    Send_name = ""
                End If
                ' Family records get " Family" added to the surname. Their flag goes into column
                ' 5, which the Given button checks.
                If Send_family = True Then
                    Send_surname = Send_surname & " Family"
                End If
                ' The column order is tag, surname, given name, type, address and family flag. The
                ' click handler and Send_Email_now use column 0 for the tag, and the click handler
                ' uses column 4 for the address.
                Group_List.Rows.Add(Send_tag, Send_surname, Send_name, Send_type, Send_data, Send_family)
            Next counter
            FileClose(1)
            ' The tagged count is rebuilt because the previous list's rows have just been
            ' replaced.
            work_out_tag()
        End If
    End Sub


    ''' <summary>
    ''' Recounts tagged rows from scratch, counting only grids whose Include box is checked. Three
    ''' tagged contacts and five tagged list rows give "Tagged Amount = 8".
    ''' </summary>
    Public Sub work_out_tag()
        Dim total As Integer
        Dim counter As Integer

        Try
            total = 0
            If Include_Contacts.Checked Then
                For counter = 0 To Contact_list.Rows.Count - 1
                    If Contact_list.Rows(counter).Cells(0).Value = True Then
                        total = total + 1
                    End If
                Next
            End If
            If Include_Lists.Checked Then
                For counter = 0 To Group_List.Rows.Count - 1
                    If Group_List.Rows(counter).Cells(0).Value = True Then
                        total = total + 1
                    End If
                Next
            End If
            Tagged_amount = total
            tag_label.Text = "Tagged Amount = " & Tagged_amount

        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("SMS Menu Work Out Tag", ex, addition, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The tag box in column 0 is toggled in code, and Tagged_amount moves by one each way, so the
    ''' label updates without a full recount.
    ''' </summary>
    Private Sub Group_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Group_List.CellContentClick
        Try
            If Group_List.Rows.Count = 0 Then Exit Sub
            If Group_List.CurrentCell.ColumnIndex = 0 Then
                If Group_List.CurrentRow.Index > -1 Then
                    ' A row with an empty address in column 4 cannot be tagged and is forced
                    ' unchecked.
                    If Len(Group_List.Item(4, Group_List.CurrentRow.Index).Value) > 0 Then
                        If Group_List.Item(0, Group_List.CurrentRow.Index).Value = False Then
                            Group_List.Item(0, Group_List.CurrentRow.Index).Value = True
                            Tagged_amount = Tagged_amount + 1
                            tag_label.Text = "Tagged Amount = " & Tagged_amount
                        Else
                            Group_List.Item(0, Group_List.CurrentRow.Index).Value = False
                            Tagged_amount = Tagged_amount - 1
                            tag_label.Text = "Tagged Amount = " & Tagged_amount
                        End If
                    Else
                        Group_List.Item(0, Group_List.CurrentRow.Index).Value = False
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Contact_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Contact_list.CellContentClick
        Try
            If Contact_list.Rows.Count = 0 Then Exit Sub
            If Contact_list.CurrentCell.ColumnIndex = 0 Then
                If Contact_list.CurrentRow.Index > -1 Then
                    ' Here column 3 holds the contact address, the field taken from comma1(7) in
                    ' load_contacts.
                    If Len(Contact_list.Item(3, Contact_list.CurrentRow.Index).Value) > 0 Then
                        If Contact_list.Item(0, Contact_list.CurrentRow.Index).Value = False Then
                            Contact_list.Item(0, Contact_list.CurrentRow.Index).Value = True
                            Tagged_amount = Tagged_amount + 1
                            tag_label.Text = "Tagged Amount = " & Tagged_amount
                        Else
                            Contact_list.Item(0, Contact_list.CurrentRow.Index).Value = False
                            Tagged_amount = Tagged_amount - 1
                            tag_label.Text = "Tagged Amount = " & Tagged_amount
                        End If
                    Else
                        Contact_list.Item(0, Contact_list.CurrentRow.Index).Value = False
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' With saved_name set, the save overwrites that file without asking. Otherwise the user is
    ''' asked for a name until it is new or they accept the existing one.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(sender As Object, e As EventArgs) Handles Tool_Save_Record.Click
        Dim result As Integer
        pass1 = 0
        result = 0
        If Len(saved_name) > 0 Then
            result = -1
        End If
        If result = 0 Then
lupe:
            Email_Save.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            If System.IO.File.Exists(Email_Path & PassA & ".Erc") Then
                ' Yes asks again for another name. No continues, and Save_Email then replaces the
                ' existing file.
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    GoTo lupe
                End If
            End If
        Else
            PassA = saved_name
        End If

        Save_Email()
    End Sub

    ''' <summary>
    ''' Builds a MailBee message from the editor and writes it to Email_Path as PassA plus ".Erc".
    ''' Callers must set PassA first.
    ''' </summary>
    Private Sub Save_Email()
        Try
            Dim myStream5 As New MailBee.SmtpMail.Smtp
            Dim related_location As String
            Dim Text2 As String

            ' Left1 is given the edit path length minus one, so a path such as "C:\Mail\Edit\"
            ' becomes "C:\Mail\Edit". That folder is used as the related-files folder for
            ' ImportRelatedFiles.
            related_location = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            myStream5.Message.Builder.RelatedFilesFolder = related_location
            Text2 = ""

            ' The editor's content is saved as HTML into Text2 and used as the message body.
            Email_Text.Save(Text2, TXTextControl.StringStreamType.HTMLFormat)
            myStream5.Message.Subject = Trim(Subject.Text)
            myStream5.BodyHtmlText = Text2
            myStream5.Message.ImportRelatedFiles(CType(1, MailBee.Mime.ImportRelatedFilesOptions))

            ' An existing file of the same name is deleted before SaveMessage writes the new one.
            If System.IO.File.Exists(Email_Path & PassA & ".Erc") Then
                Kill(Email_Path & PassA & ".Erc")
            End If

            myStream5.Message.SaveMessage(Email_Path & PassA & ".Erc")
            ' saved_name changes only after SaveMessage succeeds. On an exception, err reports it
            ' and the old name stays.
            saved_name = PassA
        Catch ex As Exception
            Dim addition As String
            addition = ""
            err("Save Email", ex, addition, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Always asks for a name, unlike Tool_Save_Record, and uses the same retry loop for names that
    ''' already exist.
    ''' </summary>
    Private Sub Tool_Save_As_Click(sender As Object, e As EventArgs) Handles Tool_Save_As.Click

lupe:
        Email_Save.ShowDialog()
        If pass1 = -1 Then
            Exit Sub
        End If
        If System.IO.File.Exists(Email_Path & PassA & ".Erc") Then
            If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                GoTo lupe
            End If
        End If

        Save_Email()
    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        ' Cut and Copy both depend on CanCopy, which reflects whether there is a selection to
        ' copy.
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

        ' set Undo and Redo item text
        Context_Undo.Text = "Undo " & Email_Text.UndoActionName
        ' The captions show the editor's name for the next undo or redo action.
        Context_Redo.Text = "Redo " & Email_Text.RedoActionName
    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Email_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Email_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        ' The editor gets focus first so the paste goes into it.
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
        Email_common.Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        Email_common.Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub Email_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Text.KeyPress
        ' Character code 13 is Enter. The paragraph values stored here are put back by
        ' Email_Text_Changed when the shared flag is -1.
        If Asc(e.KeyChar) = 13 Then
            TX_Get_Pargraph_Change_Values(Email_Text)
        End If
    End Sub
End Class
