''' <summary>
''' Edits a letter template in a TX Text Control: the user writes text, inserts bracketed
''' placeholder tokens and paired [R] removal-filter markers, sets page size and margins, and saves
''' it as a .CsL file under Custom_Letter_Path. Page geometry lives in the C_ fields in millimetres
''' and reaches the control with the height and bottom margin shortened by 3 mm, while the
''' don't-print checkboxes travel in the file's DocumentTitle. Custom_Change flags unsaved edits,
''' and open, new, navigate, preview and close first offer the save handlers, which validate the
''' markers and report failure through save_canceled. Dialogs exchange values with this form through
''' globals such as PassA and pass1 to pass9.
''' </summary>
Public Class Custom_Letter

    'constent dimentions used for the custom letter
    'Local constant dimensions at the start of A4
    Dim removal_filter_item As Integer
    ''' <summary>
    ''' The C_ page fields hold the page as the user specified it, in millimetres, without the 3 mm
    ''' compensation. These are the values written to the file and shown in the page setup dialog,
    ''' while the control itself receives the shortened height and bottom margin.
    ''' </summary>
    Dim C_width As Integer
    Dim C_Height As Integer
    Dim C_Margin_top As Integer
    Dim C_Margin_Bottom As Integer
    Dim C_Margin_Right As Integer
    Dim C_Margin_Left As Integer

    'memory
    Dim Caption_title As String
    ''' <summary>
    ''' Name of the letter without folder or extension. When it is empty the document has never been
    ''' saved or loaded, so a plain save falls back to the naming dialog and Preview asks before
    ''' saving.
    ''' </summary>
    Dim Current_file As String
    ''' <summary>
    ''' Set to -1 (VB True) by any edit and to 0 after a successful save, load, new or delete. Every
    ''' prompt to save tests it against -1.
    ''' </summary>
    Dim Custom_Change As Integer
    ''' <summary>
    ''' Callers set this to 0 before invoking a save and read it afterwards. The save paths set it
    ''' to True, stored as -1, when the naming dialog is cancelled, the removal filters fail
    ''' validation, the network check fails or an exception is caught.
    ''' </summary>
    Dim save_canceled As Integer
    ''' <summary>
    ''' Window width, height, position and state, captured in Load after the load-time sizing has
    ''' run and written back when the form closes.
    ''' </summary>
    Dim width_memory As Integer
    Dim height_memory As Integer
    Dim top_memory As Integer
    Dim left_memory As Integer
    Dim State_memory As Integer
    ''' <summary>
    ''' Millimetres subtracted from the page height and bottom margin handed to the text control.
    ''' Load sets it before calling Setup_A4_start_page, so the first page setup already subtracts 3
    ''' rather than the field's default of 0.
    ''' </summary>
    Dim Compensation_for_Active_reports As Integer


    ''' <summary>
    ''' Offers to save unsaved changes, then clears the editor, disposes the two helper forms,
    ''' restores the window geometry recorded at load and hands control back to the main menu.
    ''' </summary>
    Private Sub Custom_Letter_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            If Custom_Change = -1 Then
                ' vbOKCancel (1) plus vbAbortRetryIgnore (2) add up to the Yes/No/Cancel button
                ' set, so the reply is 6 for Yes, 7 for No or 2 for Cancel.
                Dim response As Integer = MsgBox("The current 'Custom Letter' needs saving." & Carriage_R_D & "Do you wish to save before exiting this area?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, Pc)
                ' Cancel keeps the form open. No falls through, and the form closes without
                ' saving.
                If response = 2 Then e.Cancel = True : Exit Sub
                If response = 6 Then
                    save_canceled = 0
                    ' The save handler reports a cancelled or failed save only through
                    ' save_canceled. Seeing -1 here stops the close so the edits stay in the
                    ' editor.
                    Custom_Save_Record_Click(CType(sender, Object), Dummy)
                    If save_canceled = True Then e.Cancel = True : Exit Sub
                End If
            End If

            Custom_Text.ResetContents()

            'reset the form to a single object
            Custom_letter_dont_print_if.Dispose()
            Custom_Letter_Preview.Dispose()

            ' Puts back the size, position and window state recorded in Load, undoing any resizing
            ' done while the letter was open.
            Me.Width = width_memory
            Me.Height = height_memory
            Me.Top = top_memory
            Me.Left = left_memory
            Me.WindowState = State_memory

            Return_To_Main_Menu(Me)

        Catch ex As Exception

            ' An exception anywhere in the close sequence is only reported, and e.Cancel is left
            ' unset, so the form still closes.
            err("Custom Letter Form Closing", ex, "", 0)

        End Try

    End Sub


    Private Sub Custom_Letter_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer code and Scale_Mode_Rescale_Set after it. The
    ''' rulers can only be attached once InitializeComponent has created Custom_Text and the two
    ''' ruler bars.
    ''' </summary>
    Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Set the text control RulerBar property
        Custom_Text.RulerBar = Letter_rulerH
        Custom_Text.VerticalRulerBar = Letter_RulerV
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Sizes and captions the window, records the geometry that is restored on close, applies the
    ''' A4 default page, and primes spelling and toolbar state before the user types.
    ''' </summary>
    Private Sub Custom_Letter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Try

            'arrange the window as scaled pevious to the last shutdown
            Setup_Window_Size(Me)
            Call Setup_Caption(Me)

            'this is used to close the window if the escape key is pressed
            Call LoadHelp(Me)

            'memory
            width_memory = Me.Width
            height_memory = Me.Height
            top_memory = Me.Top
            left_memory = Me.Left
            State_memory = Me.WindowState
            Caption_title = Me.Text
            ' Must be assigned before Setup_A4_start_page below, which subtracts it from the
            ' control's page height.
            Compensation_for_Active_reports = 3

            'There is no updating of Active reports when printing, but the last page is truncated by 3, as such there is
            'a 3mm adjustment of the image to compensate for this adjustment

            'description of window needs updating according to current use
            Me.Text = Caption_title & " (New Document)"

            'Set units to millimeters
            Custom_Text.PageUnit = 4

            'i have to enable the speller once on start up otherwise the icon in the custom menu does not correctly reflect the current setting.
            'this may become apparant for other service areas in the furture that have a spell checker
            Spelling_Setup(Custom_Text, Speller_Switch, -1)

            'set page size to A4 and assume a standard size
            Setup_A4_start_page()

            'this section handles the buttons and whether usage has been performed or not, and menu lines
            Call EnableToolbarButtons()

            ' When address_format is True the State placeholder entry is relabelled, and its click
            ' handler then inserts "[Town/City]" instead of "[State]".
            If address_format = True Then
                ToolStripMenuItem3.Text = "Town/City"
            End If

            Exit Sub

        Catch ex As Exception

            err("Custom Letter Load", ex, "", 0)

        End Try

    End Sub
    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        Call ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        Call ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Call Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Call Toolbox_Manual_specific_page(18)
    End Sub

    ''' <summary>
    ''' Offers to save before navigating. Declining discards the unsaved flag, and a successful save
    ''' leaves it clear. A cancelled save restores the flag and stays on this form.
    ''' </summary>
    Private Sub ToolStripMenuItem_Navigate_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        If Custom_Change = -1 Then
            Dim response As MsgBoxResult = MsgBox("The current 'Custom Letter' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before 'Navigating' to a new area?", vbYesNo + vbQuestion, Pc)
            ' Cleared before the answer is acted on, so answering No lets navigation proceed with
            ' the letter treated as saved.
            Custom_Change = 0
            If response = vbYes Then
                save_canceled = 0
                Custom_Save_Record_Click(CType(sender, Object), Dummy)
                If save_canceled = True Then Custom_Change = -1 : Exit Sub
            End If
        End If
        Call ToolBox_Navigate(Me, 23)
    End Sub

    ''' <summary>
    ''' selection is never assigned, so Toolbox_Close receives 0.
    ''' </summary>
    Private Sub ToolStripMenuItem_Exit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim selection As Integer
        Call Toolbox_Close(selection)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Call Quick_Date_Activate()
    End Sub

    ''' <summary>
    ''' Offers to save, checks the network, lets the user pick a letter, then loads its content,
    ''' page geometry and don't-print flags and marks it as saved.
    ''' </summary>
    Private Sub ToolStripButton_open_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_open.Click

        Try

            If Custom_Change = -1 Then
                ' Same Yes/No/Cancel button combination as on close: 2 aborts the open, 6 saves
                ' first, and 7 loads without saving.
                Dim response As Integer = MsgBox("The current 'Custom Letter' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before loading in a new 'Custom Letter'?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, Pc)
                If response = 2 Then
                    Exit Sub
                End If
                If response = 6 Then
                    save_canceled = 0
                    Call Custom_Save_Record_Click(CType(sender, Object), Dummy)
                    If save_canceled = True Then Exit Sub
                End If
            End If

            'this code is just in case the Custom Letters folder is located on the wi-fi system
            If network_available() = 0 Then
                ' Stops before the file dialog when network_available reports 0, because the
                ' letters folder may sit on a network share.
                Exit Sub
            End If

            'identify and load the file 
            Custom_Letter_Load_Document.ShowDialog()

            'do not update Active reports if no file found
            If pass1 = -1 Then Exit Sub

            ' The load dialog returns the chosen letter name in PassA and sets pass1 to -1 when
            ' nothing was chosen.
            Dim Loc As String = PassA
            Dim path1 As String
            ' Letters are stored flat under Custom_Letter_Path as name plus ".CsL"; for example,
            ' the name "Welcome" gives Custom_Letter_Path & "Welcome.CsL".
            path1 = Custom_Letter_Path & Loc & ".CsL"
            ' Current_file and the caption are updated before the existence check, so the next
            ' plain save writes to this name.
            Current_file = Loc

            'description of window needs updating according to current use
            Me.Text = Caption_title & " (" & Current_file & ")"

            Dim loadSettings As New TXTextControl.LoadSettings
            Dim C_pageMargin As New TXTextControl.PageMargins
            Dim C_pageSize As New TXTextControl.PageSize
            Dim temp_array() As String

            If System.IO.File.Exists(path1) = True Then

                'load the file
                Custom_Text.ResetContents()
                ' Uses the same InternalUnicodeFormat as Common_Save_Report. Load fills
                ' loadSettings with the margins, page size and DocumentTitle stored in the file.
                Custom_Text.Load(path1, TXTextControl.StreamType.InternalUnicodeFormat, loadSettings)

                'load pagemargins
                C_pageMargin = loadSettings.PageMargins
                C_pageSize = loadSettings.PageSize

                ' Copies the file's geometry into the C_ fields so that page setup and the next
                ' save start from the loaded values rather than the previous letter's.
                C_Margin_Left = C_pageMargin.Left
                C_Margin_top = C_pageMargin.Top
                C_Margin_Bottom = C_pageMargin.Bottom
                C_Margin_Right = C_pageMargin.Right
                C_Height = C_pageSize.Height
                C_width = C_pageSize.Width


                'load in dont print settings
                temp_array = Split(loadSettings.DocumentTitle, ",")
                ' DocumentTitle holds the comma-separated flags written by Dont_print_setup, e.g.
                ' "1,0,0,1,0,0,1", which are split and pushed back onto the checkboxes.
                Call Fix_dont_print_window(temp_array)

                Custom_Change = 0

            End If

            ' Enables the New, Save, Preview, cut and copy group now that a document is loaded.
            Call Switch_Toolbar(-1)
            Exit Sub

        Catch ex As Exception

            err("Custom Letter Open", ex, "", 0)

        End Try


    End Sub


    ''' <summary>
    ''' Validates the removal filters, resolves a file name (reusing Current_file when there is one)
    ''' and delegates the write to Common_Save_Report.
    ''' </summary>
    Private Sub Custom_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Custom_Save_Record.Click

        Try

            ' removal_test has already shown its own message when it returns True, so only the
            ' cancellation flag is set here.
            If removal_test() = True Then
                save_canceled = True
                Exit Sub
            End If

            'if the file name has been populated previously (from the 1st save, or if loaded from a document) 
            'then update the file previous to the preview without any 'save as' window popup details

            If Len(Current_file) > 0 Then
                ' PassA is the channel from which Common_Save_Report reads the file name. For an
                ' already named letter it is refilled here, so no dialog appears.
                PassA = Current_file
            Else

                'if no file name exists then open the document name and address window 
                Custom_Letter_Save.ShowDialog()

                ' The save dialog leaves the chosen name in PassA and sets pass1 to 0 when the
                ' user cancels.
                If pass1 = 0 Then
                    save_canceled = True
                    Exit Sub
                End If
            End If

            'load the data into the custom letter
60:         Call Common_Save_Report()

            Exit Sub

        Catch ex As Exception

            err("Custom Letter Save A", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Always shows the naming dialog, even when Current_file is set, so the letter can be written
    ''' under a new name. That name then becomes Current_file in Common_Save_Report.
    ''' </summary>
    Private Sub Custom_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Custom_Save_As.Click

        Try

            If removal_test() = True Then
                save_canceled = True
                Exit Sub
            End If


            'if no file name exists then open the document name and address window 
            Custom_Letter_Save.ShowDialog()

            If pass1 = 0 Then
                save_canceled = True
                Exit Sub
            End If

60:         Call Common_Save_Report()

            Exit Sub

        Catch ex As Exception

            err("Custom Letter Save B", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Writes the editor to Custom_Letter_Path &amp; PassA &amp; ".CsL" with the C_ geometry and
    ''' the don't-print flags, then optionally copies it to the cloud folder. Callers must fill
    ''' PassA before calling.
    ''' </summary>
    Private Sub Common_Save_Report()

        Try

            'this code is just in case the Custom Letters folder is located on the wi-fi system
            If network_available() = 0 Then
                ' Flagging cancellation makes the caller's prompt flow stop, leaving Custom_Change
                ' at -1 so the letter still counts as unsaved.
                save_canceled = True
                Exit Sub
            End If

            'create a common file
            Dim temp_file As String = Custom_Letter_Path & PassA & ".CsL"
            ' Adopting PassA as Current_file means later plain saves and previews reuse this name
            ' without asking.
            Current_file = PassA

            'description of window needs updating according to current use
            Me.Text = Caption_title & " (" & Current_file & ")"

            Dim saveSettings As New TXTextControl.SaveSettings
            Dim C_pageMargin As New TXTextControl.PageMargins
            Dim C_pageSize As New TXTextControl.PageSize

            'save down the dont print if headings
            saveSettings.DocumentTitle = Dont_print_setup()

            'setup thecreating page 
            C_pageMargin.Left = C_Margin_Left
            C_pageMargin.Top = C_Margin_top
            C_pageMargin.Bottom = C_Margin_Bottom
            C_pageMargin.Right = C_Margin_Right
            C_pageSize.Height = C_Height
            C_pageSize.Width = C_width

            'enable the images placed on the letter that they may be resized by the active reports system
            saveSettings.ImageCompressionQuality = 100

            ' The uncompensated C_ values are stored rather than the control's shortened page, so
            ' reloading an A4 letter gives 297 mm back rather than 294.
            saveSettings.PageMargins = C_pageMargin
            saveSettings.PageSize = C_pageSize
            ' Any existing file of the same name is deleted before the new save writes it.
            If System.IO.File.Exists(temp_file) = True Then System.IO.File.Delete(temp_file)
            Custom_Text.Save(temp_file, TXTextControl.StreamType.InternalUnicodeFormat, saveSettings)


            'handle cloud write
            Call Cloud_Custom_Letter_Change_Update()


            ' Cleared only after the local write and the cloud change update have both returned.
            ' An exception before this point leaves the letter marked unsaved.
            Custom_Change = 0

            ' In cloud mode a second copy is offered. It is refused when the host has letters
            ' disabled. Otherwise, on Yes, any old copy in the Dropbox guest edit folder is
            ' deleted and the file is zipped up under the same name.
            If Cloud_Active = True Then
                If Cloud_Letters_Active = False Then
                    MsgBox("Unable to add this Custom Letter to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Custom Letters enabled within its setup area." & Carriage_R_D & "To enable Custom Letters over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D & "This Letter will now be saved locally on this workstation.", vbInformation, Pc)
                Else
                    If MsgBox("Currently you are in Cloud mode and this Letter has been saved locally" & Carriage_R_D & "Would you like this Letter also updated at the church office?", vbQuestion + vbYesNo, Pc) = vbYes Then
                        Try
                            If System.IO.File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".CsL") = True Then System.IO.File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".CsL")
                            Call Zip_Up_file_Custom(temp_file, PassA & ".CsL")
                        Catch ex As Exception
                            ' Cloud failures are caught here, so they only show a message. The
                            ' local save still stands and save_canceled is not set.
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbInformation, Pc)
                        End Try
                    End If
                End If
            End If

60:
        Catch ex As Exception

            ' Marking the save cancelled makes every caller (close, open, new, navigate, preview)
            ' stop rather than move on from the unsaved letter.
            save_canceled = True
            err("Custom Letter Save 2", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Passes the C_ values to Custom_letter_page_Setup through pass1 to pass6. Unless pass9
    ''' reports cancel, it reads them back, applies a preset size chosen in pass7, checks that the
    ''' margins fit, and pushes compensated values to the control.
    ''' </summary>
    Private Sub ToolStripButton_page_setup_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_page_setup.Click

        Try

            'call the page setupform
            Dim setup_form As Form
            setup_form = New Custom_letter_page_Setup

            'call in deflt values
            pass1 = C_width
            pass2 = C_Height
            pass3 = C_Margin_top
            pass4 = C_Margin_Bottom
            pass5 = C_Margin_Right
            pass6 = C_Margin_Left
            ' The dialog reads and writes the shared pass variables, so the assignments above must
            ' precede ShowDialog and the reads below must follow it.
            setup_form.ShowDialog()

            'if nothing returned (cancel button hit) then exit leaving values alone
            If pass9 = True Then Exit Sub

            'retrieve setup
            C_width = pass1
            C_Height = pass2
            C_Margin_top = pass3
            C_Margin_Bottom = pass4
            C_Margin_Right = pass5
            C_Margin_Left = pass6


            'set page size
            Select Case pass7

                ' Cases 10 to 15 replace any width and height typed in the dialog with fixed
                ' millimetre sizes. Case 16, or any other pass7 value, keeps the typed values.
                Case 10 'At present A3 is disabled to the user
                    C_width = 420
                    C_Height = 297

                Case 11 'A4
                    C_width = 210
                    C_Height = 297

                Case 12 'A5
                    C_width = 148
                    C_Height = 210

                Case 13 'American Quarto 
                    C_width = 216
                    C_Height = 280

                Case 14 'American Legal 
                    C_width = 216
                    C_Height = 356

                Case 15 'Foolscap 
                    C_width = 220
                    C_Height = 110

                Case 16 'Custom

            End Select

            'The margins cannot equal the page size
            If C_Margin_top + C_Margin_Bottom > C_Height Then
                ' The test is strictly greater-than. On A4 (297 high), a top of 150 with a bottom
                ' of 150 totals 300 and is rejected, while a total of exactly 297 is accepted.
                MsgBox("Unable to accept these new page settings as when you combine the Top margin with the Bottom margin the size is greater than the height of the page", vbInformation, Pc)
                Exit Sub
            End If

            If C_Margin_Left + C_Margin_Right > C_width Then
                MsgBox("Unable to accept these new page settings as when you combine the Left margin with the Right margin the size is greater than the width of the page", vbInformation, Pc)
                Exit Sub
            End If

            Custom_Text.PageMargins.Left = C_Margin_Left
            Custom_Text.PageMargins.Right = C_Margin_Right

            'There is no updating of Active reports when printing, but the last page is truncated by 3, as such there is
            'a 3mm adjustment of the image to compensate for this adjustment
            Custom_Text.PageMargins.Bottom = C_Margin_Bottom - Compensation_for_Active_reports
            Custom_Text.PageMargins.Top = C_Margin_top
            Custom_Text.PageSize.Width = C_width
            ' Height is shortened by a literal 3, equal to the compensation value set in Load; for
            ' example, A5's 210 becomes 207 in the control.
            Custom_Text.PageSize.Height = C_Height - 3

            Exit Sub

        Catch ex As Exception

            err("Custom Letter Page Setup", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Any content change marks the letter unsaved (True is stored as -1) and re-enables the
    ''' toolbar group. When TX_Text_Control_Paragraph_Change is set, the paragraph values captured
    ''' on Enter by Custom_Text_KeyPress are reapplied first.
    ''' </summary>
    Private Sub Custom_Text_Changed(sender As System.Object, e As System.EventArgs) Handles Custom_Text.Changed

        'for reasons unknown when changes do not occur in tool box to the custom letter
        'this restore updates the value previous to saving such that the paragraph formatting is not upset by a change in page size.....

        If TX_Text_Control_Paragraph_Change = True Then
            Call TX_Restore_Pargraph_Change_Values(Custom_Text)
        End If

        Call EnableToolbarButtons()
        Custom_Change = True
        Call Switch_Toolbar(-1)

    End Sub

    Private Sub Custom_Letter_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Repaints the text control after the form changes size.
        Custom_Text.Refresh()
    End Sub

    Private Sub Custom_Letter_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Custom_Text.Focus()

    End Sub

    ''' <summary>
    ''' sw is compared with and assigned to Boolean Enabled properties, so -1 enables the group and
    ''' 0 disables it. ToolStripButton_New serves as the marker of the group's state, and the method
    ''' returns early when it already matches.
    ''' </summary>
    Sub Switch_Toolbar(ByVal sw As Integer)

        If ToolStripButton_New.Enabled = sw Then Exit Sub

        ToolStripButton_New.Enabled = sw
        Save_dropdown_menu.Enabled = sw
        ToolStripButton_preview.Enabled = sw
        ToolStripDropDownButton2.Enabled = sw
        ToolStripButton3_Cut.Enabled = sw
        ToolStripButton1_Copy.Enabled = sw
        Exit Sub

    End Sub

    ''' <summary>
    ''' Maps array position i to the i-th checkbox on Custom_letter_dont_print_if, in the order
    ''' Dont_print_setup writes them. Only "1" checks a box and any other text unchecks it. Arrays
    ''' shorter than seven leave the remaining boxes as they were, and entries past index 6 are
    ''' ignored.
    ''' </summary>
    Public Sub Fix_dont_print_window(ByVal Dont_print_array() As String)

        For i = 0 To UBound(Dont_print_array)

            Select Case i

                Case 0
                    If Dont_print_array(0) = "1" Then
                        Custom_letter_dont_print_if.Primary.Checked = True
                    Else
                        Custom_letter_dont_print_if.Primary.Checked = False
                    End If

                Case 1
                    If Dont_print_array(1) = "1" Then
                        Custom_letter_dont_print_if.Secondary.Checked = True
                    Else
                        Custom_letter_dont_print_if.Secondary.Checked = False
                    End If

                Case 2
                    If Dont_print_array(2) = "1" Then
                        Custom_letter_dont_print_if.Primary_Spouse.Checked = True
                    Else
                        Custom_letter_dont_print_if.Primary_Spouse.Checked = False
                    End If

                Case 3
                    If Dont_print_array(3) = "1" Then
                        Custom_letter_dont_print_if.Primary_title.Checked = True
                    Else
                        Custom_letter_dont_print_if.Primary_title.Checked = False
                    End If

                Case 4
                    If Dont_print_array(4) = "1" Then
                        Custom_letter_dont_print_if.Secondary_title.Checked = True
                    Else
                        Custom_letter_dont_print_if.Secondary_title.Checked = False
                    End If

                Case 5
                    If Dont_print_array(5) = "1" Then
                        Custom_letter_dont_print_if.Children.Checked = True
                    Else
                        Custom_letter_dont_print_if.Children.Checked = False
                    End If

                Case 6
                    If Dont_print_array(6) = "1" Then
                        Custom_letter_dont_print_if.Address.Checked = True
                    Else
                        Custom_letter_dont_print_if.Address.Checked = False
                    End If

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Builds seven comma-separated digits, one per checkbox in the order Primary, Secondary,
    ''' Primary_Spouse, Primary_title, Secondary_title, Children, Address, with no trailing comma.
    ''' For example, only Primary and Address checked gives "1,0,0,0,0,0,1".
    ''' </summary>
    Function Dont_print_setup() As String

        Dont_print_setup = ""

        If Custom_letter_dont_print_if.Primary.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Secondary.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Primary_Spouse.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Primary_title.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Secondary_title.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Children.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1,"
        Else
            Dont_print_setup = Dont_print_setup & "0,"
        End If
        If Custom_letter_dont_print_if.Address.Checked = True Then
            Dont_print_setup = Dont_print_setup & "1"
        Else
            Dont_print_setup = Dont_print_setup & "0"
        End If

        Exit Function

    End Function

    ''' <summary>
    ''' Gives the control A4 with 10 mm margins and the 297 height reduced by the compensation (294
    ''' when it is 3). The C_ fields keep the full 297, so the dialogs and saved files show true A4.
    ''' </summary>
    Public Sub Setup_A4_start_page()

        'set page size 297mm(A4 height)x210mm(A4 width) minus 3mm (compensation factor for active reports) 
        Custom_Text.PageMargins.Left = 10
        Custom_Text.PageMargins.Right = 10
        Custom_Text.PageMargins.Bottom = 10
        Custom_Text.PageMargins.Top = 10
        Custom_Text.PageSize.Width = 210
        Custom_Text.PageSize.Height = 297 - Compensation_for_Active_reports

        C_Margin_Left = 10
        C_Margin_Right = 10
        C_Margin_Bottom = 10
        C_Margin_top = 10
        C_width = 210
        C_Height = 297

    End Sub

    ''' <summary>
    ''' Hands pass2 = 34 to Email_Image before it opens. The dialog returns pass1 = 0 when no image
    ''' was picked, and otherwise the image file in PassA. The image is embedded as data rather than
    ''' linked, is resizable, and is placed inline as a character.
    ''' </summary>
    Private Sub ToolStripButton3_Image_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3_Image.Click

        'pass on dummy variable
        pass2 = 34

        'default to SOLTEREL
        Email_Image.ShowDialog()

        'if no image load exit
        If pass1 = 0 Then Exit Sub

        'create the image file and store in filebase
        Dim new_Image = New TXTextControl.Image()
        new_Image.FileName = PassA
        new_Image.SaveMode = TXTextControl.ImageSaveMode.SaveAsData
        new_Image.Sizeable = True
        new_Image.ExportFilterIndex = 2

        'place the image at cursor in the custom letter
        Custom_Text.Images.Add(new_Image, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.AsCharacter)

    End Sub

    ''' <summary>
    ''' Preview works from the saved file, so unsaved changes are saved first. A named letter is
    ''' saved silently and an unnamed one only after a Yes. A No answer or a cancelled save stops
    ''' the preview. PassA then carries the letter name to Custom_Letter_Preview.
    ''' </summary>
    Private Sub ToolStripButton_preview_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_preview.Click

        Try

            If Custom_Change = -1 Then
                If Len(Current_file) > 0 Then
                    save_canceled = 0
                    Custom_Save_Record_Click(CType(sender, Object), Dummy)
                    If save_canceled = True Then Exit Sub
                Else
                    If MsgBox("The current 'Custom Letter' has not had its alterations saved." & Carriage_R_D & "Before running the 'Preview' option the alterations must be saved first" & Carriage_R_D & "Save changes now?", vbYesNo + vbQuestion, Pc) = vbNo Then Exit Sub
                    save_canceled = 0
                    Custom_Save_Record_Click(CType(sender, Object), Dummy)
                    If save_canceled = True Then Exit Sub
                End If
            End If

            'refine preview data
70:         PassA = Current_file

            'activate preview
            Custom_Letter_Preview.ShowDialog()

            Exit Sub

        Catch ex As Exception

            err("Custom Letter Preview", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same Yes/No/Cancel prompt as open. The editor is then cleared, captioned as a new
    ''' document, reset to A4, the toolbar group is disabled and the unsaved flag is cleared.
    ''' </summary>
    Private Sub ToolStripButton_New_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_New.Click

        Try

            If Custom_Change = -1 Then
                Dim response As Integer = MsgBox("The current 'Custom Letter' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before loading in a new 'Custom Letter'?", vbOKCancel + vbAbortRetryIgnore + vbQuestion, Pc)
                If response = 2 Then Exit Sub
                If response = 6 Then
                    save_canceled = 0
                    Custom_Save_Record_Click(CType(sender, Object), Dummy)
                    If save_canceled = True Then Exit Sub
                End If
            End If

            Custom_Text.ResetContents()

            Me.Text = Caption_title & " (New Document)"
            Current_file = ""
            Call Setup_A4_start_page()
            Custom_Text.Text = ""

            ' The group stays disabled until the first edit, when Custom_Text_Changed calls
            ' Switch_Toolbar(-1) again.
            Call Switch_Toolbar(0)

            ' Cleared after all the resets above, so the blank document starts out counted as
            ' saved.
            Custom_Change = 0

            Exit Sub

        Catch ex As Exception

            err("Custom Letter New", ex, "", 0)

        End Try


    End Sub

    Private Sub Speller_Switch_Click(sender As System.Object, e As System.EventArgs) Handles Speller_Switch.Click
        ' The click passes 1 where Load passed -1 to the same Spelling_Setup routine.
        Call Spelling_Setup(Custom_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        'call user dictionary
        Spelling_User_Edit.ShowDialog()
        ' Rechecks the text after the dictionary dialog closes so that edited entries take effect
        ' on words already typed.
        Call Redo_spelling_check(Custom_Text)
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TextColourToolStripMenuItem.Click
        Call Set_TextControl_Colour(Custom_Text, 0)
        Custom_Text.Focus()
    End Sub

    Private Sub ToolStripButton3_Cut_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3_Cut.Click
        Custom_Text.Cut()
    End Sub

    Private Sub ToolStripButton_Paste_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Paste.Click
        Custom_Text.Paste()
    End Sub

    Private Sub ToolStripButton1_Copy_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1_Copy.Click
        Custom_Text.Copy()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Call Set_TextControl_Colour(Custom_Text, 1)
        Custom_Text.Focus()
    End Sub

    Private Sub ToolStripButton_object_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_object.Click

        'displays the objects
        ContextMenu_Objects.Show(Button1, New System.Drawing.Point(0, 0))

    End Sub

    Private Sub ContextMenu_Images_Cut_Click(sender As System.Object, e As System.EventArgs) Handles ContextMenu_Images_Cut.Click
        ' Each placeholder handler replaces the current selection with a bracketed token and
        ' returns focus to the editor. The tokens must match Name_array in removal_test, so
        ' changing one here means changing it there too.
        Custom_Text.Selection.Text = "[Surname]"
        Custom_Text.Focus()
    End Sub

    Private Sub ContextMenu_Images_Copy_Click(sender As System.Object, e As System.EventArgs) Handles ContextMenu_Images_Copy.Click
        Custom_Text.Selection.Text = "[Primary_Adult_Name]"
        Custom_Text.Focus()
    End Sub

    Private Sub ContextMenu_Images_Paste_Click(sender As System.Object, e As System.EventArgs) Handles ContextMenu_Images_Paste.Click
        Custom_Text.Selection.Text = "[Secondary_Adult_Name]"
        Custom_Text.Focus()
    End Sub

    Private Sub ContextMenu_Images_FormatImage_Click(sender As System.Object, e As System.EventArgs) Handles ContextMenu_Images_FormatImage.Click
        Custom_Text.Selection.Text = "[Primary_&_Secondary_Adult_Name]"
        Custom_Text.Focus()
    End Sub

    Private Sub FirstSecondAdultNameSurnameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FirstSecondAdultNameSurnameToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Primary_&_Secondary_Adult_Name_&_Surname]"
        Custom_Text.Focus()
    End Sub

    Private Sub TitlesFirstDecondAdultNameSurnameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TitlesFirstDecondAdultNameSurnameToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Titles_&_Primary_&_Secondary_Adult_Name_&_Surname]"
        Custom_Text.Focus()
    End Sub

    Private Sub TitlesFirstSecondAdultInitialSurnameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TitlesFirstSecondAdultInitialSurnameToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]"
        Custom_Text.Focus()
    End Sub

    Private Sub FirstAdultToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FirstAdultToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Primary_Adult_Title]"
        Custom_Text.Focus()
    End Sub

    Private Sub SecondaryAdultTitleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SecondaryAdultTitleToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Secondary_Adult_Title]"
        Custom_Text.Focus()
    End Sub

    Private Sub ChildrensNamesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChildrensNamesToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Childrens_Names]"
        Custom_Text.Focus()
    End Sub

    Private Sub StreetAddressToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StreetAddressToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[____Street_Address____]"
        Custom_Text.Focus()
    End Sub

    Private Sub StreetAddressLine2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StreetAddressLine2ToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[____Street_line_2_____]"
        Custom_Text.Focus()
    End Sub

    Private Sub SuburbPostCodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SuburbPostCodeToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[____Suburb____]"
        Custom_Text.Focus()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Custom_Text.Selection.Text = "[PostCode]"
        Custom_Text.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Inserts the token for the current address format, in step with the menu label set in
        ' Load.
        If address_format = False Then
            Custom_Text.Selection.Text = "[State]"
        Else
            Custom_Text.Selection.Text = "[Town/City]"
        End If

        Custom_Text.Focus()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Custom_Text.Selection.Text = "[Country]"
        Custom_Text.Focus()
    End Sub

    Private Sub FamilyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FamilyToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[&_Family]"
        Custom_Text.Focus()
    End Sub

    Private Sub ComputerDateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ComputerDateToolStripMenuItem.Click
        Custom_Text.Selection.Text = "[Computer_Date]"
        Custom_Text.Focus()
    End Sub

    Private Sub RemovalFilterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemovalFilterToolStripMenuItem.Click
        ' The formatting note appears only on the first use in each form instance;
        ' removal_filter_item is only ever set to -1 here. "[R]" markers must then be placed in
        ' pairs around exactly one placeholder to pass removal_test.
        If removal_filter_item = 0 Then
            removal_filter_item = -1
            MsgBox("Please Note: When using Removal Filters the text format must all be the same between the removal filters, for example if you set some of the text to a different font, font size or bold the removal filter will not work.", vbInformation, Pc)
        End If
        Custom_Text.Selection.Text = "[R]"
        Custom_Text.Focus()
    End Sub

    Private Sub DontPrintIfToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DontPrintIfToolStripMenuItem.Click
        ' The dialog's checkboxes are read later by Dont_print_setup. The letter is marked unsaved
        ' whether or not a box changed.
        Custom_letter_dont_print_if.ShowDialog()
        Custom_Change = -1
    End Sub

    ''' <summary>
    ''' Cut and Copy both follow CanCopy because both need a selection. Refreshed on load, focus,
    ''' caret moves and content changes.
    ''' </summary>
    Sub EnableToolbarButtons()

        ToolStripButton3_Cut.Enabled = (Custom_Text.CanCopy)
        ToolStripButton1_Copy.Enabled = (Custom_Text.CanCopy)
        ToolStripButton_Paste.Enabled = Custom_Text.CanPaste

    End Sub

    Private Sub Custom_Text_GotFocus(sender As Object, e As EventArgs) Handles Custom_Text.GotFocus
        Call EnableToolbarButtons()
    End Sub

    Private Sub Custom_Text_InputPositionChanged(sender As Object, e As EventArgs) Handles Custom_Text.InputPositionChanged
        Call EnableToolbarButtons()
    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Objects.Opening

        ' Enables the context items from the editor's state each time the menu opens. Search is
        ' enabled only when there is text, and the Undo and Redo captions name the pending action.
        Context_Cut.Enabled = (Custom_Text.CanCopy)
        Context_Copy.Enabled = (Custom_Text.CanCopy)
        Context_Paste.Enabled = Custom_Text.CanPaste
        Context_Undo.Enabled = Custom_Text.CanUndo
        Context_Redo.Enabled = Custom_Text.CanRedo
        If Len(Custom_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If


        ' Display "Undo x" and "Redo y" to indicate the action
        '  to be reversed or reapplied in the Edit menu
        Context_Undo.Text = "Undo " + Custom_Text.UndoActionName
        Context_Redo.Text = "Redo " + Custom_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Custom_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Custom_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        Custom_Text.Focus()
        Custom_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click
        Custom_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click
        Custom_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click
        Custom_Text.Find()
    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As EventArgs) Handles Context_Colour.Click
        Call Set_TextControl_Colour(Custom_Text, 0)
        Custom_Text.Focus()
    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        Call Set_TextControl_Colour(Custom_Text, 1)
        Custom_Text.Focus()
    End Sub


    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening
        ' GetItem returns the table at the current input position, or Nothing. The dropdown
        ' handlers set each item's state from it, and the click handlers further down call GetItem
        ' without a Nothing check, relying on those disabled states.
        Dim tb As TXTextControl.Table = Custom_Text.Tables.GetItem
        mnuTable_Properties.Enabled = (tb IsNot Nothing)
        If tb Is Nothing Then
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        Else
            mnuTable_Delete.Enabled = True
            mnuTable_Split.Enabled = tb.CanSplit
            mnuTable_Select.Enabled = True
        End If
    End Sub

    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening
        mnuTable_Insert_Table.Enabled = Custom_Text.Tables.CanAdd
        Dim tb As TXTextControl.Table = Custom_Text.Tables.GetItem
        If tb Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = tb.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = tb.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = tb.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = tb.Rows.CanAdd
        End If
    End Sub

    Private Sub mnuTable_Insert_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click
        ' pass1 is set to 34 only while frmInsertTable is open and is reset to 0 once it closes.
        ' frm.tx gives the dialog the editor to insert the table into.
        pass1 = 34
        Dim frm As New frmInsertTable()
        frm.tx = Custom_Text
        frm.ShowDialog()
        pass1 = 0
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        Custom_Text.Tables.GetItem.Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        Custom_Text.Tables.GetItem.Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub

    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click
        Custom_Text.Tables.GetItem.Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click
        Custom_Text.Tables.GetItem.Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening
        ' Delete Table follows Columns.CanRemove, and the row, column and cell entries follow
        ' their collections' CanRemove at the caret.
        Dim tb As TXTextControl.Table = Custom_Text.Tables.GetItem
        If tb Is Nothing Then
            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False
        Else
            mnuTable_Delete_Table.Enabled = tb.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = tb.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = tb.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = tb.Cells.CanRemove
            mnuTable_Delete_Cells_entireColumn.Enabled = tb.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = tb.Rows.CanRemove
        End If
    End Sub

    Private Sub mnuTable_Delete_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        Custom_Text.Tables.Remove()
    End Sub

    Private Sub mnuTable_Delete_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        Custom_Text.Tables.GetItem.Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        Custom_Text.Tables.GetItem.Rows.Remove()
    End Sub


    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click
        Custom_Text.Tables.GetItem.Cells.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click
        Custom_Text.Tables.GetItem.Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click
        Custom_Text.Tables.GetItem.Columns.Remove()
    End Sub

    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Custom_Text.Tables.GetItem.MergeCells()
    End Sub

    Private Sub mnuTable_Split_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Custom_Text.Tables.GetItem.SplitCells()
    End Sub

    Private Sub mnuTable_Split_Above_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click
        Custom_Text.Tables.GetItem.Split(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click
        Custom_Text.Tables.GetItem.Split(TXTextControl.TableAddPosition.After)
    End Sub

    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening
        ' Row, cell and column are looked up only inside a table, so each Select item is enabled
        ' only when that element exists at the caret.
        Dim tb As TXTextControl.Table = Nothing
        Dim tr As TXTextControl.TableRow = Nothing
        Dim tc As TXTextControl.TableCell = Nothing
        Dim tcl As TXTextControl.TableColumn = Nothing

        tb = Custom_Text.Tables.GetItem
        If tb IsNot Nothing Then
            tr = tb.Rows.GetItem
            tc = tb.Cells.GetItem
            tcl = tb.Columns.GetItem
        End If

        mnuTable_Select_Table.Enabled = (tb IsNot Nothing)
        mnuTable_Select_Row.Enabled = (tr IsNot Nothing)
        mnuTable_Select_Cell.Enabled = (tc IsNot Nothing)
        mnuTable_Select_Column.Enabled = (tcl IsNot Nothing)

    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click
        Custom_Text.Tables.GetItem.Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        Custom_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Column.Click
        Custom_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        Custom_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    Private Sub mnuTable_GridLines_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Custom_Text.Tables.GridLines = Not (Custom_Text.Tables.GridLines)
    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click
        Custom_Text.TableFormatDialog()
    End Sub

    Private Sub Custom_Text_Click(sender As Object, e As EventArgs) Handles Custom_Text.Click
    End Sub

    ''' <summary>
    ''' Every image not placed as a character is given the embedded, sizeable, filter-2 settings
    ''' used by the toolbar insert, and its insertion mode is set to 0. The loop covers all images,
    ''' not just the new one. Errors are swallowed, and the letter is marked unsaved either way.
    ''' </summary>
    Private Sub Custom_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Custom_Text.ImageCreated

        Try

            For Each letter_image As TXTextControl.Image In Custom_Text.Images

                ' Compares the enum's name as text, so only images whose mode prints as
                ' "AsCharacter" are skipped.
                If letter_image.InsertionMode.ToString <> "AsCharacter" Then

                    letter_image.SaveMode = TXTextControl.ImageSaveMode.SaveAsData
                    letter_image.Sizeable = True
                    letter_image.ExportFilterIndex = 2
                    letter_image.InsertionMode = CType(0, TXTextControl.ImageInsertionMode)

                End If

            Next

        Catch ex As Exception

        End Try

        Custom_Change = True

    End Sub

    Private Sub Custom_Text_ImageDeleted(sender As Object, e As TXTextControl.ImageEventArgs) Handles Custom_Text.ImageDeleted

        ' Deleting an image marks the letter unsaved without raising a prompt.
        Custom_Change = True

    End Sub

    Private Sub Custom_Text_ImageMoved(sender As Object, e As TXTextControl.ImageEventArgs) Handles Custom_Text.ImageMoved

        ' Moving or resizing an image repaints the editor and marks the letter unsaved.
        Custom_Text.Refresh()
        Custom_Change = True

    End Sub

    ''' <summary>
    ''' Shows a message and returns True when the [R] markers are unpaired or a pair does not
    ''' enclose exactly one placeholder token. Returns False when every pair is valid. The save
    ''' handlers abort on True. Matching ignores case because both the text and the tokens are
    ''' upper-cased before InStr.
    ''' </summary>
    Function removal_test() As Object

        Dim removal_text As String = Custom_Text.Text
        Dim total As Integer
        Dim Mid_reminder As Integer
        Dim remove_counter As Integer = 0
        Do
            ' First pass only counts the markers, to check that they can form pairs.
            Mid_reminder = InStr(UCase(removal_text), "[R]", CompareMethod.Binary)
            If Mid_reminder > 0 Then
                removal_text = Mid(removal_text, 1, Mid_reminder - 1) & Mid(removal_text, Mid_reminder + 4, Len(removal_text))
                remove_counter = remove_counter + 1
            End If

        Loop Until Mid_reminder = 0

        If remove_counter > 0 Then
            ' Parity check by rounding. Four markers give 2.0, which assigns 2 to total, a
            ' difference of 0, and is accepted. Three give 1.5, which VB rounds to the even 2, a
            ' difference of -0.5, and is rejected. Any odd count leaves a half that the rounding
            ' cannot remove.
            Dim half_count As Single = remove_counter / 2
            total = half_count
            If half_count - total <> 0 Then
                Mid_reminder = MsgBox("You have incorrectly used the removal filter, an uneven amount are on this letter, as a removal filter must have one before an object and after an object, so an even amount must exist on the letter." & Carriage_R & "Please fix this up before continuing.", vbInformation, Pc)
                removal_test = True
                Exit Function
            End If
        End If

        'If the above removals open and close can be matched the we can look deeper for other faults
        Dim no_object_flag As Integer
        Dim reminder As Integer
        Dim reminder2 As Integer
        ' 19 tokens, indices 0 to 18, matching the text inserted by the placeholder menu handlers.
        Dim Name_array(18) As String

        Dim array_check As Integer
        Dim array_start As Integer = 0
        Dim removal_position As Integer
        Dim size_test As Integer
        Dim mid_test As Integer
        Dim object_counter As Integer

        Name_array(0) = "[Surname]"
        Name_array(1) = "[Primary_Adult_Name]"
        Name_array(2) = "[Secondary_Adult_Name]"
        Name_array(3) = "[Primary_&_Secondary_Adult_Name]"
        Name_array(4) = "[Primary_&_Secondary_Adult_Name_&_Surname]"
        Name_array(5) = "[Titles_&_Primary_&_Secondary_Adult_Name_&_Surname]"
        Name_array(6) = "[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]"
        Name_array(7) = "[Primary_Adult_Title]"
        Name_array(8) = "[Secondary_Adult_Title]"
        Name_array(9) = "[Childrens_Names]"
        Name_array(10) = "[____Street_Address____]"
        Name_array(11) = "[____Street_line_2_____]"
        Name_array(12) = "[____Suburb____]"
        Name_array(13) = "[PostCode]"
        Name_array(14) = "[State]"
        Name_array(15) = "[Country]"
        Name_array(16) = "[&_Family]"
        Name_array(17) = "[Computer_Date]"
        Name_array(18) = "[Town/City]"

        ' Second pass starts from a fresh copy of the text and consumes one [R] pair per loop
        ' iteration.
        removal_text = Custom_Text.Text

        Do

            ' The object /removal filter tests will be successful if:
            'only one removal filter exists in the document
            'only one object exists within the removal filters in the document
            'the removal filters are set for the generation of the removal filter item.
            no_object_flag = -1

            ' The loop ends with False only once no markers remain, so every pair must pass before
            ' the letter can be saved.
            If InStr(UCase(removal_text), "[R]") > 0 Then

                '------------------------------------------------------------------------
                'if only 1 object check to see if the object is the 1st encountered text
                '------------------------------------------------------------------------

                'n is default at 30000 and cycles thru To-Do array to find minimum value
                size_test = 30000

                ' Finds the earliest placeholder position, with 30000 meaning none found yet, and
                ' records its index in no_object_flag.
                For array_check = 0 To UBound(Name_array)
                    mid_test = InStr(UCase(removal_text), UCase(Name_array(array_check)))
                    If mid_test > 0 Then
                        If mid_test < size_test Then
                            size_test = mid_test
                            no_object_flag = array_check
                        End If
                    End If
                Next

                ' Removes every placeholder that sits before the next [R], rescanning from the
                ' start after each removal via repeat, so tokens outside a pair are not counted.
                ' For example, "[Surname] [R][PostCode][R]" loses "[Surname]" here.
                Do

                    'find location of [r]
                    removal_position = InStr(UCase(removal_text), "[R]")

                    'check to see if object exists before the [r] exists
                    array_start = UBound(Name_array)
                    For array_check = 0 To array_start
                        mid_test = InStr(UCase(removal_text), UCase(Name_array(array_check)))
                        If mid_test > 0 Then
                            If mid_test < removal_position Then
                                reminder2 = Len(Name_array(array_check))
                                removal_text = Mid(removal_text, 1, mid_test - 1) & Mid(removal_text, mid_test + reminder2, Len(removal_text))
                                GoTo repeat
                            End If
                        End If
                    Next

                    Exit Do
repeat:
                Loop

                '--------------------------------------------------------------------------
                'if only 1 object check to see if different to [R] that it is inbetween them
                '--------------------------------------------------------------------------
                ' remove [R] text
                ' check if another [r] exists after the first
                ' if so check to see if objects exist and if greater than one object a message box is provided and we exit
                ' end of check

                'as we have confirmed that no objects exist before the [r] then remove the first [r]
                removal_position = InStr(UCase(removal_text), "[R]")
                ' Drops the opening marker (3 characters), so the closing marker becomes the first
                ' [R] left.
                removal_text = Mid(removal_text, 1, removal_position - 1) & Mid(removal_text, removal_position + 3, Len(removal_text))

                'find location of second [r]
                removal_position = InStr(UCase(removal_text), "[R]")

                'cycle thru and if a name string exists between the 2 [r]'s remove name and try from the start.....
                object_counter = 0
                array_start = UBound(Name_array)
                ' Counts the placeholders before the closing marker. After each removal the marker
                ' position is recomputed and array_check is stepped back, so the same token is
                ' searched again. "[R][PostCode][R]" counts 1 and passes, while
                ' "[R][Surname][Surname][R]" counts 2.
                For array_check = 0 To array_start
                    mid_test = InStr(UCase(removal_text), UCase(Name_array(array_check)))
                    If mid_test > 0 Then
                        If mid_test < removal_position Then
                            reminder2 = Len(Name_array(array_check))
                            removal_text = Mid(removal_text, 1, mid_test - 1) & Mid(removal_text, mid_test + reminder2, Len(removal_text))
                            'find location of 2nd [r]
                            removal_position = InStr(UCase(removal_text), "[R]")
                            object_counter = object_counter + 1
                            array_check = array_check - 1
                        End If
                    End If
                Next

                'if no objects then issue a message box and exit
                If object_counter = 0 Then
                    ' A pair with nothing recognised between it fails validation.
                    reminder = MsgBox("A removal filter exists on this letter that does not have an object between it", vbInformation, Pc)
                    removal_test = True
                    Exit Do
                End If

                'if more than 1 object do not back date 
                If object_counter > 1 Then
                    ' A pair enclosing two or more tokens fails validation.
                    reminder = MsgBox("A removal filter exists on this letter that has more than one object between it, only one is permitted", vbInformation, Pc)
                    removal_test = True
                    Exit Do
                End If

                'just incase we have more than one [r] on the document/letter remove the found [r]
                'This can occur when the next set of text used to test this function has object missing between the [r]'s thus it fails the test and this 
                'loop is redone to handle the 2nd [r]
                removal_position = InStr(UCase(removal_text), "[R]")
                ' Removes the closing marker so the next loop iteration examines the following
                ' pair.
                removal_text = Mid(removal_text, 1, removal_position - 1) & Mid(removal_text, removal_position + 3, Len(removal_text))

            Else


                'no removal filters exist on this document so we continue on.....
                removal_test = False
                Exit Function

            End If

        Loop


    End Function

    ''' <summary>
    ''' Confirmation is asked before the name check, so for an unsaved new letter the prompt appears
    ''' and then nothing is deleted. The .CsL file is deleted first, and a failure aborts with the
    ''' system message. The matching .CLT preview under Preview_Path_User is then deleted, ignoring
    ''' failure.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

        If MsgBox("Please confirm deletion of this 'Custom Letter'", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

        If Len(Current_file) = 0 Then Exit Sub

        Dim preview_location As String
        Dim CLT_location As String

        preview_location = Preview_Path_User & Current_file & ".CLT"
        CLT_location = Custom_Letter_Path & Current_file & ".CsL"

        Try
            System.IO.File.Delete(CLT_location)
        Catch ex As Exception
            MsgBox("Unable to delete this 'Custom Letter'." & Carriage_R_D & ex.Message, vbInformation, Pc)
            Exit Sub

        End Try

        Try
            System.IO.File.Delete(preview_location)
        Catch ex As Exception

        End Try

        ' Cleared so that the New handler resets the editor without offering to save the deleted
        ' letter.
        Custom_Change = 0

        Call ToolStripButton_New_Click(CType(sender, Object), Dummy)

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As System.Object, e As System.EventArgs) Handles Getting_Started_Menu.Click
        Call ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub Save_dropdown_menu_Click(sender As System.Object, e As System.EventArgs) Handles Save_dropdown_menu.Click

    End Sub

    Private Sub Custom_Text_ImageSized(sender As Object, e As TXTextControl.ImageEventArgs) Handles Custom_Text.ImageSized

        Custom_Text.Refresh()
        ' Resizing an image repaints the editor and marks the letter unsaved.
        Custom_Change = True

    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Call Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 16
        Tutor_Location(1) = 3
        Call ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub Custom_Text_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Custom_Text.KeyPress
        ' Enter (character code 13) captures the paragraph values. Custom_Text_Changed reapplies
        ' them when TX_Text_Control_Paragraph_Change is set.
        If Asc(e.KeyChar) = 13 Then
            Call TX_Get_Pargraph_Change_Values(Custom_Text)
        End If
    End Sub


End Class
