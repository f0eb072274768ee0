' Shared WinForms helpers for the email queue: spell-check setup for TX Text Control editors,
' fixed-length substring and file utilities, and rotation of the failed-email logs. It also
' defines list-box item wrappers whose ToString returns a description while hidden values ride
' along. Each ListBuild variant is paired with a reader that casts the item back to the same
' wrapper type, so a list must be filled and read through the matching pair. Spell-check on/off
' state is kept as a marker file under local_setting_path rather than in memory, so it persists
' between runs and is shared by every editor that calls Spelling_Setup.
Imports System.ComponentModel
Imports System.IO

Module Common

    ''' <summary>
    ''' Sw = -1 (the default) loads the dictionaries into Email_Edit's spell checker, whichever Txt
    ''' is passed; Sw = 1 toggles the marker file; any other value skips both. Every call then
    ''' applies the marker state to Txt and to the menu item, using image 0 for disabled and image 1
    ''' for enabled.
    ''' </summary>
    Public Sub Spelling_Setup(ByVal Txt As TXTextControl.TextControl, ByVal spell_image As ImageList, ByVal Speller_Switch As ToolStripMenuItem, Optional ByVal Sw As Integer = -1)

        If Sw = -1 Then

            ' load the two other open office dictionaries

            Dim dictionary As New TXTextControl.Proofing.OpenOfficeDictionary("en_US.dic")
            Email_Edit.TxSpellChecker1.Dictionaries.Add(dictionary)

            Dim dictionary1 As New TXTextControl.Proofing.OpenOfficeDictionary("en_AU.dic")
            Email_Edit.TxSpellChecker1.Dictionaries.Add(dictionary1)

            ' Create a user dictionary. User dictionaries are editable and can therefore be used with ALPHA changes.
            Dim dictionaryuser As Object

            ' check the user dictionary for a save file

            If File.Exists(local_setting_path & "Dictionary\" & "User_Dictionary.txd") = True Then

                ' A saved user dictionary is loaded instead of the default one, so words added in
                ' earlier sessions are kept.
                dictionaryuser = New TXTextControl.Proofing.UserDictionary(local_setting_path & "Dictionary\" & "User_Dictionary.txd")
                Email_Edit.TxSpellChecker1.Dictionaries.Add(dictionaryuser)

            Else
                ' if not add in some words to the dictionary
                dictionaryuser = New TXTextControl.Proofing.UserDictionary
                ' dictionaryuser is declared As Object, so name and AddWord are resolved late, at
                ' run time.
                dictionaryuser.name = "User_Dictionary.txd"
                dictionaryuser.AddWord("TXTextControl")
                Email_Edit.TxSpellChecker1.Dictionaries.Add(dictionaryuser)

            End If

        End If

        ' Turn spell check on and off

        If Sw = 1 Then

            ' Toggling by existence: deleting the marker turns spelling back on, and creating it
            ' turns spelling off; the file's text is never read.
            If File.Exists(local_setting_path & "Spelling_Disabled.dat") Then
                File.Delete(local_setting_path & "Spelling_Disabled.dat")
            Else

                Dim Utility_txt As New StreamWriter(local_setting_path & "Spelling_Disabled.dat")

                Utility_txt.Write("Spelling Disabled")
                Utility_txt.Close()
                Utility_txt.Dispose()

            End If


        End If

        ' The menu text offers the opposite of the current state, e.g. while disabled it reads
        ' "Turn Spell Check 'ON'".
        If File.Exists(local_setting_path & "Spelling_Disabled.dat") Then

            Txt.IsSpellCheckingEnabled = False
            Speller_Switch.Image = spell_image.Images(0)
            Speller_Switch.Text = "Turn Spell Check '" & "ON" & "'"

        Else

            Speller_Switch.Image = spell_image.Images(1)
            Txt.IsSpellCheckingEnabled = True
            Speller_Switch.Text = "Turn Spell Check '" & "OFF" & "'"

        End If

    End Sub

    ''' <summary>
    ''' Returns whole seconds since midnight, rounded by CLng. Readings under 5 (00:00:00 to about
    ''' 00:00:04) become 86410, which is larger than any reading from the previous day (at most
    ''' 86400), so those values sort after late-evening ones.
    ''' </summary>
    Public Function timer() As Long

        ' get the time of day then convert to all seconds
        timer = CLng(Date.Now.TimeOfDay.TotalSeconds)

        ' if it is close to midnight the the day change then send it to next morning time
        If timer < 5 Then timer = 86410

    End Function

    ''' <summary>
    ''' Counts only the top level of FolderPath that matches the wildcard filter_c; a missing or
    ''' unreadable folder gives 0, the same result as an empty one.
    ''' </summary>
    Public Function CountFiles(ByVal FolderPath As String, ByVal filter_c As String) As Integer
        Try

            Dim folder As New DirectoryInfo(FolderPath)
            Dim files As Integer
            files = folder.GetFiles(filter_c, SearchOption.TopDirectoryOnly).Length
            CountFiles = files

        Catch ex As Exception

            CountFiles = 0

        End Try

    End Function

    ''' <summary>
    ''' Left1("abcdef", 3) gives "abc"; a Length longer than the string returns the whole string
    ''' rather than throwing.
    ''' </summary>
    Function Left1(ByVal Value As String, ByVal Length As Integer) As String

#If Not Debug Then
                On Error Resume Next
#End If


        If Value.Length >= Length Then
            Left1 = Value.Substring(0, Length)
        Else
            Left1 = Value
        End If

    End Function

    ''' <summary>
    ''' Right1("abcdef", 2) takes from index 6 - 2 = 4 and gives "ef"; a Length longer than the
    ''' string returns it whole.
    ''' </summary>
    Function Right1(ByVal Value As String, ByVal Length As Integer) As String

#If Not Debug Then
                On Error Resume Next
#End If


        If Value.Length >= Length Then
            Right1 = Value.Substring(Value.Length - Length, Length)
        Else
            Right1 = Value
        End If

    End Function

    ''' <summary>
    ''' start is 1-based as in VB's Mid: Mid1("abcdef", 2, 3) gives "bcd". When the range runs past
    ''' the end, e.g. Mid1("abc", 2, 5) with 2 + 5 - 1 = 6 &gt; 3, the whole string comes back, not
    ''' a truncated tail.
    ''' </summary>
    Function Mid1(ByVal Value As String, ByVal start As Integer, ByVal length As Integer) As String

#If Not Debug Then
                On Error Resume Next
#End If

        If start + length - 1 <= Value.Length Then
            Mid1 = Value.Substring((start - 1), length)
        Else
            Mid1 = Value
        End If

    End Function

    ''' <summary>
    ''' With row left at -1, the grid's current cell is read; an explicit row must be paired with an
    ''' explicit column index. The cell value is converted implicitly to String.
    ''' </summary>
    Public Function GridDesc(Data_Grid As DataGridView, Optional row As Integer = -1, Optional column As Integer = -1) As String

        If row = -1 Then
            If Data_Grid.CurrentCell.RowIndex > -1 And
                Data_Grid.CurrentCell.ColumnIndex > -1 Then

                GridDesc = Data_Grid.Rows(Data_Grid.CurrentCell.RowIndex).Cells(Data_Grid.CurrentCell.ColumnIndex).Value

            Else
                GridDesc = Nothing
            End If
        Else
            GridDesc = Data_Grid.Rows(row).Cells(column).Value
        End If

    End Function

    Public Sub CursorFree()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub CursorBusy()
        Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Picks which of Failed_Log_1.txt to Failed_Log_10.txt to write next and deletes it so the
    ''' caller starts it fresh. The first missing number is used at once; only when all ten exist is
    ''' the one with the oldest last-write time reused. Slot 0 of the date array is never filled.
    ''' </summary>
    Public Function Find_Email_Failed_Log_File() As String

#If Not Debug Then
                    On Error Resume Next
#End If

        Dim Email_Failed_LastUpdate(10) As Date
        Dim Current_Email_Failed_Log_File As String
        Dim number As Integer


        ' Find oldest Log Failed log

        For i = 1 To 10

            ' find last date of each log
            Current_Email_Failed_Log_File = Email_Failed_Log_Path & "Failed_Log_" & Trim(Str(i)) & ".txt"

            If File.Exists(Current_Email_Failed_Log_File) = True Then

                Email_Failed_LastUpdate(i) = File.GetLastWriteTime(Current_Email_Failed_Log_File)

            Else
                ' The jump skips the oldest-file search, leaving Current_Email_Failed_Log_File as
                ' the missing log's path; that file does not exist, so nothing is deleted below.
                GoTo gotfile
            End If

        Next i

        number = 1

        For i = 1 To 10

            ' Strict less-than keeps the lowest index on ties, e.g. if logs 3 and 7 share the
            ' oldest time, log 3 is chosen.
            If Email_Failed_LastUpdate(i) < Email_Failed_LastUpdate(number) Then

                number = i

            End If


        Next i


        Current_Email_Failed_Log_File = Email_Failed_Log_Path & "Failed_Log_" & Trim(Str(number)) & ".txt"

gotfile:

        If File.Exists(Current_Email_Failed_Log_File) = True Then
            File.Delete(Current_Email_Failed_Log_File)

        End If

        Find_Email_Failed_Log_File = Current_Email_Failed_Log_File

    End Function

    ''' <summary>
    ''' Each delete has its own Try, so a locked file is skipped and the rest are still removed; the
    ''' outer Try covers a missing folder.
    ''' </summary>
    Public Sub RemoveFiles(ByVal path_r As String, ByVal filter_r As String)

        Try
            For Each f In Directory.GetFiles(path_r, filter_r)
                Try
                    File.Delete(f)
                Catch ex As Exception
                End Try

            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shown in a ListBox by Description through ToString, while Value1 holds the hidden key. Note
    ''' the constructor order: the display text comes first and the value second.
    ''' </summary>
    Public Class ItemData

        Public Value1 As String
        Public Description As String

        Public Sub New(ByVal NewItem As String, ByVal First_string As Object)
            Value1 = First_string
            Description = NewItem
        End Sub

        Public Overrides Function ToString() As String
            ToString = Description
        End Function

    End Class


    ''' <summary>
    ''' vl left at -1, or any numeric vl equal to -1, adds dt as a plain item; anything else wraps
    ''' it, e.g. ListBuild(lb, "Sales", "17") shows "Sales" and keeps "17" in Value1. IsNumeric
    ''' guards the comparison so a non-numeric vl is never converted to a number.
    ''' </summary>
    Public Sub ListBuild(ByVal list_box As ListBox, ByVal dt As Object, Optional vl As Object = -1)

        If IsNumeric(vl) AndAlso vl = -1 Then   ' only one field so just put it into the list box
            list_box.Items.Add(dt)
        Else
            list_box.Items.Add(New ItemData(dt, vl))
        End If

    End Sub

    ''' <summary>
    ''' ToString works for both plain items and ItemData, so this reads any list filled by
    ''' ListBuild.
    ''' </summary>
    Public Function ListDesc(ByVal list_box As ListBox, Optional pos As Integer = -1) As String

        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ListDesc = list_box.Items.Item(list_box.SelectedIndex).ToString
            Else
                ListDesc = Nothing
            End If
        Else
            ListDesc = list_box.Items.Item(pos).ToString
        End If

    End Function

    ''' <summary>
    ''' Needs ItemData items: a plain item added with ListBuild's default vl fails the DirectCast
    ''' with InvalidCastException.
    ''' </summary>
    Public Function ListItemD(ByVal list_box As ListBox, Optional pos As Integer = -1) As Object

        If pos = -1 Then
            If list_box.SelectedIndex > -1 Then
                ListItemD = DirectCast(list_box.Items(list_box.SelectedIndex), ItemData).Value1
            Else
                ListItemD = Nothing
            End If
        Else
            ListItemD = DirectCast(list_box.Items(pos), ItemData).Value1
        End If

    End Function

#Region "TXTextControl : Set_TextControl_Colour"

    Sub Set_TextControl_Colour(ByVal TX As TXTextControl.TextControl, ByVal typ As Integer)

        ' customColors starts empty on each call, so the dialog's custom palette holds only the
        ' colour currently in use.
        Dim cd As New ColorDialog
        Dim customColors As New List(Of Integer)

        ' typ 0 edits the selection's text colour, 1 the selection's highlight, and 2 the whole
        ' control's background; any other value shows no dialog.
        Select Case typ

            Case 0

                ' setup the foreground colour

                If customColors.Count < 16 Then

                    customColors.Add(ColorToBGR(TX.Selection.ForeColor))

                End If

                cd.CustomColors = customColors.ToArray()
                cd.Color = TX.Selection.ForeColor

                If cd.ShowDialog() = DialogResult.OK Then

                    TX.Selection.ForeColor = cd.Color

                End If

            Case 1

                ' Setup the background colour

                cd = New ColorDialog

                If customColors.Count < 16 Then

                    customColors.Add(ColorToBGR(TX.Selection.TextBackColor))

                End If

                cd.CustomColors = customColors.ToArray()
                cd.Color = TX.Selection.TextBackColor

                If cd.ShowDialog() = DialogResult.OK Then

                    TX.Selection.TextBackColor = cd.Color

                End If

            Case 2

                ' setup the tx background colour

                cd = New ColorDialog

                If customColors.Count < 16 Then

                    customColors.Add(ColorToBGR(TX.BackColor))

                End If

                cd.CustomColors = customColors.ToArray()
                cd.Color = TX.BackColor

                If cd.ShowDialog() = DialogResult.OK Then

                    TX.BackColor = cd.Color

                End If

        End Select

    End Sub

    ''' <summary>
    ''' ColorDialog.CustomColors takes integers packed as blue, green, red, low byte red: R=255,
    ''' G=128, B=0 gives 0 * 65536 + 128 * 256 + 255 = 33023.
    ''' </summary>
    Private Function ColorToBGR(ByVal color As Color) As Integer
        ColorToBGR = CInt(color.B * (2 ^ 16)) + CInt(color.G * (2 ^ 8)) + CInt(color.R)
    End Function

#End Region

    ''' <summary>
    ''' A string-only counterpart of ItemData, read back by position through ListItemD9.
    ''' </summary>
    Public Class ItemData9

        Public Value1 As String
        Public Description As String

        Public Sub New(ByVal NewItem As String, ByVal First_String As String)
            Value1 = First_String
            Description = NewItem
        End Sub

        Public Overrides Function ToString() As String
            ToString = Description
        End Function

    End Class

    Public Sub ListBuild9(ByVal list_box As ListBox, ByVal dt As String, ByVal vl1 As String)
        list_box.Items.Add(New ItemData9(dt, vl1))
    End Sub

    Public Function ListItemD9(ByVal list_box As ListBox, ByVal pos As Integer) As Object
        ListItemD9 = DirectCast(list_box.Items(pos), ItemData9).Value1
    End Function

    ''' <summary>
    ''' Returns -1 when queued .Qml files exist and the user chooses to view them, and 0 otherwise.
    ''' Main_Menu is hidden first, then its table is cleared, relabelled and reloaded, in that
    ''' order.
    ''' </summary>
    Public Function check_for_new_emails() As Integer

        If CountFiles(Email_To_Send_Path, "*.Qml") > 0 Then

            If MsgBox("Since sending the emails new emails have come into the 'Queue' program. Would you like to view these new emails so that they can then be sent to their recipients?", vbQuestion + vbYesNo, Pc) = vbYes Then

                Main_Menu.TopMost = True
                Main_Menu.WindowState = FormWindowState.Minimized
                Main_Menu.Visible = False
                Main_Menu.Clear_Table()
                Main_Menu.Table_Labels()
                Main_Menu.Load_emails_Setup()

                check_for_new_emails = -1

            Else

                check_for_new_emails = 0

            End If

        Else
            check_for_new_emails = 0
        End If

    End Function


#Region "Class : ItemData2"

    ''' <summary>
    ''' this is for more than one value per item
    ''' </summary>
    ''' <remarks></remarks>

    Public Class ItemData2

        Public Value1 As String
        Public Value2 As String
        Public Value3 As String
        Public Value4 As String
        Public Description As String

        Public Sub New(ByVal NewItem As String, ByVal First_value As String, ByVal Second_value As String, _
                       ByVal third_value As String, ByVal forth_value As String)
            Value1 = First_value
            Value2 = Second_value
            Value3 = third_value
            Value4 = forth_value
            Description = NewItem
        End Sub

        Public Overrides Function ToString() As String
            ToString = Description
        End Function

    End Class


    ''' <summary>
    ''' Pairs with ListItemD8, which picks Value1 to Value4 by Out_position 1 to 4.
    ''' </summary>
    Public Sub ListBuild8(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As String, ByVal vl2 As String,
                          ByVal vl3 As String, ByVal vl4 As String)

        list_box.Items.Add(New ItemData2(dt, vl1, vl2, vl3, vl4))

    End Sub

    ''' <summary>
    ''' pos -1 reads the selected item and gives Nothing when nothing is selected; an Out_position
    ''' outside 1 to 4 also leaves the result Nothing. The items must be ItemData2 for the cast to
    ''' succeed.
    ''' </summary>
    Public Function ListItemD8(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional pos As Integer = -1) As Object

        If pos = -1 Then

            If list_box.SelectedIndex > -1 Then

                Select Case Out_position

                    Case 1

                        ListItemD8 = DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2).Value1

                    Case 2

                        ListItemD8 = DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2).Value2

                    Case 3

                        ListItemD8 = DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2).Value3

                    Case 4

                        ListItemD8 = DirectCast(list_box.Items(list_box.SelectedIndex), ItemData2).Value4

                End Select

            Else

                ListItemD8 = Nothing

            End If

        Else

            Select Case Out_position

                Case 1

                    ListItemD8 = DirectCast(list_box.Items(pos), ItemData2).Value1

                Case 2

                    ListItemD8 = DirectCast(list_box.Items(pos), ItemData2).Value2

                Case 3

                    ListItemD8 = DirectCast(list_box.Items(pos), ItemData2).Value3

                Case 4

                    ListItemD8 = DirectCast(list_box.Items(pos), ItemData2).Value4

            End Select

        End If

    End Function

#End Region


End Module
