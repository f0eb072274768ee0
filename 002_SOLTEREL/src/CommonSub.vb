' Shared helpers for the program's forms. They move focus with Enter and Escape, filter keystrokes
' to digits or letters, and save and restore a window's bounds through module-level globals. Spell
' checking is switched by whether the marker file Spelling_Disabled.dat exists under
' local_setting_path, so that setting outlives the session. Lock.dat and Restart.dat marker files
' are written or removed here. Family checks and group-history rows go through the SV and SE_NW2
' data helpers. Get_Window_Size must run before Setup_Window_Size, because the second only reads
' what the first stored.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Module CommonSub
  ''' <summary>
  ''' Escape sends Shift+Tab, moving focus back one control, and Enter sends Tab, moving it forward.
  ''' SuppressKeyPress keeps the original key from reaching the control.
  ''' </summary>
  Public Sub Move_Return_Esc(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal frm As Form)
    If e.KeyCode = Keys.Escape Then
      e.SuppressKeyPress = True
      System.Windows.Forms.SendKeys.Send("+{TAB}")
    End If

    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
      e.SuppressKeyPress = True
      System.Windows.Forms.SendKeys.Send("{TAB}")

    End If
  End Sub

  ''' <summary>
  ''' Works on the caller's string through ByRef, and only while Korean_Email_mode is set.
  ''' </summary>
  Public Sub Korean_Conversion(ByRef Email_Message_Memory As String)
    If Korean_Email_mode = True Then
      ' A non-breaking space character placed just before a closing span and paragraph is replaced
      ' by its numeric entity text.
      Email_Message_Memory = Email_Message_Memory.Replace(">" & ChrW(160) & "</span></p>", ">&#160</span></p>")
    End If
  End Sub

  Public Sub Top_Window(ByVal frm As Form)
  End Sub
  ''' <summary>
  ''' The button is enabled only when the box holds something other than spaces, so "   " leaves it
  ''' disabled.
  ''' </summary>
  Public Sub Add_Button_active(ByRef text_in As TextBox, ByRef text_Add As Button)
    If Len(Trim(text_in.Text)) > 0 Then
      text_Add.Enabled = True
    Else
      text_Add.Enabled = False
    End If
  End Sub

  Public Sub swap_String(ByRef a1 As String, ByRef b As String)
    Dim temp As String = a1
    Dim temp2 As String = b
    a1 = temp2
    b = temp
  End Sub

  ''' <summary>
  ''' Checks every item, then untag_all below unchecks every item; an empty list leaves the loop
  ''' with nothing to do.
  ''' </summary>
  Public Sub tag_all(ByVal lst As CheckedListBox)
    Dim i As Integer
    For I = 0 To lst.Items.Count - 1
      lst.SetItemChecked(I, True)
    Next I
  End Sub

  Public Sub untag_all(ByVal lst As CheckedListBox)
    Dim i As Integer
    For I = 0 To lst.Items.Count - 1
      lst.SetItemChecked(I, False)
    Next I
  End Sub

  ''' <summary>
  ''' Swaps the two parts of a map reference, turning the letter into a number and the number into a
  ''' letter. For example, "C5" with no I/O bypass becomes "E3", because C is 3 and 5 is E.
  ''' </summary>
  Public Sub map_convert(ByRef cn_referance As String)
    If Map_Alpha_top Then
      ' Len returns an integer used here as a condition, so any non-blank reference counts as
      ' True.
      If Len(Trim(cn_referance)) Then
        ' Padding and then cutting to three characters makes a short reference like "C5" into "C5
        ' ", so Right(…, 2) gives "5 ", which Val reads as 5.
        cn_referance = cn_referance & "   "
        cn_referance = Left(cn_referance, 3)
        Dim letter_on As String = Left(cn_referance, 1)
        Dim number_on As String = Right(cn_referance, 2) ' Not mid because numbers start in the second position 0 to 10 or 22 for 0 to 9 

        Dim wib As Integer = Asc(letter_on) - 64
        If letter_on > "H" AndAlso Map_bypass_I_O = True Then
          wib = wib - 1
        End If
        If letter_on > "N" AndAlso Map_bypass_I_O = True Then
          wib = wib - 1
        End If

        ' Str puts a leading space before a positive number, which Trim removes when the result is
        ' built.
        Dim letter_wrote As String = Str(wib)
        Dim number_wrote As Integer = Val(number_on)


        ' This is the reverse mapping for the number. With the bypass on, 9 becomes "I" and is
        ' then shifted to "J", while 14 becomes "N", then "O" after the first test, and "P" after
        ' the second.
        Dim letter_on1 As String = Chr(number_wrote + 64)
        If letter_on1 > "H" AndAlso Map_bypass_I_O = True Then
          letter_on1 = Chr(number_wrote + 64 + 1)
        End If
        If letter_on1 > "N" AndAlso Map_bypass_I_O = True Then
          letter_on1 = Chr(number_wrote + 64 + 2)
        End If


        ' The wide padding means the final three-character cut always has enough characters to
        ' take.
        cn_referance = letter_on1 & Trim(letter_wrote) & "      "
        cn_referance = Left1(cn_referance, 3)
      End If
    End If
  End Sub

  Public Sub play_Barcode_error_sound()
    ' Nothing plays when the wav file is missing under root_path. Load reads the file first, then
    ' Play starts it.
    If IO.File.Exists(root_path & "barcodeerror.wav") Then
      Dim m_SoundPlayer As New System.Media.SoundPlayer
      m_SoundPlayer.SoundLocation = root_path & "barcodeerror.wav"
      m_SoundPlayer.Load()
      m_SoundPlayer.Play()
    End If
  End Sub

  ''' <summary>
  ''' Returns nonzero (True, which is -1) when the family must not be opened, either because its row
  ''' is gone or because it is locked, and returns 0 when it may be opened.
  ''' </summary>
  Public Function confirm_family_exists(ByVal fl As Integer) As Integer
    ' In single-PC mode, no database or lock check is done.
    If Network = False Then
      Return False '' No need to check if single pc mode
    End If
    OpenSV("SELECT * FROM [tbl_surname] WHERE [Surname_ID]=" & Trim(Str(fl)) & ";")
    ' A MaxRowSV of -1 means the query found no row for this Surname_ID.
    If MaxRowSV = -1 Then
      MsgBox("Unable to access this family file because another user has removed it from the database", vbInformation, Pc)
      Return True ' The file has been removed since last access
    Else
      ' The surname from the first returned row is stored in passd for later use.
      passd = ViewSV("surname", 0)
    End If
    If Network = True Then
      If confirm_file_not_locked(fl) = True Then
        MsgBox("Unable to open the family file as another user is currently editing it, please try again latter." & Carriage_R_D & "Family files are locked to protect the integrity of your data. If this file is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'", vbInformation, Pc)
        Return True
      End If
    End If
    Return False
  End Function

  ''' <summary>
  ''' Sw defaults to True, which is -1 as an Integer. With -1, the shared spell checker is attached
  ''' and the setting is not toggled. With 1, the marker file is toggled and no checker is attached.
  ''' With 0, the current setting is only reapplied.
  ''' </summary>
  Public Sub Spelling_Setup(ByVal Txt As TXTextControl.TextControl, ByVal Speller_Switch As ToolStripMenuItem, Optional ByVal Sw As Integer = True)
    If Sw = True Then
      If Developer_Edition = False Then
        Txt.SpellChecker = Startup_Background.TxSpellChecker1
      End If
    End If
    ' Toggling means deleting the marker file if it exists and creating it if it does not; whether
    ' the file exists is the stored setting.
    If Sw = 1 Then
      If System.IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
        System.IO.File.Delete(local_setting_path & "Spelling_Disabled.dat")
      Else
        Dim objwrite As New System.IO.StreamWriter(local_setting_path & "Spelling_Disabled.dat")
        objwrite.Write("Spelling Disabled")
        objwrite.Close()
        objwrite.Dispose()
      End If
    End If
    ' The menu text always offers the opposite of the current state.
    If IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
      Txt.IsSpellCheckingEnabled = 0
      Speller_Switch.Text = "Turn Spell Check 'ON'"
    Else
      Txt.IsSpellCheckingEnabled = True
      Speller_Switch.Text = "Turn Spell Check 'OFF'"
    End If
  End Sub

  ''' <summary>
  ''' Follows the same Sw rules and marker file as Spelling_Setup, applied to MainMenu's three text
  ''' controls and kept in step across both switch menu items.
  ''' </summary>
  Public Sub Spelling_Setup_Main_menu(Optional ByVal Sw As Integer = True)
    If Sw = True Then
      If Developer_Edition = False Then
        MainMenu.Email_Text.SpellChecker = Startup_Background.TxSpellChecker1
        MainMenu.Sms_Text.SpellChecker = Startup_Background.TxSpellChecker1
      End If
    End If
    If Sw = 1 Then
      If System.IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
        System.IO.File.Delete(local_setting_path & "Spelling_Disabled.dat")
      Else
        Dim objwrite As New System.IO.StreamWriter(local_setting_path & "Spelling_Disabled.dat")
        objwrite.Write("Spelling Disabled")
        objwrite.Close()
        objwrite.Dispose()
      End If
    End If
    If IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
      MainMenu.Email_Text.IsSpellCheckingEnabled = 0
      MainMenu.Sms_Text.IsSpellCheckingEnabled = 0
      MainMenu.TextControl.IsSpellCheckingEnabled = 0
      MainMenu.Speller_Switch.Text = "Turn Spell Check 'ON'"
      MainMenu.speller_switch2.Text = "Turn Spell Check 'ON'"
    Else
      MainMenu.Email_Text.IsSpellCheckingEnabled = True
      MainMenu.Sms_Text.IsSpellCheckingEnabled = True
      MainMenu.TextControl.IsSpellCheckingEnabled = True
      MainMenu.Speller_Switch.Text = "Turn Spell Check 'OFF'"
      MainMenu.speller_switch2.Text = "Turn Spell Check 'OFF'"
    End If
  End Sub

  Public Sub Redo_spelling_check(ByVal tx As TXTextControl.TextControl)
    ' Spell checking is turned off and on again only when the marker file is absent, so a user's
    ' disabled choice is never switched back on.
    If IO.File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
      ' speller is off do not turn it on
    Else
      tx.IsSpellCheckingEnabled = False
      tx.IsSpellCheckingEnabled = True
    End If
  End Sub

  ''' <summary>
  ''' Besides storing the bounds for Setup_Window_Size, this sets Returning_back_to_main_menu.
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
    ' WindowState is applied after the size and position assignments.
    frm.WindowState = win_State
  End Sub

  ''' <summary>
  ''' Only a single-character box is changed: a first letter a–z (97–122) is raised by 32, so "b"
  ''' (98) becomes "B" (66). The caret is then put at the end.
  ''' </summary>
  Public Sub Cap_Toggle(ByRef text_Box As TextBox)
    On Error Resume Next
    ' Caps_updating keeps this method from running inside itself when the change to text_Box.Text
    ' leads back to it.
    If Caps_updating Then
      Exit Sub
    End If
    Caps_updating = True
    ' Because of On Error Resume Next, a failed step inside this block still falls through to the
    ' reset of Caps_updating below.
    If Len(text_Box.Text) = 1 Then
      text_Box.Text = Trim(text_Box.Text)
      Dim convert = Asc(text_Box.Text)
      If convert > 96 Then 'TEST TO SEE IF STARTS WITH LOWER CASE LETTERS
        If convert < 123 Then
          convert = convert - 32 'convert to UPPER CASE
        End If
      End If
      text_Box.Text = Chr(convert)
      text_Box.SelectionStart = Len(text_Box.Text)
    End If
    Caps_updating = False
  End Sub

  ''' <summary>
  ''' e is late-bound and must expose KeyChar and Handled, as a KeyPressEventArgs does. Backspace
  ''' passes and everything outside 48–57 is rejected, so the separate comma and space tests fall
  ''' inside the below-48 rule. In effect, only digits and backspace get through.
  ''' </summary>
  Public Sub SMS_Numbers_Only(ByRef e)
    On Error Resume Next
    '(ASCII 48 = 0) (ASCII 57 = 9)
    If Asc(e.KeyChar) = 8 Then
      Exit Sub
    End If
    If Asc(e.KeyChar) = 44 Then   '  Comma
      e.Handled = True
    End If
    If Asc(e.KeyChar) < 48 Then
      e.Handled = True
    Else
      If Asc(e.KeyChar) > 57 Then
        e.Handled = True
      End If
    End If
    If Asc(e.KeyChar) = 32 Then '  Spaces
      e.Handled = True
    End If
  End Sub

  Public Sub School_Year_Numbers_Only(ByRef e)
    On Error Resume Next
    '(ASCII 48 = 0) (ASCII 57 = 9)
    If e.keychar = "-" Then
      Exit Sub
    End If
    If Asc(e.KeyChar) = 8 Then
      Exit Sub
    End If
    If Asc(e.KeyChar) = 44 Then   '  Comma
      e.Handled = True
    End If
    If Asc(e.KeyChar) < 48 Then
      e.Handled = True
    Else
      If Asc(e.KeyChar) > 57 Then
        e.Handled = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' The first character must be a letter, and it is upper-cased. Once the box holds text, only
  ''' digits are accepted, through Numbers_Only: typing "c" then "1" gives "C1".
  ''' </summary>
  Public Sub map_filter(ByRef e As Object, ByVal text_box As TextBox)
    Dim A As String
    Dim key_conver As String

    If Len(text_box.Text) > 0 Then
      Numbers_Only(e)
      Exit Sub
    End If
    If Asc(e.KeyChar) = 8 Then
      Exit Sub
    End If

    key_conver = UCase(e.KeyChar)

    A = key_conver
    If A < "A" Or A > "Z" Then
      e.Handled = True
    End If
    ' Writing the upper-cased character back into KeyChar changes what the box receives.
    e.KeyChar = A
  End Sub

  ''' <summary>
  ''' A nonzero typ also allows a full stop, for decimals. Otherwise only digits and backspace pass.
  ''' </summary>
  Public Sub Numbers_Only(ByRef e As Object, Optional ByVal typ As Integer = 0)
    On Error Resume Next
    If typ Then
      If Asc(e.KeyChar) = 46 Then   '  Fullstop
        Exit Sub
      End If
    End If
    If Asc(e.KeyChar) = 8 Then
      Exit Sub
    End If
    If Asc(e.KeyChar) = 44 Then   '  Comma
      e.Handled = True
    End If
    If Asc(e.KeyChar) < 48 Then
      e.Handled = True
    Else
      If Asc(e.KeyChar) > 57 Then
        e.Handled = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' The presence of Lock.dat under Global_Path is the lock. Removing a lock that is absent, or
  ''' creating one that already exists, does nothing.
  ''' </summary>
  Public Sub Remove_Global_Lock()
    Dim Global_Flag_Lock = Global_Path & "Lock.dat"
    If System.IO.File.Exists(Global_Flag_Lock) Then
      System.IO.File.Delete(Global_Flag_Lock)
    End If
  End Sub

  Public Sub Create_Global_Lock()
    Dim Global_Flag_Lock = Global_Path & "Lock.dat"
    If System.IO.File.Exists(Global_Flag_Lock) = False Then
      Dim objwrite As New System.IO.StreamWriter(Global_Flag_Lock)
      objwrite.Write("Lock Created")
      objwrite.Close()
      objwrite.Dispose()
    End If
  End Sub

  ''' <summary>
  ''' Because of On Error Resume Next, a failure while rewriting Restart.dat does not stop
  ''' Restart_PC from being called.
  ''' </summary>
  Public Sub reboot_program(ByVal pos As Integer)
    On Error Resume Next
    Dim remove_path As String = local_setting_path & "Restart.dat"
    If System.IO.File.Exists(remove_path) Then
      System.IO.File.Delete(remove_path)
    End If
    ' Restart.dat holds pos, the database to come back on, and is written before Restart_PC is called.
    Dim objwrite As New System.IO.StreamWriter(remove_path)
    ' Trim drops the leading space that Str gives, so pos 3 is stored as "3".
    objwrite.Write(Trim(Str(pos)))
    objwrite.Close()
    objwrite.Dispose()
    Restart_PC()
  End Sub

  Public Sub CursorFree()
    Cursor.Current = Cursors.Default
  End Sub

  Public Sub CursorBusy()
    Cursor.Current = Cursors.WaitCursor
  End Sub

  Public Sub Create_ShortCut(ByVal TargetPath As String, ByVal ShortCutPath As String, ByVal ShortCutname As String, ByVal WorkPath As String, ByVal Window_Style As Integer, ByVal IconNum As Integer)
    Dim WSHShell, ObjShortcut
    WSHShell = CreateObject("WScript.Shell")
    ' The incoming ShortCutPath is a special-folder name, which WScript.Shell resolves to that
    ' folder's real path.
    ShortCutPath = WSHShell.SpecialFolders(ShortCutPath)
    ObjShortcut = WSHShell.CreateShortcut(ShortCutPath & "\" & ShortCutname & ".lnk")
    ObjShortcut.TargetPath = TargetPath
    ObjShortcut.WorkingDirectory = WorkPath
    ObjShortcut.WindowStyle = Window_Style
    ' The icon location takes the form "path,index", taken from the target file itself.
    ObjShortcut.IconLocation = TargetPath & "," & IconNum
    ObjShortcut.Save()
  End Sub

  ''' <summary>
  ''' Moves focus through the text boxes named in key_order, with Enter going forward and Escape
  ''' going back, wrapping at both ends. With {"txtA","txtB","txtC"}, Enter on txtC goes to txtA,
  ''' and Escape on txtA goes to txtC. Names are compared without regard to case.
  ''' </summary>
  Public Sub Check_Return_Esc_Move(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal key_order() As String, ByVal frm As Form)
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
      e.SuppressKeyPress = True
      Dim controlList As ArrayList = GatherTextBoxControls(frm)
      Dim foundit As Boolean
      Dim Array_Number As Integer
      Dim Control As Control
      For Each Control In controlList
        If Control.Focused Then
          For X = 0 To UBound(key_order)
            If UCase(Control.Name) = UCase(key_order(X)) Then
              If e.KeyCode = Keys.Enter Then
                ' If no focused text box matches a name in key_order, Array_Number stays 0, and
                ' focus goes to key_order(0).
                If X = UBound(key_order) Then
                  Array_Number = 0
                Else
                  Array_Number = X + 1
                End If
              End If
              If e.KeyCode = Keys.Escape Then
                If X = 0 Then
                  Array_Number = UBound(key_order)
                Else
                  Array_Number = X - 1
                End If
              End If
              foundit = True
              Exit For
            End If
          Next
        End If
        If foundit Then
          Exit For
        End If
      Next
      For Each Control In controlList
        If UCase(Control.Name) = UCase(key_order(Array_Number)) Then
          Control.Focus()
          Exit For
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Walks the control tree depth-first, adding each TextBox before its children, so boxes inside
  ''' panels and group boxes are found too.
  ''' </summary>
  Private Function GatherTextBoxControls(ByVal cntrl As Control) As ArrayList
    Dim txtCol As New ArrayList()
    If TypeOf cntrl Is TextBox Then
      txtCol.Add(cntrl)
    End If
    If cntrl.HasChildren Then
      For Each childCntrl As Control In cntrl.Controls
        Dim hldArray As ArrayList = GatherTextBoxControls(childCntrl)
        txtCol.AddRange(hldArray)
      Next
    End If
    Return txtCol
  End Function

  ''' <summary>
  ''' A row is added only when get_unique_id returns True, and unq is used as history_id. date_out
  ''' is not written here; Remove_History_To_Group later finds rows by a NULL date_out.
  ''' </summary>
  Public Sub Add_History_To_Group(ByVal group_id As Integer, ByVal person_id As Integer)
    OpenSE_NW2("[tbl_group_history]")
    Dim unq As Integer
    If get_unique_id(unq, 22) = True Then
      AddRowSE_NW2()
      Dim Add_Time As String = Date_Short_Time(Date.Now)
      RowDataSE_NW2("date_in", Add_Time)
      RowDataSE_NW2("history_id", unq)
      RowDataSE_NW2("group_id", group_id)
      RowDataSE_NW2("person_id", person_id)
      UpdateRowSE_NW2()
      SaveSE_NW2()
    End If
  End Sub

  Public Sub Remove_History_To_Group(ByVal group_id As Integer, ByVal person_id As Integer)
    ' Every open row for this group and person is stamped out and marked completed.
    OpenSE_NW2("SELECT * FROM [tbl_group_history] WHERE [group_id]=" & Trim(Str(group_id)) & " AND [Person_id]=" & Trim(Str(person_id)) & " AND [date_out] IS NULL;")
    ' Each matching row gets its own current time stamp and is saved right after it is edited.
    For X = 0 To MaxRowSE_NW2
      Dim Add_Time As String = Date_Short_Time(Date.Now)
      EditSE_NW2("date_out", X, Add_Time)
      EditSE_NW2("completed", X, 1)
      SaveSE_NW2()
    Next
  End Sub

End Module
