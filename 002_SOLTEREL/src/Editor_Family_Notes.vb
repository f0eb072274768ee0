''' <summary>
''' Edits the rich-text notes of one family, one note file per entry in the People list, and saves
''' them with security, encryption and cloud bookkeeping. Choosing a People entry first saves the
''' previous file if change is -1, then loads the new file into Text_Notes, decoding it through a
''' temporary copy when its first byte is not '{'. Closing the form runs the same save.
''' Text_Notes_Changed keeps change and text_memory current and relabels the People entry when a
''' note gains or loses text. Resetting_people stops that relabel from triggering a reload.
''' </summary>
Public Class Editor_Family_Notes


    ''' <summary>
    ''' Set from pass1 on load; its only use is as the key for the family timestamp calls in the
    ''' cloud helpers.
    ''' </summary>
    Dim family_id As Integer                     'family id 
    ''' <summary>
    ''' Path of the note file now in the editor. It stays empty until the first People selection, so
    ''' that selection has nothing to save.
    ''' </summary>
    Dim last_file As String                      'last file
    ''' <summary>
    ''' -1 once Text_Notes is edited or cleared, 0 right after a file is loaded; only -1 makes the
    ''' closing and selection handlers save.
    ''' </summary>
    Dim change As Integer                        'change 
    ''' <summary>
    ''' Holds the first byte of a note file, read to tell plain RTF from encoded content.
    ''' </summary>
    Dim ch As Byte
    ''' <summary>
    ''' 1 when the current document holds real text, 0 when it is empty or only the two-character
    ''' placeholder. Text_Notes_Changed compares against it to spot the empty/non-empty change that
    ''' relabels the People entry.
    ''' </summary>
    Dim text_memory As Integer
    ''' <summary>
    ''' -1 while Text_Notes_Changed rebuilds the selected People item, making
    ''' People_SelectedIndexChanged return at once instead of saving and reloading.
    ''' </summary>
    Dim Resetting_people As Integer


    ''' <summary>
    ''' Saves the open note on close when it has unsaved edits, under the same rules as the People
    ''' handler: the read-only test must return -1 and, in security mode, the path must pass the
    ''' level check for its type. The old file and its cloud copy are deleted first, so a cleared or
    ''' placeholder-only document leaves no file behind.
    ''' </summary>
    Private Sub Editor_Family_Notes2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Save_Allowed As Boolean
        If change = -1 Then
            If Security_module.Read_only_test() = -1 Then 'this option is not read only
                Save_Allowed = True
                If security_mode = -1 Then
                    ' The letter tests search the whole path, not just the file name. A 'G' needs
                    ' level 24, a 'V' needs level 26, and a path with neither needs level 29. A
                    ' path with both letters must pass both checks.
                    If InStr(last_file, "G") > 0 And security_level(24) = 0 Then Save_Allowed = False
                    If InStr(last_file, "V") > 0 And security_level(26) = 0 Then Save_Allowed = False
                    If (InStr(last_file, "G") = 0 And InStr(last_file, "V") = 0) And security_level(29) = 0 Then Save_Allowed = False
                End If
                If Save_Allowed = True Then
                    If System.IO.File.Exists(last_file) = True Then
                        System.IO.File.Delete(last_file)
                        Delete_Cloud_Note_File(last_file)
                    End If
                    Dim Count_Spaces As Integer = 0
                    ' A two-character text whose first character is code 0 or 13 counts as empty,
                    ' so only the delete happens, not a save.
                    If Len(Text_Notes.Text) = 2 Then
                        If Asc(Left1(Text_Notes.Text, 1)) = 0 Or Asc(Left1(Text_Notes.Text, 1)) = 13 Then Count_Spaces = -1
                    End If
                    If Len(Text_Notes.Text) > 0 And Count_Spaces = 0 Then
                        Text_Notes.Save(last_file, TXTextControl.StreamType.RichTextFormat)
                        ' With Security_encryption 1 the saved RTF goes to FileEncodeAndDecode
                        ' along with the same path whose last character is replaced by 'x'; a path
                        ' ending 'notes.l' pairs with 'notes.x'.
                        If Security_encryption = 1 Then FileEncodeAndDecode(last_file, Left1(last_file, Len(last_file) - 1) & "x", 1, -1)
                        ' Cloud bookkeeping runs only after a real save: Cloud_Notes_Change_Update
                        ' first, then Cloud_Notes_Time_Stamp, which, when the cloud is active,
                        ' copies the new file to the guest edit folder.
                        Cloud_Notes_Change_Update()
                        Cloud_Notes_Time_Stamp(last_file)
                    End If
                End If
            End If
        End If
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono's ShowDialog fails on a dialog disposed while it closes
    End Sub

    Private Sub Editor_Family_Notes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key goes to LoadHelpKey together with the form's Tag.
        LoadHelpKey(e, Me.Tag)
    End Sub


    Private Sub Editor_Family_Notes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub Editor_Family_Notes2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Puts the caret in the editor once the form is visible, so typing goes straight into the
        ' note.
        Text_Notes.Focus()
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Search.Click
        Text_Notes.Find()
    End Sub

    Private Sub ToolStripButton_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Print.Click
        Text_Notes.Print("Pastoral Care Document")
    End Sub

    Private Sub ToolStripButton3_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3_Cut.Click
        Text_Notes.Cut()
    End Sub

    Private Sub ToolStripButton1_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Copy.Click
        Text_Notes.Copy()
    End Sub

    Private Sub ToolStripButton_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Paste.Click
        Text_Notes.Paste()
    End Sub

    Private Sub TextColourToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextColourToolStripMenuItem.Click
        Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Text_Notes, 1)
        Text_Notes.Focus()
    End Sub

    Private Sub Speller_Switch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Speller_Switch.Click
        ' Called with 1 here, whereas the Load handler calls it with -1.
        Spelling_Setup(Text_Notes, Speller_Switch, 1)
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        ' Shown modally, so the user dictionary is edited before Redo_spelling_check rechecks the
        ' note.
        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Text_Notes)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent creates the controls and
    ''' Scale_Mode_Rescale_Set runs after; keep the two calls bracketing the designer setup in that
    ''' order.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        'This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Reads the family id from pass1 and the family name from PassB, then selects the first People
    ''' entry to load its note.
    ''' </summary>
    Private Sub Editor_Family_Notes2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
