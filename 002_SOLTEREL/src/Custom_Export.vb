' Lets the user tick saved custom reports or custom directories and packs them into one zip file
' chosen through a save dialog. Load fills the list from Custom_Report_Path according to pass2,
' and load_mode then fixes the file extension used by every later step. The export click copies
' the ticked files into Custom_Report_Export_Path and writes one or two marker .DAT files beside
' them, then Zip_up_file archives that whole folder into File_to_create. A key press with
' character code 26 sets Template_mode to -1, which changes the suggested zip name and adds
' TEMPLATE.DAT.
Imports Xceed.Zip
Imports Xceed.FileSystem

Public Class Custom_Export
    ''' <summary>
    ''' Copied from pass2 on Load; 1 selects custom directories (.CsD) and any other value selects
    ''' custom reports (.CsR).
    ''' </summary>
    Private load_mode As Integer
    Private File_to_create As String
    ''' <summary>
    ''' Starts at 0 for a normal export and becomes -1 in template mode; Get_Export_file tests it
    ''' against 0 and btn_export_Click against -1.
    ''' </summary>
    Private Template_mode As Integer

    Private Sub Custom_Export_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Custom_Export_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Nothing sets Template_mode back to 0, so once switched on, template mode lasts until the
        ' form closes.
        If Asc(e.KeyChar) = 26 Then
            MsgBox("Template export mode now in operation", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Template_mode = -1
        End If
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Custom_Export_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        load_mode = pass2
        Call Common_Scaling.Change_To_Arial_10_Font(Export_list)
        If load_mode = 1 Then
            Text = "Custom Directory Load..."
            Call Common_File.Load_File_Names(Export_list, Custom_Report_Path, "*.CsD")
            Label1.Text = "Available Custom Directories for Export"
        Else
            Text = "Custom Report Load..."
            Call Common_File.Load_File_Names(Export_list, Custom_Report_Path, "*.CsR")
            Label1.Text = "Available Custom Reports for Export"
        End If
    End Sub

    ''' <summary>
    ''' Passed to CopyFilesTo in Zip_up_file so that the archiving progress events are raised
    ''' through this object.
    ''' </summary>
    WithEvents m_zipEvents As New ZipEvents

    Private Sub m_zipEvents_ByteProgression(sender As Object, e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression

    End Sub

    ''' <summary>
    ''' Returns -1 when the dialog is cancelled or gives an empty name, else 0 with fl set to the
    ''' chosen path. A file already at that path is deleted here, before any staging work, so it is
    ''' gone even if the export later fails.
    ''' </summary>
    Private Function Get_Export_file(ByRef fl As String) As Integer
        On Error Resume Next
        Dim Temp As New SaveFileDialog
        Temp.Filter = "Zip|*.zip"
        If load_mode = 1 Then
            Temp.Title = "Export Custom Directory..."
            If Template_mode = 0 Then
                Temp.FileName = "Custom_Directory_Export.zip"
            Else
                Temp.FileName = "Custom_Directory_Template.zip"
            End If
        Else
            Temp.Title = "Export Custom Report..."
            If Template_mode = 0 Then
                Temp.FileName = "Custom_Report_Export.zip"
            Else
                Temp.FileName = "Custom_Report_Template.zip"
            End If
        End If
        If Temp.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return -1
        End If
        If (Temp.FileName = "") Then
            MsgBox("Unable to continue as no filename was selected", vbOKOnly + MsgBoxStyle.Information, Pc)
            Return -1
        End If
        fl = Temp.FileName
        If IO.File.Exists(fl) Then IO.File.Delete(fl)
        Return 0
    End Function
    Private Sub btn_export_Click(sender As Object, e As EventArgs) Handles btn_export.Click
        Try
            Dim To_file, from_file As String
            If Export_list.CheckedItems.Count = 0 Then
                MsgBox("Please choose which items that you would like to export first", vbOKOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim Zip_file As String = ""
            If Get_Export_file(Zip_file) = -1 Then
                Exit Sub
            End If
            ' Kept in a field because Zip_file is reused below for the marker paths, while
            ' Zip_up_file reads the archive target from File_to_create.
            File_to_create = Zip_file

            ' The staging folder is cleared with the pattern *.* before copying, because
            ' Zip_up_file later zips every file found there.
            Call Common_File.RemoveFiles(Custom_Report_Export_Path, "*.*")
            Try
                ' The file name is the list text plus the extension for the current mode. An
                ' exception from any copy ends this loop and the export, so no archive is made
                ' from a partial copy.
                For Each item As Object In Export_list.CheckedItems
                    Dim y As Integer
                    y = Export_list.Items().IndexOf(item)
                    If load_mode = 1 Then
                        from_file = Custom_Report_Path & Export_list.Items(y).ToString & ".CsD"
                        To_file = Custom_Report_Export_Path & Export_list.Items(y).ToString & ".CsD"
                    Else
                        from_file = Custom_Report_Path & Export_list.Items(y).ToString & ".CsR"
                        To_file = Custom_Report_Export_Path & Export_list.Items(y).ToString & ".CsR"
                    End If
                    IO.File.Copy(from_file, To_file)
                Next
            Catch ex1 As Exception
                ' Rethrown unchanged so the outer handler reports it through Error_Control.err,
                ' and neither the marker files nor the zip are made.
                Throw
            End Try
            ' The marker's name records whether the archive holds directories or reports; either
            ' file holds the single line Custom_Export.
            If load_mode = 1 Then
                Zip_file = Custom_Report_Export_Path & "DIRECTORY_EXPORT.DAT"
            Else
                Zip_file = Custom_Report_Export_Path & "REPORT_EXPORT.DAT"
            End If
            If IO.File.Exists(Zip_file) Then IO.File.Delete(Zip_file)
            Dim test As New IO.StreamWriter(Zip_file)
            test.WriteLine("Custom_Export")
            test.Close()
            test.Dispose()
            ' Only in template mode is a third file added, so a template archive carries both the
            ' kind marker and TEMPLATE.DAT.
            If Template_mode = -1 Then
                Zip_file = Custom_Report_Export_Path & "TEMPLATE.DAT"
                If IO.File.Exists(Zip_file) Then IO.File.Delete(Zip_file)

                Dim test1 As New IO.StreamWriter(Zip_file)
                test1.WriteLine("Custom_Export")
                test1.Close()
                test1.Dispose()
            End If
            Zip_up_file()

        Catch ex As Exception
            Call Error_Control.err("Custom Export", ex, "", 0)
        End Try
    End Sub

    Private Sub Zip_up_file()
        ' Get_Export_file already removed this path; deleting again here means the archive always
        ' starts from a newly created empty file.
        If IO.File.Exists(File_to_create) Then IO.File.Delete(File_to_create)
        Dim faStartPathFiles As Object
        Dim zfCreateSubdir As Object
        Dim targetFile As New Xceed.FileSystem.DiskFile(File_to_create)
        If Not targetFile.Exists Then targetFile.Create()
        Dim zip As New Xceed.Zip.ZipArchive(targetFile)
        zip.AllowSpanning = False
        Dim source As New Xceed.FileSystem.DiskFolder(Custom_Report_Export_Path)

        faStartPathFiles = "*.*"
        zfCreateSubdir = True
        With source
            Try
                ' The arguments are the events object, the user data "Zipping", the archive as
                ' destination, recursion on, replacement of existing entries, and the *.* filter,
                ' so every file and subfolder of the staging folder goes in. On success the form
                ' closes; on failure the exception text is shown and the form stays open for
                ' another attempt.
                .CopyFilesTo(m_zipEvents, "Zipping", zip, zfCreateSubdir, True, faStartPathFiles)
                MsgBox("The export file has been created and will be found at.." & Carriage_R_D & File_to_create, vbOKOnly + MsgBoxStyle.Information, Pc)
                Close()
            Catch ex As Exception
                MsgBox("The program was unable to make the zip export file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, vbOKOnly + MsgBoxStyle.Information, Pc)
            End Try

        End With
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
