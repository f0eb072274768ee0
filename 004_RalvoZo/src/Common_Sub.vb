''' <summary>
''' Window size memory between the main menu and the email and SMS windows, the spell checker
''' switch, and key and grid helpers the windows share.
''' </summary>
Module Common_Sub

    ''' <summary>
    ''' Keeps the window's place and size, and marks the return to the main menu.
    ''' </summary>
    Public Sub Get_Window_Size(ByVal frm As System.Windows.Forms.Form)
        Returning_back_to_main_menu = True
        Win_width = frm.Width
        win_height = frm.Height
        win_top = frm.Top
        win_left = frm.Left
        win_State = frm.WindowState
    End Sub

    Public Sub Setup_Window_Size(ByVal frm As System.Windows.Forms.Form)
        frm.Width = Win_width
        frm.Height = win_height
        frm.Top = win_top
        frm.Left = win_left
        frm.WindowState = win_State
    End Sub

    ''' <summary>
    ''' Sw = -1 joins the text to the shared spell checker; Sw = 1 flips the setting, kept as the
    ''' file Spelling_Disabled.dat. The menu item then offers the other state.
    ''' </summary>
    Public Sub Spelling_Setup(ByVal Txt As TXTextControl.TextControl, ByVal Speller_Switch As ToolStripMenuItem, Optional ByVal Sw As Integer = True)
        If Sw = True Then
            If Developer_Edition = False Then Txt.SpellChecker = Startup_Background.TxSpellChecker1
        End If
        If Sw = 1 Then
            If System.IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
                System.IO.File.Delete(local_setting_path & "Spelling_Disabled.dat")
            Else
                System.IO.File.WriteAllText(local_setting_path & "Spelling_Disabled.dat", "Spelling Disabled")
            End If
        End If
        If IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
            Txt.IsSpellCheckingEnabled = False
            Speller_Switch.Text = "Turn Spell Check 'ON'"
        Else
            Txt.IsSpellCheckingEnabled = True
            Speller_Switch.Text = "Turn Spell Check 'OFF'"
        End If
    End Sub

    Public Sub Redo_spelling_check(ByVal tx As TXTextControl.TextControl)
        If Not IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
            tx.IsSpellCheckingEnabled = False
            tx.IsSpellCheckingEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Lets only digits and backspace through a key press.
    ''' </summary>
    Public Sub SMS_Numbers_Only(ByRef e As KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Greys a grid's text while it is left out (disabled), and shows it plain again when included.
    ''' </summary>
    Public Sub turn_user_grid_on_off(ByVal grid As DataGridView)
        grid.DefaultCellStyle.ForeColor = If(grid.Enabled, SystemColors.ControlText, SystemColors.GrayText)
    End Sub

End Module