10:         Application.DoEvents()
            Spelling_Setup(Text_Notes, Speller_Switch, -1)
            family_id = pass1


            LoadHelp(Me)
            Me.Text = "Pastoral NoteBook (" & PassB & " Family)"
            ' Setting the index raises People_SelectedIndexChanged, which loads the first note;
            ' last_file is still empty there, so no save is tried. On an empty list this
            ' assignment throws and the Catch reports it.
            People.SelectedIndex = 0

        Catch ex As Exception
            err("Editor Family Notes Load event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the note being left, then opens the note of the newly selected entry, whose path comes
    ''' from ListItemD8(People, 3, -1). In security mode a denied note shows a message instead.
    ''' last_file still becomes that path, but the same letter checks refuse any save of it.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles People.SelectedIndexChanged
        Dim memory_filename As String
        Dim Test_Letter As String
        Dim Count_Spaces As Integer
        Dim Encrypted_File As Integer
        Dim Save_Allowed As Boolean
        Try
            ' Returns at once while Text_Notes_Changed is rebuilding the selected item, so that
            ' temporary reselection neither saves nor reloads.
            If Resetting_people = -1 Then Exit Sub
            CursorBusy()
            'If file changed save
            If Len(last_file) > 0 Then
                If change = -1 Then
                    Save_Allowed = True
                    If security_mode = -1 Then
                        If InStr(last_file, "G") > 0 And security_level(24) = 0 Then Save_Allowed = False
                        If InStr(last_file, "V") > 0 And security_level(26) = 0 Then Save_Allowed = False
                        If (InStr(last_file, "G") = 0 And InStr(last_file, "V") = 0) And security_level(29) = 0 Then Save_Allowed = False
                    End If
                    If Save_Allowed = True Then
                        ' Here the security check comes before the read-only test, the reverse of
                        ' the closing handler; both must pass for the save to happen.
                        If Read_only_test() = -1 Then
                            If System.IO.File.Exists(last_file) = True Then
                                System.IO.File.Delete(last_file)
                                Delete_Cloud_Note_File(last_file)
                            End If
                            Count_Spaces = 0
                            If Len(Text_Notes.Text) = 2 Then
                                If Asc(Left1(Text_Notes.Text, 1)) = 0 Or Asc(Left1(Text_Notes.Text, 1)) = 13 Then Count_Spaces = -1
                            End If
                            If Len(Text_Notes.Text) > 0 And Count_Spaces = 0 Then
                                Text_Notes.Save(last_file, TXTextControl.StreamType.RichTextFormat)
                                If Security_encryption = 1 Then FileEncodeAndDecode(last_file, Left1(last_file, Len(last_file) - 1) & "x", 1, -1)
                                Cloud_Notes_Change_Update()
                                Cloud_Notes_Time_Stamp(last_file)
                            End If
                        End If
                    End If
                End If
            End If

110:        Text_Notes.Text = ""
            'loads new file for people selected and displays it
            memory_filename = ListItemD8(People, 3, -1)
            If security_mode = -1 Then
                ' Each denial writes a message into the editor and skips loading. The branches use
                ' the same mapping as the save checks: G to level 24, V to level 26, neither to
                ' level 29.
                If InStr(memory_filename, "G") > 0 And security_level(24) = 0 Then
                    Text_Notes.Text = "Unable to display any Family Notes as your security access does not allow this."
                    GoTo exit_open
                End If
                If InStr(memory_filename, "V") > 0 And security_level(26) = 0 Then
                    Text_Notes.Text = "Unable to display any Visitation Notes as your security access does not allow this."
                    GoTo exit_open
                End If
                If InStr(memory_filename, "V") = 0 And InStr(memory_filename, "G") = 0 And security_level(29) = 0 Then
                    Text_Notes.Text = "Unable to display any Personal Notes as your security access does not allow this."
                    GoTo exit_open
                End If
            End If
            ' Reset before the load; a missing file leaves text_memory 0 and the editor empty.
            text_memory = 0
            If System.IO.File.Exists(memory_filename) Then
                FileOpen(1, memory_filename, OpenMode.Binary, OpenAccess.Read)
                'checks to see if file has anything in it
                If LOF(1) > 0 Then
                    FileGet(1, ch, 1)
                    Test_Letter = Chr(ch)
                    FileClose(1)
                    Encrypted_File = 0
                    ' RTF begins with '{', so any other first byte is taken as encoded content.
                    If Test_Letter <> "{" Then
                        'File is encrypted
                        Call FileEncodeAndDecode(memory_filename, Left1(memory_filename, Len(memory_filename) - 1) & "x", 0, 1)
                        memory_filename = Left1(memory_filename, Len(memory_filename) - 1) & "x"
                        Encrypted_File = -1
                    End If
                    Text_Notes.Load(memory_filename, TXTextControl.StreamType.RichTextFormat)
                    ' The temporary copy is deleted, ignoring failures. memory_filename is then
                    ' rebuilt with 'l' as its last character, so last_file no longer names the
                    ' deleted copy.
                    If Encrypted_File = -1 Then
                        Try
                            System.IO.File.Delete(memory_filename)
                        Catch Ex As Exception
                        End Try
                        memory_filename = Left1(memory_filename, Len(memory_filename) - 1) & "l"
                    End If
                End If
                ' The two-character placeholder (first code 0 or 13) is cleared, so text_memory
                ' and the People label treat the note as empty.
                If Len(Text_Notes.Text) = 2 Then
                    If Asc(Left1(Text_Notes.Text, 1)) = 0 Or Asc(Left1(Text_Notes.Text, 1)) = 13 Then Text_Notes.Text = ""
                End If
                If Len(Text_Notes.Text) = 0 Then
                    text_memory = 0
                Else
                    text_memory = 1
                End If
                ' Closes channel 1 on the zero-length path, where the earlier close was skipped.
                FileClose(1)
            End If
' The security branches jump here, so a denied path still becomes last_file and change is reset.
exit_open:  'drops here if security set off
120:        EnableToolbarButtons()
            last_file = memory_filename
            ' Clearing change after the load means the freshly opened note is treated as unedited
            ' until the user changes it.
            change = 0

            Text_Notes.Focus()
            CursorFree()


        Catch ex As Exception
            err("Editor Family Notes people change", ex, "", 0)
        End Try
    End Sub


    Private Sub ToolStripButton_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Clear.Click
        ' After confirmation the editor is emptied and change is set. The next save then deletes
        ' the note file and its cloud copy and writes nothing, because the text is empty.
        If MsgBox("Please confirm that you wish to 'Clear' this document", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        Text_Notes.Text = ""
        change = -1
    End Sub

    ''' <summary>
    ''' Marks the note as changed on every edit and keeps the People label in step with whether the
    ''' note has text. Going from empty to non-empty relabels the entry with ' (Notes)' appended.
    ''' Going back to empty relabels it with the plain name from ListItemD8(People, 2, -1).
    ''' text_memory records which state was last applied, so each relabel happens once per change of
    ''' state.
    ''' </summary>
    Private Sub Text_Notes_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Notes.Changed
        Dim Memory_Name As String
        Dim item As Integer
        Dim Count_Spaces As Integer
        Dim Memory1 As Integer
        Dim Memory2, Memory3 As String
        Try
            EnableToolbarButtons()
            change = -1
            If text_memory = 0 Then
                'text has been empty
                'Earlier function checked for double spaces so if there is waste text over 2 bytes it is real text and should be saved
                Count_Spaces = 0
                ' A two-character text starting with code 0 or 13 is reset to empty and not
                ' treated as new text.
                If Len(Text_Notes.Text) = 2 Then
                    If Asc(Left1(Text_Notes.Text, 1)) = 0 Or Asc(Left1(Text_Notes.Text, 1)) = 13 Then
                        Text_Notes.Text = ""
                        Count_Spaces = -1
                    End If
                End If
                If Len(Text_Notes.Text) > 0 And Count_Spaces = 0 Then
                    ' The flag stops People_SelectedIndexChanged from saving and reloading during
                    ' the item swap below.
                    Resetting_people = -1
                    Memory_Name = ListItemD8(People, 2, -1) & " (Notes)"
                    item = People.SelectedIndex
                    Memory1 = CType(People.Items(People.SelectedIndex), ItemData4).Value1
                    Memory2 = CType(People.Items(People.SelectedIndex), ItemData4).Value2
                    Memory3 = CType(People.Items(People.SelectedIndex), ItemData4).Value3
                    ' Swaps in a new ItemData4 with the new label and the same three values at the
                    ' same position. Example with three items and index 1 selected: RemoveAt
                    ' leaves two, and Add puts the new item at index 2. Selecting it and inserting
                    ' SelectedItem at 1 gives four items, with the new one at 1 and 3. Removing
                    ' index 3 and reselecting 1 leaves three items with the new label at 1.
                    People.Items.RemoveAt(People.SelectedIndex)
                    People.Items.Add(New ItemData4(Memory_Name, Memory1, Memory2, Memory3))
                    People.SelectedIndex = People.Items.Count - 1
                    People.Items.Insert(item, People.SelectedItem)
                    People.Items.RemoveAt(People.Items.Count - 1)
                    People.SelectedIndex = item
                    text_memory = 1
                    Resetting_people = 0
                    People.Refresh()
                End If
            Else
                'if there was text in the document and it is deleted check to see if _ is needed
                Count_Spaces = 0
                If Len(Text_Notes.Text) = 2 Then
                    If Asc(Left1(Text_Notes.Text, 1)) = 0 Or Asc(Left1(Text_Notes.Text, 1)) = 13 Then  'empty
                        Count_Spaces = -1
                    End If
                End If
                ' Trim lets whitespace-only text count as empty here, unlike the empty-to-text
                ' branch.
                If Len(Trim(Text_Notes.Text)) = 0 Or Count_Spaces = -1 Then
                    Resetting_people = -1
                    ' Uses the name from ListItemD8 without a suffix, then repeats the same
                    ' position-preserving swap as above.
                    Memory_Name = ListItemD8(People, 2, -1)
                    item = People.SelectedIndex
                    Memory1 = CType(People.Items(People.SelectedIndex), ItemData4).Value1
                    Memory2 = CType(People.Items(People.SelectedIndex), ItemData4).Value2
                    Memory3 = CType(People.Items(People.SelectedIndex), ItemData4).Value3
                    People.Items.RemoveAt(People.SelectedIndex)
                    People.Items.Add(New ItemData4(Memory_Name, Memory1, Memory2, Memory3))
                    People.SelectedIndex = People.Items.Count - 1
                    People.Items.Insert(item, People.SelectedItem)
                    People.Items.RemoveAt(People.Items.Count - 1)
                    People.SelectedIndex = item
                    text_memory = 0
                    Resetting_people = 0
                    People.Refresh()
                End If
            End If
        Catch ex As Exception
            err("Editor Family Notes text change", ex, "", 0)
        End Try
    End Sub

    Private Sub Text_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Notes.Click
    End Sub

    ''' <summary>
    ''' Chooses the timestamp area from the path: 'G' gives family area 27, 'V' gives 28, and any
    ''' other path is taken as a person's note in area 26. For a person, the id is read from the
    ''' file name after the last backslash with its last three characters removed. A name of
    ''' '57.abc' gives '57.', and Val returns 57. Exceptions are caught and ignored.
    ''' </summary>
    Public Sub Cloud_Notes_Time_Stamp(ByVal last_file As String)
        Dim p_id As Integer
        Try
            If InStr(last_file, "G") > 0 Then
                Cloud_Stamp = Family_Groups_TimeStamp(family_id, 27)
                Update_Family_Cloud_Notes(last_file, Cloud_Stamp, 27)
                Exit Sub
            End If
            If InStr(last_file, "V") > 0 Then
                Cloud_Stamp = Family_Groups_TimeStamp(family_id, 28)
                Update_Family_Cloud_Notes(last_file, Cloud_Stamp, 28)
                Exit Sub
            End If
            Dim Individual_Start As String = ""
            ' Scans from the end for the last backslash and keeps what follows it, the bare file
            ' name.
            For loop1 = Len(last_file) To 1 Step -1
                If Mid(last_file, loop1, 1) = "\" Then
                    Individual_Start = Mid(last_file, loop1 + 1, Len(last_file) - loop1 + 1)
                    Exit For
                End If
            Next
            p_id = Val(Left1(Individual_Start, Len(Individual_Start) - 3))
            Cloud_Stamp = Individual_Groups_TimeStamp(p_id, 26)
            Update_Individual_Cloud_Notes(last_file, Cloud_Stamp, p_id)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Update_Family_Cloud_Notes(ByVal last_file As String, ByVal Cloud_Stamp As String, ByVal typ As String)
        Dim Dropbox_only As String
        If Cloud_Active = True Then
            Dropbox_only = ""
            For loop1 = Len(last_file) To 1 Step -1
                If Mid(last_file, loop1, 1) = "\" Then
                    Dropbox_only = Mid(last_file, loop1 + 1, Len(last_file) - loop1 + 1)
                    Exit For
                End If
            Next
            Cloud_Data = "Add," & Dropbox_only
            Cloud_Area = typ
            Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
            FileCopy(last_file, Drop_Box_Guest_Edit_File_Folder & Dropbox_only)
            Update_Cloud_File = True
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the family version, with the area fixed at '26'. The Cloud_Stamp passed in is
    ''' replaced by a fresh Individual_Groups_TimeStamp for p_id before use.
    ''' </summary>
    Public Sub Update_Individual_Cloud_Notes(ByVal last_file As String, ByVal Cloud_Stamp As String, ByVal p_id As Integer)
        Dim Dropbox_only As String
        If Cloud_Active = True Then
            Dropbox_only = ""
            For loop1 = Len(last_file) To 1 Step -1
                If Mid(last_file, loop1, 1) = "\" Then
                    Dropbox_only = Mid(last_file, loop1 + 1, Len(last_file) - loop1 + 1)
                    Exit For
                End If
            Next
            Cloud_Data = "Add," & Dropbox_only
            Cloud_Area = "26"
            Cloud_Stamp = Individual_Groups_TimeStamp(p_id, 26)
            Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, p_id)
            FileCopy(last_file, Drop_Box_Guest_Edit_File_Folder & Dropbox_only)
            Update_Cloud_File = True
        End If
    End Sub

    Public Sub Delete_Cloud_Note_File(ByVal last_file As String)
        Dim Dropbox_only As String
        Dim Typ As String
        Dim Individual As Boolean
        Dim p_id As Integer
        If Len(last_file) = 0 Then Exit Sub
        If Cloud_Active = True Then
            Typ = ""
            Dropbox_only = ""
            For loop1 = Len(last_file) To 1 Step -1
                If Mid(last_file, loop1, 1) = "\" Then
                    Dropbox_only = Mid(last_file, loop1 + 1, Len(last_file) - loop1 + 1)
                    Exit For
                End If
            Next
            If InStr(last_file, "G") > 0 Then
                ' Individual True selects the family-record branch below.
                Individual = True
                Typ = "27"
            End If
            If InStr(last_file, "V") > 0 Then
                Individual = True
                Typ = "28"
            End If
            If Individual = True Then
                Cloud_Stamp = ""
                Cloud_Area = Typ
                Cloud_Data = "Delete," & Dropbox_only
                Cloud_Stamp = Family_Groups_TimeStamp(family_id, Val(Typ))
                Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
            Else
                Cloud_Stamp = ""
                Cloud_Area = "26"
                Cloud_Data = "Delete," & Dropbox_only
                ' Four characters are removed here but three in Cloud_Notes_Time_Stamp. For
                ' '57.abc' this gives '57', so Val returns 57 in both places.
                p_id = Val(Left1(Dropbox_only, Len(Dropbox_only) - 4))
                Cloud_Stamp = Individual_Groups_TimeStamp(p_id, 26)
                Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, p_id)
            End If
            ' The guest folder copy is removed only if present, so a note that was never mirrored
            ' raises no error here.
            If System.IO.File.Exists(Drop_Box_Guest_Edit_File_Folder & Dropbox_only) = True Then System.IO.File.Delete(Drop_Box_Guest_Edit_File_Folder & Dropbox_only)
            Update_Cloud_File = True
        End If
    End Sub


    ''' <summary>
    ''' Cut and Copy follow whether there is a selection to copy, Paste follows whether the control
    ''' can paste, and Clear and Search follow whether any text exists. It is called after edits,
    ''' focus and caret moves, so the toolbar tracks the editor.
    ''' </summary>
    Public Sub EnableToolbarButtons()
        ToolStripButton3_Cut.Enabled = Text_Notes.CanCopy
        ToolStripButton1_Copy.Enabled = Text_Notes.CanCopy
        ToolStripButton_Paste.Enabled = Text_Notes.CanPaste
        If Len(Text_Notes.Text) > 0 Then
            ToolStripButton_Clear.Enabled = True
            ToolStripButton_Search.Enabled = True
        Else
            ToolStripButton_Clear.Enabled = False
            ToolStripButton_Search.Enabled = False
        End If
    End Sub

    Private Sub Text_Notes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Notes.GotFocus
        EnableToolbarButtons()
    End Sub

    Private Sub Text_Notes_InputPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Notes.InputPositionChanged
        EnableToolbarButtons()
    End Sub

    ''' <summary>
    ''' Recomputes the context menu state each time it opens, as EnableToolbarButtons does for the
    ''' toolbar. It also sets Undo and Redo, whose labels name the action they would undo or redo.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        Context_Cut.Enabled = Text_Notes.CanCopy
        Context_Copy.Enabled = Text_Notes.CanCopy
        Context_Paste.Enabled = Text_Notes.CanPaste
        Context_Undo.Enabled = Text_Notes.CanUndo
        Context_Redo.Enabled = Text_Notes.CanRedo
        If Len(Text_Notes.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If
        Context_Undo.Text = "Undo " & Text_Notes.UndoActionName
        Context_Redo.Text = "Redo " & Text_Notes.RedoActionName

    End Sub
    Private Sub Context_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Cut.Click
        Text_Notes.Cut()
    End Sub

    Private Sub Context_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Copy.Click
        Text_Notes.Copy()
    End Sub

    Private Sub Context_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Paste.Click
        Text_Notes.Focus()
        Text_Notes.Paste()
    End Sub

    Private Sub Context_Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Undo.Click
        Text_Notes.Undo()
    End Sub

    Private Sub Context_Redo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Redo.Click
        Text_Notes.Redo()
    End Sub

    Private Sub Context_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Search.Click
        Text_Notes.Find()
    End Sub

    Private Sub Context_Colour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Colour.Click
        Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()
    End Sub

    Private Sub Context_Background_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Text_Notes, 1)
        Text_Notes.Focus()
    End Sub
End Class
