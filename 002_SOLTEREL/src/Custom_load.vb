' Lets the user open, delete, export and import custom directory or custom report files, and their
' templates, from two lists. The caller sets pass1 before showing the form, and Load copies it
' into load_mode; every later handler uses load_mode to choose between .CsD files and .CsR/.CFR
' files. Results go back through shared globals: Retrieve sets PassA and pass2, and Cancel sets
' pass1 to -1. A zip import calls Test_Zip to validate and classify the archive and clears the
' export folder. It then extracts the archive there with the Xceed zip library and moves the files
' either into the record folder or, through Install_template_files, into the template folder.
Imports System.IO
Imports Xceed.FileSystem
Imports Xceed.Zip

Public Class Custom_load
    ''' <summary>
    ''' Set to -1 by Test_Zip when the archive holds TEMPLATE.DAT, and set back to 0 at the start of
    ''' each file import, so it only describes the archive being imported now.
    ''' </summary>
    Private Template_active As Integer
    ''' <summary>
    ''' Holds the mode copied from pass1 on load: 1 means Custom Directory (.CsD files); any other
    ''' value means Custom Report (.CsR and .CFR files).
    ''' </summary>
    Private load_mode As Integer
    ''' <summary>
    ''' Passed to CopyFilesTo during extraction; declaring it WithEvents is what lets the
    ''' ByteProgression handler below receive progress events.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents

    ''' <summary>
    ''' Disposing here frees the form as soon as it closes, so each use of the form runs New and
    ''' Load again.
    ''' </summary>
    Private Sub Custom_Load_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''''''''''''''''''''''
        'Unload this form
        '''''''''''''''''''''''
        Me.Dispose()
    End Sub
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
    End Sub
    ''' <summary>
    ''' Passes the form's Tag to the help routine; Load may change Tag to 202 first, so F1 can open
    ''' a different help page.
    ''' </summary>
    Private Sub Custom_load_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        'KeyDown looks at all keys and uses the F1 one for help
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Call LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' The order matters: Scale_Mode_Auto_Set runs before the designer creates the controls, and
    ''' Scale_Mode_Rescale_Set runs after, when the controls exist.
    ''' </summary>
    Sub New()
        ''''''''''''''''''''''''''
        'Screen Size set procedure
        '''''''''''''''''''''''''''
        'The Sub New contained here is used to set the screen size.
        'Once the screen size for a particular computer has been set
        'then the following code can be omitted from screens that
        'are to follow
        '^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^

        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Custom_Load_Load(ByVal sender As Object,
                       ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)
            'Determine whether on load then go to the second page
            '''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' pass1=1 means customised directory
            ' pass1=2 means custom reports
            If Custom_Report_Help = -1 Then Tag = 202

            ' The mode is read from pass1 before pass1 is reset to 0 further down; if the order
            ' were swapped, the form would always open in report mode.
            load_mode = pass1
            If load_mode = 1 Then
                Text = "Custom Directory Open..."
                ' Records come from Custom_Report_Path and templates from Custom_Report_Template,
                ' both filtered by the mode's extension.
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsD")
                Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsD")
                Label1.Text = "Available Custom Directory"
                Label2.Text = "Available Custom Directory templates"
            Else
                Text = "Custom Report Open..."
                ' Both report formats go into the same record list, so a name shown there may
                ' belong to either a .CsR or a .CFR file; Clear works out which one it is.
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsR")
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CFR")
                Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsR")
                ' The import button is shown only in report mode, which is why btn_import_Click
                ' reloads only the report patterns.
                btn_import.Visible = True
                Label1.Text = "Available Custom Report"
                Label2.Text = "Available Custom Report templates"
            End If
            ' pass1=-1 for cancel the window operation 
            pass1 = 0
            ' Export is possible only when at least one record was found; templates alone do not
            ' enable it.
            If Available_Records.Items.Count > 0 Then
                btn_export.Enabled = True
            Else
                btn_export.Enabled = False
            End If
        Catch ex As Exception
            ' Any failure while filling the lists is reported through err, and the form stays open
            ' with whatever was loaded.
            err("Custom Report/Directory Retrieve load event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected record and then the selected template, each after its own confirmation.
    ''' sender2 stays 0 only when neither list has a selection, which triggers the reminder at the
    ''' end.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles btn_Clear.Click
        Dim sender1 As String
        Dim sender2 As Integer
        Dim PrayerPath As String
        Dim SenderCode As String
        Dim ans As Integer
        Try
            sender1 = ""
            sender2 = 0
            SenderCode = ""
            ' Normally only one list holds a selection, because each list's GotFocus handler
            ' clears the selection in the other.
            If Available_Records.SelectedIndex > -1 Then
                sender2 = -1
                If load_mode = 1 Then
                    ans = MsgBox("Please confirm that you wish to delete this 'Custom Directory'", vbQuestion + vbYesNo, Pc)
                Else
                    ans = MsgBox("Please confirm that you wish to delete this 'Custom Report'", vbQuestion + vbYesNo, Pc)
                End If
                If ans = vbYes Then
                    Try
                        ' When the record being deleted is the one named in PassB, pass3 is set to
                        ' -1 so the rest of the program can tell that the open item is gone.
                        If Available_Records.SelectedItem.ToString = PassB Then pass3 = -1
                        If load_mode = 1 Then
                            ' The .crp preview file in Preview_Path_User shares the record's name
                            ' and is deleted together with it.
                            PrayerPath = Preview_Path_User & Available_Records.SelectedItem.ToString & ".crp"
                            SenderCode = Custom_Report_Path & Available_Records.SelectedItem.ToString & ".CsD"
                            sender1 = Available_Records.SelectedItem.ToString & ".CsDD"
                        Else
                            PrayerPath = Preview_Path_User & Available_Records.SelectedItem.ToString & ".crp"
                            ' The .CsR file is checked before the .CFR file, and the marker name
                            ' gets a D suffix; for example, a record "Finance" stored as
                            ' Finance.CFR gives SenderCode ...Finance.CFR and sender1
                            ' Finance.CfrD.
                            If File.Exists(Custom_Report_Path & Available_Records.SelectedItem.ToString & ".CsR") Then
                                SenderCode = Custom_Report_Path & Available_Records.SelectedItem.ToString & ".CsR"
                                sender1 = Available_Records.SelectedItem.ToString & ".CsRD"
                            ElseIf File.Exists(Custom_Report_Path & Available_Records.SelectedItem.ToString & ".CFR") Then
                                SenderCode = Custom_Report_Path & Available_Records.SelectedItem.ToString & ".CFR"
                                sender1 = Available_Records.SelectedItem.ToString & ".CfrD"
                            End If
                        End If
                        ' Each delete has its own Try, so if one file is locked the other file is
                        ' still removed and the list entry still disappears.
                        Try
                            If File.Exists(SenderCode) Then File.Delete(SenderCode)
                        Catch PPP As Exception
                        End Try
                        Try
                            If File.Exists(PrayerPath) Then File.Delete(PrayerPath)
                        Catch PPP As Exception
                        End Try
                        ' The list entry is removed even when the files could not be deleted, so
                        ' the list shows what the user asked for, not what is on disk.
                        Available_Records.Items.Remove(Available_Records.SelectedItem)

                        ' In cloud mode the deletion is only passed on to the host when
                        ' Cloud_Reports_Active is not 0; otherwise the user just sees an
                        ' explanation.
                        If Cloud_Active = -1 Then
                            If Cloud_Reports_Active = 0 Then
                                If load_mode = 1 Then
                                    MsgBox("Unable to add this Custom Directory to the Cloud network." & Carriage_R_D &
                                                   "This is because the Cloud Host program operating at the church office does not have Custom Directory & Reports enabled within its setup area." & Carriage_R_D &
                                                   "To enable Custom Directory over the Cloud network request the church office to enable this option in the Cloud Host program.", vbInformation, Pc)
                                Else
                                    MsgBox("Unable to add this Custom Report to the Cloud network." & Carriage_R_D &
                                                   "This is because the Cloud Host program operating at the church office does not have Custom Directory & Reports enabled within its setup area." & Carriage_R_D &
                                                   "To enable Custom Directory over the Cloud network request the church office to enable this option in the Cloud Host program.", vbInformation, Pc)

                                End If
                            Else
                                If load_mode = 1 Then
                                    ans = MsgBox("Currently you are in Cloud mode and this Custom Directory has been deleted locally" & Carriage_R_D & "Would you like this Custom Directory also deleted at the church office?", vbQuestion + vbYesNo, Pc)
                                Else
                                    ans = MsgBox("Currently you are in Cloud mode and this Custom Report has been deleted locally" & Carriage_R_D & "Would you like this Custom Report also deleted at the church office?", vbQuestion + vbYesNo, Pc)
                                End If
                                If ans = vbYes Then
                                    Try
                                        ' The request to the host is a small file named from
                                        ' sender1 and placed in the guest session folder, with the
                                        ' current time as its content.
                                        Dim delete_file As StreamWriter = New StreamWriter(Drop_Box_Guest_Session_Folder & sender1)
                                        delete_file.Write(Now())
                                        delete_file.Close()
                                        delete_file.Dispose()
                                    Catch ex As Exception
                                        MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbInformation, Pc)
                                    End Try

                                End If
                            End If
                        End If

60:
                    Catch ex As Exception
                    End Try
                End If
            End If

            ' Template deletion runs independently of record deletion, in the same click, and
            ' removes the template file and its matching preview from the template and preview
            ' folders.
            If Available_Templates.SelectedIndex > -1 Then
                sender2 = -1
                If load_mode = 1 Then
                    ans = MsgBox("Please confirm that you wish to delete this 'Custom Directory' template", vbQuestion + vbYesNo, Pc)
                Else
                    ans = MsgBox("Please confirm that you wish to delete this 'Custom Report' template", vbQuestion + vbYesNo, Pc)
                End If
                If ans = vbYes Then
                    Try
                        If load_mode = 1 Then
                            PrayerPath = Preview_Path_User & Available_Templates.SelectedItem.ToString & ".crp"
                            SenderCode = Custom_Report_Template & Available_Templates.SelectedItem.ToString & ".CsD"
                        Else
                            PrayerPath = Preview_Path_User & Available_Templates.SelectedItem.ToString & ".crp"
                            SenderCode = Custom_Report_Template & Available_Templates.SelectedItem.ToString & ".CsR"
                        End If
                        Try
                            File.Delete(SenderCode)
                        Catch PPP As Exception
                        End Try
                        Try
                            File.Delete(PrayerPath)
                        Catch PPP As Exception
                        End Try

                        Available_Templates.Items.Remove(Available_Templates.SelectedItem)
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' This reminder appears only when neither list had a selection, whatever the user
            ' answered in the confirmations.
            If sender2 = 0 Then MsgBox("Please select an item to remove first.", vbInformation, Pc)
        Catch ex As Exception
            err("Custom Report Remove Record", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' If both lists had a selection, the record list wins. For example, selecting record "Weekly"
    ''' gives PassA = "Weekly" and pass2 = 1. pass1 is set to 0, so the caller can tell a retrieve
    ''' apart from a cancel (-1).
    ''' </summary>
    Private Sub btn_Retrieve_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles btn_Retrieve.Click
        'Retrieves the chosen record to the listview selection screen.
        'This then passes back PassA
        '''''''''''''''''''''''''''''
        ' pass2 = 1 means sender_Code tapes
        ' pass2 = 2 means sender_code templates
        If Available_Records.SelectedIndex = -1 And Available_Templates.SelectedIndex = -1 Then
            If load_mode = 1 Then
                MsgBox("Please select which Custom Directory that you wish to load", vbInformation, Pc)
            Else
                MsgBox("Please select which Custom Report that you wish to load", vbInformation, Pc)
            End If
            Exit Sub
        Else
            pass1 = 0
            If Available_Records.SelectedIndex > -1 Then
                PassA = Available_Records.SelectedItem.ToString
                pass2 = 1
            Else
                PassA = Available_Templates.SelectedItem.ToString
                pass2 = 2
            End If
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Setting pass1 to -1 tells the caller that nothing was chosen.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object,
                            ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Close()
    End Sub

    Private Sub Available_Records_DoubleClick(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles Available_Records.DoubleClick
        ' A double-click behaves like the Retrieve button, including its check that something is
        ' selected.
        btn_Retrieve.PerformClick()
    End Sub
    Private Sub Available_Records_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Records.GotFocus
        ' Clearing the other list's selection keeps Retrieve and Clear working on the list the
        ' user is in.
        Available_Templates.SelectedIndex = -1
    End Sub
    Private Sub Available_Records_KeyPress(ByVal sender As System.Object,
                              ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Available_Records.KeyPress
        ' Character code 13 is Enter, so Enter on a record retrieves it just as a double-click
        ' does.
        If Asc(e.KeyChar) = 13 Then
            btn_Retrieve.PerformClick()
        End If
    End Sub
    Private Sub Available_Records_SelectedIndexChanged(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles Available_Records.SelectedIndexChanged

    End Sub

    Private Sub btn_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_import.Click
        ' The dialog is modal, so the reload below runs only after it closes; the template list is
        ' not refreshed here.
        Custom_Import_Directory.ShowDialog()

        ' btn_import is made visible only in report mode, so the record list is reloaded with the
        ' report patterns.
        Available_Records.Items.Clear()
        Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsR")
        Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CFR")
    End Sub

    Private Sub Available_Templates_DoubleClick(sender As System.Object, ByVal e As System.EventArgs) Handles Available_Templates.DoubleClick
        btn_Retrieve.PerformClick()
    End Sub
    Private Sub Available_Templates_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Templates.GotFocus
        Available_Records.SelectedIndex = -1
    End Sub
    Private Sub Available_Templates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Templates.SelectedIndexChanged

    End Sub

    Private Sub btn_export_Click(sender As Object, e As EventArgs) Handles btn_export.Click
        ' pass2 tells Custom_Export which mode's files to offer, since load_mode is private to
        ' this form.
        pass2 = load_mode
        Custom_Export.ShowDialog()

    End Sub

    ''' <summary>
    ''' Imports a zip of records or templates. The archive is validated, the staging folder is
    ''' cleared, and the archive is extracted there. Matching files are then moved into the record
    ''' folder, or into the template folder through Install_template_files when the archive is
    ''' marked as a template set.
    ''' </summary>
    Private Sub Btn_File_import_Click(sender As Object, e As EventArgs) Handles Btn_File_import.Click
        Dim zipFilePath As String
        Dim Installing_file As String
        Dim Uninstalling_file As String
        Dim Functioning As Integer


        Try
            ' Reset before Test_Zip runs, because Test_Zip only ever sets this flag and never
            ' clears it.
            Template_active = 0

            Const RootDirectory As String = ""

            Dim browse_file As OpenFileDialog
            browse_file = New OpenFileDialog

            If load_mode = 1 Then
                browse_file.Title = "Load Custom Directory file..."
            Else
                browse_file.Title = "Load Custom Report file..."
            End If
            browse_file.Filter = "Zip|*.zip"

            If browse_file.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If browse_file.FileName IsNot Nothing Then
                zipFilePath = browse_file.FileName
            Else
                Exit Sub
            End If
            If Len(zipFilePath) = 0 Then Exit Sub
            ' Test_Zip shows its own message before returning -1, so nothing more needs to be
            ' shown here.
            If Test_Zip(zipFilePath) = -1 Then Exit Sub
            ' Emptying the staging folder first means the loops below only see files from this
            ' archive.
            Call RemoveFiles(Custom_Report_Export_Path, "*.*")
            Dim diskFileToBe As New DiskFile(zipFilePath)
            Dim zip As New ZipArchive(diskFileToBe)
            zip.DefaultDecryptionPassword = RootDirectory
            Dim destinationDiskFolder As New DiskFolder(Custom_Report_Export_Path)
            Dim szPattern As Object = "*.*"

            Try
                ' Every entry matching *.* is extracted into the staging folder; if extraction
                ' fails, the user gets the error text and the import stops before any file is
                ' moved.
                zip.CopyFilesTo(m_zipEvents, "Extracting", destinationDiskFolder, True, True, szPattern)

            Catch ex As Exception
                MsgBox("The program was unable to open the import file" & Carriage_R_D &
                               "The following is the error message received" & Carriage_R_D & ex.Message & Carriage_R_D &
                               "Please note if this error continues and you are running Pastoral Care on a network then please confirm that you have given Full Read/Write/Delete permissions to the Pastoral Care network folder.", vbInformation, Pc)
                Exit Sub
            End Try
            ' A template archive goes to the template folder instead, and Install_template_files
            ' does its own list reload and message.
            If Template_active = -1 Then
                Call Install_template_files()
                Exit Sub
            End If

            If load_mode = 1 Then
                Installing_file = "*.CsD"
            Else
                Installing_file = "*.CsR"
            End If
            Dim Installing_file_di As New DirectoryInfo(Custom_Report_Export_Path)
            Dim Installing_file_file As FileInfo
            ' Only files of the current mode's extension are moved. For example, with existing
            ' Finance.CsR, an archive holding Finance.CsR and Roster.CsR moves Roster.CsR, leaves
            ' Finance.CsR in staging and sets Functioning to -1.
            For Each Installing_file_file In Installing_file_di.GetFiles(Installing_file)
                Uninstalling_file = Installing_file_file.Name
                If File.Exists(Custom_Report_Path & Installing_file_file.Name) Then
                    Functioning = -1
                Else
                    File.Copy(Custom_Report_Export_Path & Installing_file_file.Name, Custom_Report_Path & Installing_file_file.Name)
                    File.Delete(Custom_Report_Export_Path & Installing_file_file.Name)
                End If
            Next
            ' When any name already existed, Custom_Import is opened with the mode in pass2 while
            ' the clashing files are still in staging.
            If Functioning = -1 Then
                pass2 = load_mode
                Custom_Import.ShowDialog()
            End If
            ' Both lists are rebuilt from disk so they show the imported files and anything
            ' Custom_Import changed.
            Available_Records.Items.Clear()
            Available_Templates.Items.Clear()
            If load_mode = 1 Then
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsD")
                Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsD")
                MsgBox("Import of 'Custom Directory' files has been completed", vbInformation, Pc)
            Else
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsR")
                Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CFR")
                Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsR")
                MsgBox("Import of 'Custom Report' files has been completed", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Custom Load Template", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the current mode's files from staging into the template folder, skipping any name that
    ''' already exists there. It then rebuilds both lists and reports the result, with an extra note
    ''' when Network is not 0.
    ''' </summary>
    Sub Install_template_files()
        Dim Installing_file As String
        If load_mode = 1 Then
            Installing_file = "*.CsD"
        Else
            Installing_file = "*.CsR"
        End If
        Dim Installing_file_di As New DirectoryInfo(Custom_Report_Export_Path)
        Dim Installing_file_file As FileInfo

        'List all of the settings in the file.
        For Each Installing_file_file In Installing_file_di.GetFiles(Installing_file)
            ' An existing template is kept, and the incoming copy stays in staging, which is
            ' emptied at the next import.
            If File.Exists(Custom_Report_Template & Installing_file_file.Name) Then
                ' do nothing all ready exists
            Else
                File.Copy(Custom_Report_Export_Path & Installing_file_file.Name, Custom_Report_Template & Installing_file_file.Name)
                File.Delete(Custom_Report_Export_Path & Installing_file_file.Name)
            End If
        Next
        Available_Records.Items.Clear()
        Available_Templates.Items.Clear()
        If load_mode = 1 Then
            Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsD")
            Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsD")
        Else
            Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CsR")
            Call Load_File_Names(Available_Records, Custom_Report_Path, "*.CFR")
            Call Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsR")
        End If
        ' The wording depends on Network, because templates go only to this computer's template
        ' folder.
        If Network = 0 Then
            MsgBox("The new 'Custom Templates' have been loaded", vbInformation, Pc)
        Else
            MsgBox("The new 'Custom Templates' have been loaded" & Carriage_R_D &
                           "Please note that templates are loaded onto the local computer not onto the network. If you are wanting to access these new templates from another computer then please load these templates on that computer", vbInformation, Pc)
        End If

    End Sub
    ''' <summary>
    ''' Returns 0 to accept the archive and -1 to reject it, showing a message for each rejection.
    ''' As a side effect it sets Template_active when the archive holds TEMPLATE.DAT.
    ''' </summary>
    Function Test_Zip(zipFilename As String) As Integer
        Dim datmask As String
        datmask = "*.Dat"
        Test_Zip = 0
        Try
            Dim Template_ok As Integer
            Dim Preview_ok As Integer
            Dim zip As DiskFile = New DiskFile(zipFilename)
            If zip.Exists = False Then
                MsgBox("This is not a " & Pc & " import file", vbInformation + vbOKOnly, Pc)
                Return -1
            End If
            Dim tempArchive As New ZipArchive(zip)
            Dim tempFiles As AbstractFile()
            Dim tempFile As AbstractFile
            ' Only .Dat entries are examined; the marker files decide both whether the archive is
            ' accepted and which mode it belongs to.
            tempFiles = tempArchive.GetFiles(True, datmask)
            Preview_ok = 0
            For Each tempFile In tempFiles
                ' Names are compared upper-cased with a leading backslash, so the case of the
                ' names in the archive does not matter.
                If UCase(tempFile.FullName) = "\TEMPLATE.DAT" Then Template_active = -1
                If load_mode = 1 Then
                    If UCase(tempFile.FullName) = "\DIRECTORY_EXPORT.DAT" Then Preview_ok = -1
                    If UCase(tempFile.FullName) = "\REPORT_EXPORT.DAT" Then Template_ok = -1
                Else
                    If UCase(tempFile.FullName) = "\REPORT_EXPORT.DAT" Then Preview_ok = -1
                    If UCase(tempFile.FullName) = "\DIRECTORY_EXPORT.DAT" Then Template_ok = -1
                End If
            Next
            ' A marker that matches the current mode is enough to accept the archive, even if it
            ' also holds the other mode's marker.
            If Preview_ok = -1 Then
                Return 0
            End If
            ' The other mode's marker alone means the archive is valid but meant for the other
            ' area. For example, in directory mode, an archive holding only REPORT_EXPORT.DAT gets
            ' this message and is rejected.
            If load_mode = 1 Then
                If Template_ok = -1 Then
                    MsgBox("This is not a 'Custom Directory' import file, rather this is a 'Custom Report' import file which can be loaded into the 'Custom Report' area of Pastoral Care", vbInformation + vbOKOnly, Pc)
                    Return -1
                End If
            Else
                If Template_ok = -1 Then
                    MsgBox("This is not a 'Custom Report' import file, rather this is a 'Custom Directory' import file which can be loaded into the 'Custom Directory' area of Pastoral Care", vbInformation + vbOKOnly, Pc)
                    Return -1
                End If
            End If
            ' Reached when neither export marker is present, which also covers an archive holding
            ' only TEMPLATE.DAT.
            MsgBox("This is NOT a import file created by Pastoral Care", vbInformation + vbOKOnly, Pc)
            Return -1
        Catch ex As Exception
            ' Any error while opening or reading the archive is reported and treated as a
            ' rejection.
            err("Testing Zip custom file", ex, "", 0)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Uses the same Tag as the F1 key, so the button and the key open the same help page.
    ''' </summary>
    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        LoadHelpButton(Tag)
    End Sub
End Class
