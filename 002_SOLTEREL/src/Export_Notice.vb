''' <summary>
''' A form for editing one rich-text notice that is kept in the file Notice.dat in the
''' Directory_Setup folder. Load reads that file if it exists, sets an A4 page, refreshes the
''' toolbar and then clears the change flag. After that, every Changed event sets the flag again. On
''' closing, the file is rewritten only when the flag is set. The toolbar, the context menu and the
''' key handler all act on the one Text_Notes control. Toolbar buttons are re-enabled from the
''' control's current selection, clipboard and text whenever it changes, gains focus or moves its
''' input position.
''' </summary>
Public Class Export_Notice
    ''' <summary>
    ''' Set to -1 (the VB value of True) by the Changed handler and back to 0 at the end of Load.
    ''' FormClosing saves only while it is -1.
    ''' </summary>
    Dim change As Integer
    Dim loading As Integer

    ''' <summary>
    ''' The old file is deleted before any save. If the editor is empty, nothing is written, so the
    ''' next Load finds no file and starts blank. If nothing changed since Load, the file is left
    ''' untouched.
    ''' </summary>
    Private Sub Scribble_Pad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If change = -1 Then
                Dim filespec1 As String = Directory_Setup & "Notice.dat"

                If IO.File.Exists(filespec1) Then
                    IO.File.Delete(filespec1)
                End If

                If Len(Text_Notes.Text) > 0 Then Text_Notes.Save(filespec1, TXTextControl.StreamType.InternalFormat)
            End If
            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown

        Catch ex As Exception
            Dim strMessage As String = ""

            ' Errors go through Error_Control.err with an empty message. Disposal is still
            ' scheduled, so a failed save does not keep the form alive.
            Error_Control.err("Export Notice editor save", ex, strMessage, 0)
            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
        End Try
    End Sub
    Private Sub Scribble_Pad_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' The form's Tag is the value handed to both help routines, here for key presses and to
        ' LoadHelpButton for the Help button.
        Call LoadHelpKey(e, CStr(Tag))
    End Sub
    Public Sub New()
        ' The scaling work is split around InitializeComponent, with one call before the designer
        ' builds the controls and one after.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Scribble_Pad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            loading = -1
            Spelling_Setup(Text_Notes, Speller_Switch, -1)

            ' This must be the same path FormClosing writes, or saved notices would not reload.
            Dim filespec1 As String = Directory_Setup & "Notice.dat"

            If IO.File.Exists(filespec1) Then
                Text_Notes.Load(filespec1, TXTextControl.StreamType.InternalFormat)
            End If

            ' The unit is set first so that the margin and size numbers below are read as
            ' millimetres. That gives 10 mm margins on a 210 × 297 mm page, which is A4 portrait.
            ' The setup runs on every open, after the file load.
            Text_Notes.PageUnit = TXTextControl.MeasuringUnit.Millimeter
            Text_Notes.PageMargins.Left = 10
            Text_Notes.PageMargins.Right = 10
            Text_Notes.PageMargins.Bottom = 10
            Text_Notes.PageMargins.Top = 10

            Text_Notes.PageSize.Width = 210
            Text_Notes.PageSize.Height = 297

            Call EnableToolbarButtons()
            Call LoadHelp(Me)

            ' These flags are cleared last, so any Changed events raised while loading and setting
            ' up the page do not count as an edit.
            loading = 0
            change = 0
        Catch ex As Exception
            Dim strMessage As String = ""

            Error_Control.err("Export Notice editor load", ex, strMessage, 0)
            ' Close runs FormClosing, which schedules the disposal of this form.
            Close()
        End Try
    End Sub
    Private Sub Scribble_Pad_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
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
        ' Spelling is re-checked after the user dictionary is edited, so marks reflect words added
        ' or removed there.
        Spelling_User_Edit.ShowDialog()
        Call Redo_spelling_check(Text_Notes)
    End Sub
    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        Call Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()
    End Sub
    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Call Set_TextControl_Colour(Text_Notes, 1)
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
        Call LoadHelpButton(CStr(Tag))
    End Sub
    Private Sub Text_Notes_Changed(sender As Object, e As EventArgs)
    End Sub
    Private Sub Text_Notes_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click
        Dim img As TXTextControl.Image

        ' pass1 and PassA are read after the dialog returns. A nonzero pass1 gates the insertion,
        ' and PassA supplies the image file name.
        Email_Image.ShowDialog()

        If pass1 <> 0 Then
            img = New TXTextControl.Image
            img.FileName = PassA
            img.SaveMode = CType(1, TXTextControl.ImageSaveMode)
            Text_Notes.Images.Add(img, TXTextControl.HorizontalAlignment.Left, -1, CType(3, TXTextControl.ImageInsertionMode))
        End If
    End Sub
    ''' <summary>
    ''' This is the only place that sets the change flag. Any edit, including Clear setting Text to
    ''' empty if that raises Changed, makes FormClosing rewrite or delete the file.
    ''' </summary>
    Private Sub Text_Notes_Changed1(sender As Object, e As EventArgs) Handles Text_Notes.Changed
        Call EnableToolbarButtons()
        change = -1
    End Sub
    Private Sub Text_Notes_ImageMoved1(sender As Object, e As TXTextControl.ImageEventArgs) Handles Text_Notes.ImageMoved
        Text_Notes.Refresh()
    End Sub
    Private Sub ToolStripButton_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Clear.Click
        ' vbYesNo can return only Yes or No, so anything other than No means Yes.
        If MsgBox("Please confirm that you wish to 'Clear' this document", vbQuestion + vbYesNo, Pc) <> vbNo Then
            Text_Notes.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Cut follows CanCopy because both need a selection. Clear and Search are enabled only when
    ''' the editor holds text. For example, an empty document disables both and leaves Paste to
    ''' follow the clipboard.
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
    ''' The states are recomputed each time the menu opens, so they match the selection and undo
    ''' history at that moment. The Undo and Redo captions gain the control's current action names.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        Context_Cut.Enabled = Text_Notes.CanCopy()
        Context_Copy.Enabled = Text_Notes.CanCopy()
        Context_Paste.Enabled = Text_Notes.CanPaste()
        Context_Undo.Enabled = Text_Notes.CanUndo()
        Context_Redo.Enabled = Text_Notes.CanRedo()

        If Len(Text_Notes.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If

        Context_Undo.Text = "Undo " & Text_Notes.UndoActionName
        Context_Redo.Text = "Redo " & Text_Notes.RedoActionName
    End Sub
    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Text_Notes.Cut()
    End Sub
    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Text_Notes.Copy()
    End Sub
    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        ' Focus is returned to the editor before pasting, as the context menu may hold it.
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
        Call Set_TextControl_Colour(Text_Notes, 0)
        Text_Notes.Focus()
    End Sub
    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        Call Set_TextControl_Colour(Text_Notes, 1)
        Text_Notes.Focus()
    End Sub
    Private Sub Text_Notes_Click_1(sender As Object, e As EventArgs) Handles Text_Notes.Click
    End Sub
End Class
