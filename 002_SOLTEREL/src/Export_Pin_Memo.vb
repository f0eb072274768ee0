' A memo editor form built around one rich-text control. Load reads the memo from a fixed RTF file
' under Directory_Setup, and FormClosing writes it back only if the text was edited. Two integer
' flags use -1 for true and 0 for false: Load clears change as its last step, the control's
' Changed handler sets it, and FormClosing reads it. The toolbar and context-menu handlers pass
' editing, colour, spelling, printing and image insertion through to the control.
Imports System.IO

Public Class Export_Pin_Memo
    ''' <summary>
    ''' Set to -1 by any edit after Load completes and to 0 at the end of Load; decides whether
    ''' FormClosing touches the file.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Set to -1 while Load runs and back to 0 when Load completes without error.
    ''' </summary>
    Dim loading As Integer
    Private Sub Scribble_Pad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            '
            If change = -1 Then
                ' The file is deleted before saving, and nothing is written for an empty memo.
                ' Clearing all the text and then closing therefore leaves no file, and the next
                ' Load starts blank.
                Dim Directory_box As String
                Directory_box = Directory_Setup & "Directory_Main_Menu.dat"
                '
                If File.Exists(Directory_box) = True Then
                    File.Delete(Directory_box)
                End If
                If Len(Text_notes.Text) > 0 Then
                    Text_notes.Save(Directory_box, TXTextControl.StreamType.RichTextFormat)
                End If
            End If
            '
            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
        Catch ex As Exception
            ' If the delete succeeded but the save then failed, the old memo is already gone and
            ' no new file replaces it.
            Call Error_Control.err("Export Memo save", ex, "", 0)
            BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
        End Try
    End Sub

    Private Sub Scribble_Pad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' One scaling call runs before InitializeComponent creates the controls and the other runs
    ''' after it.
    ''' </summary>
    Public Sub New()
        '
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        '
    End Sub

    Private Sub Scribble_Pad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '
            loading = -1
            Call Spelling_Setup(Text_notes, Speller_Switch, True)
            '
            Dim Directory_box As String
            Directory_box = Directory_Setup & "Directory_Main_Menu.dat"
            ' With no file present the control stays empty, but the page setup below is still
            ' applied.
            If File.Exists(Directory_box) = True Then
                Text_notes.Load(Directory_box, TXTextControl.StreamType.RichTextFormat)
            End If
            ' A 210 by 297 mm page with 10 mm margins on each side leaves a 190 by 277 mm area for
            ' text.
            Text_notes.PageUnit = TXTextControl.MeasuringUnit.Millimeter
            Text_notes.PageMargins.Left = 10
            Text_notes.PageMargins.Right = 10
            Text_notes.PageMargins.Bottom = 10
            Text_notes.PageMargins.Top = 10
            Text_notes.PageSize.Width = 210
            Text_notes.PageSize.Height = 297
            '
            Call Help_Setup.LoadHelp(Me)
            '
            loading = 0
            ' Clearing change as the last step discards any Changed events raised while the file
            ' was loading. Only opening and closing the form therefore never rewrites the file.
            change = 0
        Catch ex As Exception
            Call Error_Control.err("Export Memo load", ex, "", 0)
            ' A failed load closes the form rather than showing it half set up.
            Me.Close()
        End Try
    End Sub

    Private Sub Scribble_Pad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is given in Shown rather than Load because the control is visible by then.
        Text_notes.Focus()
        Call CursorFree()
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        '
        Me.Close()
        '
    End Sub

    Private Sub ToolStripButton_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Print.Click
        '
        Text_notes.Print("Pastoral Care Document")
        '
    End Sub

    Private Sub ToolStripButton_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Text_notes.Find()
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        ' Speller_Switch is passed again so that Spelling_Setup can update both the control and
        ' the switch.
        Call Spelling_Setup(Text_notes, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        '
        Spelling_User_Edit.ShowDialog()
        ' The spelling check runs again after the user dictionary has been edited, so that words
        ' just added are no longer flagged.
        Call Redo_spelling_check(Text_notes)
        '
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        '
        Call Set_TextControl_Colour(Text_notes, 0)
        Text_notes.Focus()
        '
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        '
        Call Set_TextControl_Colour(Text_notes, 1)
        Text_notes.Focus()
        '
    End Sub

    Private Sub ToolStripButton3_Cut_Click(sender As Object, e As EventArgs)
        '
        Text_notes.Cut()
        '
    End Sub

    Private Sub ToolStripButton1_Copy_Click(sender As Object, e As EventArgs)
        '
        Text_notes.Copy()
        '
    End Sub

    Private Sub ToolStripButton_Paste_Click(sender As Object, e As EventArgs)
        '
        Text_notes.Paste()
        '
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        Call LoadHelpButton(Tag)
    End Sub

    Private Sub Text_Notes_Changed(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Text_Notes_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub ToolStripButton3_Image_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3_Image.Click
        '
        Email_Image.ShowDialog()
        '
        If pass1 <> 0 Then
            ' A non-zero pass1 after the dialog means PassA holds the image file name to insert.
            Dim objectImage As New TXTextControl.Image()
            objectImage.FileName = PassA
            ' The image is saved as a file reference, so the saved memo records the path and not
            ' the image data.
            objectImage.SaveMode = TXTextControl.ImageSaveMode.SaveAsFileReference
            '
            Call Me.Text_notes.Images.Add(objectImage, TXTextControl.HorizontalAlignment.Left, -1, CType(3, TXTextControl.ImageInsertionMode))
        End If
        '
    End Sub
    Private Sub Text_Notes_ImageMoved1(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs)
        ' The control is redrawn after an image moves.
        Text_notes.Refresh()
    End Sub

    Private Sub ToolStripButton_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Clear.Click
        Dim message, title, defaultValue As String
        Dim response As MsgBoxResult
        message = "Please confirm that you wish to 'Clear' this document" ' Set prompt.
        response = MsgBox(message, MsgBoxStyle.Question Or MsgBoxStyle.YesNo,
           Pc)
        ' Any response other than No clears the document.
        If response = MsgBoxResult.No Then
        Else
            Text_notes.Text = ""
        End If
    End Sub

    Private Sub Text_notes_Changed1(sender As Object, e As EventArgs) Handles Text_notes.Changed
        ' Raised for every edit, including edits made by Clear, paste and undo, so each of these
        ' makes the form save on close.
        change = -1
    End Sub

    Private Sub Text_notes_Click_1(sender As Object, e As EventArgs) Handles Text_notes.Click

    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        ' The enabled state is recalculated each time the menu opens. Cut uses CanCopy because
        ' cutting, like copying, needs a selection.
        Context_Cut.Enabled = Text_notes.CanCopy
        Context_Copy.Enabled = Text_notes.CanCopy
        Context_Paste.Enabled = Text_notes.CanPaste
        Context_Undo.Enabled = Text_notes.CanUndo
        Context_Redo.Enabled = Text_notes.CanRedo
        ' Search is offered only when the control holds some text.
        If Len(Text_notes.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If

        ' The captions name the pending action: "Undo " followed by the control's UndoActionName.
        Context_Undo.Text = "Undo " & Text_notes.UndoActionName
        Context_Redo.Text = "Redo " & Text_notes.RedoActionName
    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Text_notes.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Text_notes.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        ' Focus is returned to the control before pasting, after the menu click.
        Text_notes.Focus()
        Text_notes.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click
        Text_notes.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click
        Text_notes.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click
        Text_notes.Find()
    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As EventArgs) Handles Context_Colour.Click
        '
        Call Set_TextControl_Colour(Text_notes, 0)
        Text_notes.Focus()
        '
    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        '
        Call Set_TextControl_Colour(Text_notes, 1)
        Text_notes.Focus()
        '
    End Sub

End Class
