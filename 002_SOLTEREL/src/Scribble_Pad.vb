' Gives the user a single persistent notes document, edited in a TX Text Control, that is read
' from Scribble_Pad.dat under Global_Path on Load and written back on FormClosing only when the
' change flag shows an edit. The Changed, GotFocus and InputPositionChanged events keep the
' toolbar buttons in step with the selection and content, and the context menu recomputes its own
' states each time it opens. A combo box stores whether the pad appears at startup, through the
' shared scribble_pad_mode value and the Tbl_Startup settings, with the loading flag stopping
' Load's own selection from being saved.
Imports System.ComponentModel
Imports System.IO

Public Class Scribble_Pad

    ''' <summary>
    ''' Edit flag using VB booleans: -1 once Text_Notes raises Changed, 0 after Load finishes, and
    ''' only -1 causes a save on close.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Set to -1 while Load fills the combo box, so SelectedIndexChanged ignores the programmatic
    ''' selection, and set to 0 once setup completes.
    ''' </summary>
    Dim loading As Integer

    ''' <summary>
    ''' The old file is deleted before saving, so an emptied document leaves no file at all, and the
    ''' next Load then starts blank.
    ''' </summary>
    Private Sub Scribble_Pad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' write to file

            If change = -1 Then

                Dim path As String = Global_Path & "Scribble_Pad.dat"

                If File.Exists(path) = True Then
                    File.Delete(path)
                End If

                If Len(Text_Notes.Text) > 0 Then

                    Text_Notes.Save(path, TXTextControl.StreamType.InternalUnicodeFormat)

                End If

            End If

            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown

        Catch ex As Exception

            Dim Err_mod As String = ""
            ' Both the success path and the error path queue Dispose, so the form is released
            ' whether or not the save throws.
            err("Scribble Pad Save", ex, Err_mod, 0)
            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown

        End Try

    End Sub

    Private Sub Scribble_Pad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' The two scaling calls bracket InitializeComponent, so the first acts on the form before
        ' its controls exist and the second after they are built.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)


    End Sub
    Private Sub Scribble_Pad_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            ToolStripComboBox1.Items.Add("Don't show on Pastoral Care Startup")
            ToolStripComboBox1.Items.Add("Show on Pastoral Care Startup")

            ' Must be set before SelectedIndex is assigned below, because that assignment raises
            ' SelectedIndexChanged, which would otherwise write the setting back to Tbl_Startup.
            loading = -1

            ' Any non-zero mode, for example -1, selects index 1, "Show on Pastoral Care Startup".
            If scribble_pad_mode = 0 Then
                ToolStripComboBox1.SelectedIndex = 0
            Else
                ToolStripComboBox1.SelectedIndex = 1
            End If

            Spelling_Setup(Text_Notes, Speller_Switch, True)

            ' read from file

            Dim path As String = Global_Path & "Scribble_Pad.dat"

            ' With no file the control stays empty, which is the state a first run or a cleared
            ' pad produces.
            If File.Exists(path) = True Then
                Text_Notes.Load(path, TXTextControl.StreamType.InternalUnicodeFormat)
            End If

            ' The page is fixed at A4, 210 by 297 mm, with 10 mm margins, and this is reapplied
            ' after Load for every file.
            Text_Notes.PageUnit = TXTextControl.MeasuringUnit.Millimeter

            Text_Notes.PageMargins.Left = 10
            Text_Notes.PageMargins.Right = 10
            Text_Notes.PageMargins.Bottom = 10
            Text_Notes.PageMargins.Top = 10

            Text_Notes.PageSize.Width = 210
            Text_Notes.PageSize.Height = 297

            EnableToolbarButtons()

            LoadHelp(Me)

            ' Clearing change here discards any edit flag raised while the file loaded and the
            ' page was set up, so simply opening and closing the pad does not rewrite the file.
            loading = 0
            change = 0


        Catch ex As Exception

            Dim Err_mod As String = ""
            err("Scribble load", ex, Err_mod, 0)
            ' A failed load closes the form, and FormClosing then runs with change still at its
            ' default of 0, so nothing is saved.
            Me.Close()


        End Try

    End Sub
    Private Sub Scribble_Pad_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Text_Notes.Focus()
        CursorFree()
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Print_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Print.Click

        Text_Notes.Print("Pastoral Care Document")

    End Sub

    Private Sub ToolStripButton_Search_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Search.Click

        Text_Notes.Find()

    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click

        Spelling_Setup(Text_Notes, Speller_Switch, 1)

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

        Startup_Background.TxSpellChecker1.OptionsDialog()

    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click

        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Text_Notes)


    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Text_Notes, 1)
        Text_Notes.Focus()
    End Sub

    Private Sub ToolStripButton3_Cut_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Cut.Click

        Text_Notes.Cut()

    End Sub

    Private Sub ToolStripButton1_Copy_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Copy.Click

        Text_Notes.Copy()

    End Sub

    Private Sub ToolStripButton_Paste_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Paste.Click

        Text_Notes.Paste()

    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click

        LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Text_Notes_Changed(sender As Object, e As EventArgs)

    End Sub

    Private Sub Text_Notes_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click

        Dim image As TXTextControl.Image

        Email_Image.ShowDialog()

        ' pass1 of zero ends here with nothing inserted; otherwise PassA is used as the image file
        ' to insert.
        If pass1 = 0 Then Exit Sub

        image = New TXTextControl.Image()
        image.FileName = PassA
        image.SaveMode = TXTextControl.ImageSaveMode.UseAlternativeText
        Text_Notes.Images.Add(image, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.AsCharacter)

    End Sub

    ''' <summary>
    ''' Restores the paragraph values captured by the Enter key handler below when the shared
    ''' TX_Text_Control_Paragraph_Change flag is set, then marks the pad as edited.
    ''' </summary>
    Private Sub Text_Notes_Changed1(sender As Object, e As EventArgs) Handles Text_Notes.Changed

        If TX_Text_Control_Paragraph_Change = True Then

            TX_Restore_Pargraph_Change_Values(Text_Notes)

        End If


        EnableToolbarButtons()
        change = -1

    End Sub

    Private Sub Text_Notes_ImageMoved1(sender As Object, e As TXTextControl.ImageEventArgs) Handles Text_Notes.ImageMoved

        Text_Notes.Refresh()

    End Sub

    Private Sub ToolStripButton_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Clear.Click
        Dim response As Integer

        response = MsgBox("Please confirm that you wish to 'Clear' this document", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)

        ' Any answer other than No is treated as confirmation.
        If response <> vbNo Then

            Text_Notes.Text = ""

        End If

    End Sub

    Private Sub ToolStripComboBox1_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    ''' <summary>
    ''' Maps index 0 to 0 and index 1 to -1, updates scribble_pad_mode in memory, and persists it
    ''' through the open, edit and save sequence on Tbl_Startup, which must run in that order.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Dim value As Integer

        If loading <> -1 Then

            If ToolStripComboBox1.SelectedIndex = 0 Then
                value = 0
            Else
                value = -1
            End If

            OpenGSE("Tbl_Startup")

            EditGSE("Scribble_pad", 0, value)

            scribble_pad_mode = value

            SaveGSE()

        End If


    End Sub

    Private Sub ToolStrip3_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip3.ItemClicked

    End Sub
    ''' <summary>
    ''' Cut and Copy follow CanCopy, so both are enabled only when there is a selection, while Clear
    ''' and Search are enabled only when the text is non-empty.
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
    Private Sub Text_Notes_GotFocus(sender As Object, e As EventArgs) Handles Text_Notes.GotFocus

        EnableToolbarButtons()

    End Sub

    Private Sub Text_Notes_InputPositionChanged(sender As Object, e As EventArgs) Handles Text_Notes.InputPositionChanged

        EnableToolbarButtons()


    End Sub

    ''' <summary>
    ''' Menu states are recomputed each time the menu opens rather than tracked, so they always
    ''' reflect the control at that moment.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening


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


        ' The labels name the pending action, for example "Undo " followed by the control's
        ' UndoActionName.
        Context_Undo.Text = "Undo " & Text_Notes.UndoActionName
        Context_Redo.Text = "Redo " & Text_Notes.RedoActionName


    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click

        Text_Notes.Cut()

    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click

        Text_Notes.Copy()

    End Sub

    ''' <summary>
    ''' Focus is moved back to the text control before pasting, since the click comes from the
    ''' context menu.
    ''' </summary>
    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click

        Text_Notes.Focus()

        Text_Notes.Paste()


    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click

        Text_Notes.Undo()


    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click

        Text_Notes.Redo()

    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click

        Text_Notes.Find()

    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As EventArgs) Handles Context_Colour.Click

        Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()

    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click

        Set_TextControl_Colour(Text_Notes, 1)
        Text_Notes.Focus()

    End Sub

    Private Sub Text_Notes_Click_1(sender As Object, e As EventArgs) Handles Text_Notes.Click

    End Sub

    Private Sub Text_Notes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Text_Notes.KeyPress
        ' Keys.Enter is 13, the carriage-return character, so the paragraph values are captured
        ' just before Enter starts a new paragraph and the following Changed event can restore
        ' them.
        If Asc(e.KeyChar) = Keys.Enter Then

            TX_Get_Pargraph_Change_Values(Text_Notes)

        End If
    End Sub

End Class
