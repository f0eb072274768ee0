''' <summary>
''' This form lists, adds, opens and deletes document files attached to a person under a compliance
''' id, keeping each file in the CarePlus_Path folder and a matching row in the store tables. Load
''' copies the person, compliance and user from shared pass values, and Shown sets the loaded flag
''' and fills the list. The two option handlers rebuild the list either for this person or for
''' everyone under the compliance id. Add and Delete change the file and its row, then call
''' whichever handler matches the checked option. The selection handler, Delete and View all read
''' the list's columns by index.
''' </summary>
Public Class ChildSafe_Documents
    ''' <summary>
    ''' Set only in Shown; until then both list handlers return at once, so CheckedChanged events
    ''' raised while the form is built run no queries.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Copied from pass1 in Load; btn_Add_Click later overwrites pass1, so the form must keep its
    ''' own copy.
    ''' </summary>
    Dim Current_person_id As Integer
    Dim user_name As String
    ''' <summary>
    ''' Every query on this form filters by this compliance id.
    ''' </summary>
    Dim current_compliance As Integer

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Private Sub CarePlus_Documents_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub CarePlus_Documents_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Auto scale mode is set before the controls are created and the rescale is applied after
    ''' them.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' The caller must set pass1, pass2, PassA, PassB and PassC before showing the form, because
    ''' they are read only here.
    ''' </summary>
    Private Sub CarePlus_Documents_Load(sender As Object, e As EventArgs) Handles Me.Load
        Help_Setup.LoadHelp(Me)
        load_all.Text = "View " & PassB & " Documents"
        load_everybody.Text = "View all " & PassC & " Documents"
        Current_person_id = pass1
        current_compliance = pass2
        user_name = PassA
    End Sub
    Private Sub load_all_CheckedChanged(sender As Object, e As EventArgs) Handles load_all.CheckedChanged
        If loaded = False Then Return
        ' Any failing query or row read skips that statement and carries on, so a bad row can
        ' leave a partial list instead of raising an error.
        On Error Resume Next
        Dim given_name As String
        User.Text = ""
        Path_f.Text = ""
        out_name.Text = ""
        btn_Delete.Enabled = False
        Btn_View.Enabled = False
        given_name = ""
        ' extract the Current person
        'Get the current name of the person
        OpenSV("SELECT * FROM qry_search_names WHERE [person_id]=" & Current_person_id & ";")
        ' The name is looked up once and reused for every row, since this view holds only one
        ' person; it stays empty when no name row is found.
        If MaxRowSV > -1 Then
            given_name = ViewSV("name", 0) & " " & ViewSV("surname", 0)
        End If
        Documents_Ready.Items.Clear()
        OpenSV("SELECT * FROM qry_Careplus_Document_all_view WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
        ' When there are no rows MaxRowSV is -1, so the loop does not run and the list stays
        ' cleared.
        For i = 0 To MaxRowSV
            ' The values go in as columns 0 to 5: title, file name, added by, added time, person
            ' name, document id; the selection handler and Delete read them back by these indices.
            ListBuild14(Documents_Ready, ViewSV("file_title", i), ViewSV("file_name", i), ViewSV("added_by", i), ViewSV("added_time", i), given_name, ViewSV("document_id", i))
        Next
    End Sub
    Private Sub CarePlus_Documents_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = True
        ' Called directly, so the first fill is always the one-person view.
        load_all_CheckedChanged(sender, Dummy)
    End Sub
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        Try
            Dim document_id As Integer
            Dim difFile As String
            Dim Path As String
            Dim f As Integer
            Dim who As String
            Dim Name_Path As String

            ' Reset to 0 first so that a -1 can only come from the add dialog, where it means the
            ' user cancelled; PassA then holds the chosen title.
            pass1 = 0
            ChildSafe_Document_Add.ShowDialog()
            If pass1 = -1 Then Exit Sub
            who = PassA

            ' The last folder used is kept as the first line of a settings file and becomes the
            ' dialog's starting folder; with no file it starts from an empty path.
            If System.IO.File.Exists(local_setting_path & "Child_Safe_Cocuments.dat") Then
                Dim objReader As New System.IO.StreamReader(local_setting_path & "Child_Safe_Cocuments.dat")
                Path = objReader.ReadLine
                objReader.Close()
                objReader.Dispose()
            Else
                Path = ""
            End If
            Dim newFileDialog As New OpenFileDialog
            newFileDialog.InitialDirectory = local_data_drive
            newFileDialog.Filter = "(*.pdf;*.doc;*.docx;*.jpg;*.bmp)|*.pdf;*.doc;*.docx;*.jpg;*.bmp"
            newFileDialog.Title = "Attached a Document to Child Safe"
            newFileDialog.FileName = "" ' Clear out last filename.
            newFileDialog.InitialDirectory = Path
            If newFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Check for a user selected file.
            If newFileDialog.FileName = "" Then
                'If no file selected, inform user and exit sub.
                MsgBox("Unable to load in a Document as none where selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                Path = newFileDialog.FileName
                Name_Path = System.IO.Path.GetDirectoryName(newFileDialog.FileName)
                ' The folder is saved here, before the name checks, so it is remembered even when
                ' the file is then rejected.
                Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Child_Safe_Cocuments.dat")
                objWriter.WriteLine(Name_Path)
                objWriter.Close()
                objWriter.Dispose()
            End If
            ' The bare file name, for example "C:\Docs\plan.pdf" gives "plan.pdf".
            difFile = System.IO.Path.GetFileName(Path)
            ' For example, a 50-character name such as "a" repeated 50 times is refused, while a
            ' 45-character one is accepted.
            If Len(difFile) > 45 Then
                f = MsgBox("The file name you have selected is too long, the maximum length of a file name is 45 characters", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(difFile) = 0 Then Exit Sub
            ' Rows store only the bare file name, and the path is rebuilt as CarePlus_Path & name,
            ' so two files with the same name would clash in the shared folder.
            If Dir((CarePlus_Path & difFile), FileAttribute.Normal) <> "" Then
                f = MsgBox("You already have a file saved called '" & difFile & "' under this name in the Child Safe folder, this document is unable to be added to the Child Safe records. It is suggested you rename the document then attempt to add it again to Child Safe", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Try
                ' If the copy fails, the sub stops before any database row is written.
                System.IO.File.Copy(Path, (CarePlus_Path & difFile))
            Catch ex As Exception
                MsgBox("Pastoral Care was unable to copy the Document you have chosen into Child Safe, Please confirm that the Document isn't open by another program or have any file locks on it", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try

            ' this updates the pick lists
            OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
            ' The person and compliance pair is added to the active people table only once, when
            ' no row exists yet.
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("person_id", Current_person_id)
                RowDataSE("compliance_id", current_compliance)
                UpdateRowSE()
                SaveSE()
            End If
            'Checks the Document has not already been added
            OpenSE("SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
            ' The new title must not exactly match any title already stored for this person and
            ' compliance.
            For f = 0 To MaxRowSE
                If ViewSE("file_title", f) = who Then
                    f = MsgBox("You already have a title saved with this text, please change the title description before attempting to save this document into Child Safe", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next
            ' The document row is written only when get_unique_id returns -1; document_id is then
            ' stored as the row's id.
            If get_unique_id(document_id, 33) = -1 Then
                AddRowSE()
                RowDataSE("person_id", Current_person_id)
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("file_name", difFile)
                RowDataSE("file_title", who)
                RowDataSE("added_by", user_name)
                RowDataSE("document_id", document_id)
                RowDataSE("added_time", Now)
                UpdateRowSE()
                SaveSE()
            End If
            ' Refreshes whichever view is checked, so the list keeps its current scope.
            If load_all.Checked = True Then
                load_all_CheckedChanged(sender, Dummy)
            Else
                load_everybody_CheckedChanged(sender, Dummy)
            End If
        Catch ex As Exception
            Dim report As String = ""
            err("Child Safe Add Document", ex, report, 0)
        End Try
    End Sub
    Private Sub load_everybody_CheckedChanged(sender As Object, e As EventArgs) Handles load_everybody.CheckedChanged
        If loaded = False Then Return
        On Error Resume Next
        Dim given_name As String
        Dim g_id As Integer
        User.Text = ""
        Path_f.Text = ""
        out_name.Text = ""
        btn_Delete.Enabled = False
        Btn_View.Enabled = False
        given_name = ""
        Documents_Ready.Items.Clear()
        ' Takes rows for every person under the compliance id, each with its own name lookup.
        OpenSV("SELECT * FROM qry_Careplus_Document_all_view WHERE [compliance_id]=" & current_compliance & ";")
        For i = 0 To MaxRowSV
            g_id = ViewSV("person_id", i)
            given_name = ""
            ' The name lookup uses the separate SV2 query so the outer list query being looped
            ' over is left in place.
            OpenSV2("SELECT * FROM qry_search_names WHERE [person_id]=" & g_id & ";")
            If MaxRowSV2 > -1 Then
                given_name = ViewSV2("name", 0) & " " & ViewSV2("surname", 0)
            End If
            ListBuild14(Documents_Ready, ViewSV("file_title", i), ViewSV("file_name", i), ViewSV("added_by", i), ViewSV("added_time", i), given_name, ViewSV("document_id", i))
        Next
    End Sub
    Private Sub Documents_Ready_DoubleClick(sender As Object, e As EventArgs) Handles Documents_Ready.DoubleClick
        ' A double-click does the same as pressing View.
        Btn_View.PerformClick()
    End Sub
    Private Sub Documents_Ready_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Documents_Ready.SelectedIndexChanged
        If Documents_Ready.SelectedIndex > -1 Then
            ' Columns 2 and 3 are added by and added time, column 1 is the stored file name, and
            ' column 4 is the person name.
            User.Text = ListItemD14(Documents_Ready, 2, -1) & " on " & ListItemD14(Documents_Ready, 3, -1)
            Path_f.Text = CarePlus_Path & ListItemD14(Documents_Ready, 1, -1)
            out_name.Text = ListItemD14(Documents_Ready, 4, -1)
            btn_Delete.Enabled = True
            Btn_View.Enabled = True
        End If
    End Sub
    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Try
            Dim DocumentID As Integer
            Dim addedFilename As String
            If Documents_Ready.SelectedIndex = -1 Then
                MsgBox("Please select a document to be removed first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Answering No leaves both the file and the row untouched.
            If MsgBox("Please Confirm that you wish to remove '" & Documents_Ready.SelectedItem.ToString & " from Pastoral Care", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
            ' Column 5 holds the document id, used below to find the row.
            DocumentID = ListItemD14(Documents_Ready, 5, -1)
            addedFilename = ListItemD14(Documents_Ready, 1, -1)
            Try
                ' The file is deleted first; if that fails the sub exits, so the row stays and the
                ' entry is still listed.
                System.IO.File.Delete(CarePlus_Path & addedFilename)
            Catch ex As Exception
                MsgBox("Unable to delete the document from Child Safe, this could be because another user has the Document open", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try
            ' Matches on compliance and document id only, so every row with that pair is removed.
            OpenSE("SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & current_compliance & " AND [Document_id] =" & DocumentID & ";")
            DeleteAllRowsSE()
            SaveSE()
            If load_all.Checked = True Then
                load_all_CheckedChanged(sender, Dummy)
            Else
                load_everybody_CheckedChanged(sender, Dummy)
            End If
        Catch ex As Exception
            Dim report As String
            report = ""
            err("Child Safe Load Form", ex, report, 0)
        End Try
    End Sub
    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click
        Dim removeFile As String = ""
        Try
            ' The full path built by the selection handler; Process.Start opens it in the program
            ' associated with its extension.
            removeFile = Trim(Path_f.Text)
            If System.IO.File.Exists(removeFile) Then
                System.Diagnostics.Process.Start(removeFile)
            Else
                MsgBox("Unable to View this Document as it has been removed from " & removeFile, MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            MsgBox("Child Safe was unable to open the Document " & removeFile, MsgBoxStyle.Information, Pc)
        End Try
    End Sub
    Private Sub Btn_Help_Click(sender As Object, e As EventArgs) Handles Btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub btn_Backup_Click(sender As Object, e As EventArgs) Handles btn_Backup.Click
        ' Opens the backup dialog modally; the list is not refreshed afterwards.
        ChildSafe_Document_Backup.ShowDialog()
    End Sub
End Class
