' Shows the history of sent SMS messages, each kept as a rich-text file named by its history
' record id under Sms_History_Path. On load, rows from the qry_sms_history view are listed only
' when their file exists, and then any .sms file whose number matches no listed id is deleted, so
' the list and the folder agree. Selecting an entry loads its file into the text control for
' reading or printing. Deleting removes the database rows, the file and the list entry. The
' buttons that act on a selection are disabled whenever the list is empty.
Imports System.IO
Imports System.ComponentModel
Public Class Sms_History

    ''' <summary>
    ''' Set to -1 (True) the first time the form is shown, so the empty-history warning appears only
    ''' once.
    ''' </summary>
    Private loaded% = 0
    Private Sub Email_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Email_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Sms_List_Date As String = ""
            Dim Number As Integer
            Dim history_id As Integer
            Dim info As FileInfo
            Dim Sms_Text_Id%
            DB_Family_View_Single.OpenSV("[qry_sms_history]")
            ' Load Sms.
            For Sms_Text_Id = 0 To MaxRowSV
                history_id = DB_Family_View_Single.ViewSV("history_id", Sms_Text_Id)
                ' A record with no file on disk is skipped, so the list only offers messages that
                ' can be opened.
                If File.Exists(Sms_History_Path & Trim(Str(history_id)) & ".sms") Then
                    Sms_List_Date = Convert_Short_Date_Time(DB_Family_View_Single.ViewSV("Record", Sms_Text_Id))
                    ListBuild(Sms_list, Sms_List_Date, history_id)
                End If
            Next

            Dim check%, match%

            ' This second pass deletes files that have no matching list entry.
            Dim di As New IO.DirectoryInfo(Sms_History_Path)
            Dim aryFi() As IO.FileInfo = di.GetFiles("*.sms")
            For Each info In aryFi
                ' Each file has its own Try, so one locked or unreadable file does not stop the
                ' sweep.
                Try
                    match = 0
                    ' This drops the four-character ".sms" extension and takes the leading number,
                    ' e.g. "42.sms" gives 42. A name with no leading digits gives 0, so that file
                    ' is deleted unless a listed record has id 0.
                    Number = Val(Left1(info.Name, Len(info.Name) - 4))
                    ' Check key.
                    For check = 0 To Sms_list.Items.Count - 1
                        If ListItemD(Sms_list, check) = Number Then
                            match = -1
                            Exit For
                        End If
                    Next
                    If match = 0 Then File.Delete(Sms_History_Path & info.Name)

                Catch ex As Exception
                End Try
            Next
            If Sms_list.Items.Count > 0 Then
                ' Selecting the first entry raises SelectedIndexChanged, which loads its text.
                Sms_list.SelectedIndex = 0
            Else
                btn_log.Enabled = False
                Btn_print.Enabled = False
                Btn_Delete.Enabled = False
            End If
        Catch ex As Exception
            Dim error_Program_Path$ = ""
            err("SMS History Load sub", ex, error_Program_Path, 0)
        End Try

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
    Private Sub Email_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sms_list.SelectedIndexChanged
        Dim sms_file$
        Try
            Sms_Text.Text = ""
            If Sms_list.SelectedIndex > -1 Then
                ' Str puts a leading space before positive numbers, so Trim is needed to build a
                ' name such as "42.sms".
                sms_file$ = Sms_History_Path & Trim(Str(ListItemD(Sms_list, Sms_list.SelectedIndex))) & ".sms"
            Else
                Exit Sub
            End If
            If File.Exists(sms_file$) = False Then Exit Sub
            ' The file is read as RTF, the format in which the history files are loaded here.
            Sms_Text.Load(sms_file$, TXTextControl.StreamType.RichTextFormat)
        Catch ex As Exception
            Dim error_program_path$ = ""
            err("SMS History load", ex, error_program_path, 0)
        End Try
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Sms_Text.Click

    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Offset As Integer
        Dim Number As Integer
        Try

            If Sms_list.Items.Count = 0 Then
                MsgBox("There are no items available for deleting", 64, Pc)
                Exit Sub
            End If
            If Sms_list.SelectedIndex > -1 Then
                Number = ListItemD(Sms_list, Sms_list.SelectedIndex)
            Else
                MsgBox("Please select an item to delete first", 64, Pc)
                Exit Sub
            End If


            ' An id of 0 is treated as no record.
            If Number = 0 Then Exit Sub
            ' Style 36 asks Yes/No with a question icon, and a result of 7 means No.
            If MsgBox("Are you sure you wish to remove this history record of a SMS message", 36, Pc) = 7 Then Exit Sub
            ' Only the rows for this id are opened, and then they are deleted and saved.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [qry_sms_history] WHERE [history_id] = " & Trim(Str(Number)) & ";")
            If Offset > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()
            End If
            If File.Exists(Sms_History_Path & Trim(Str(Number)) & ".sms") Then File.Delete(Sms_History_Path & Trim(Str(Number)) & ".sms")
            ' The file and the rows are gone before the entry leaves the list, and then the first
            ' remaining entry is selected.
            Sms_list.Items.Remove(Sms_list.SelectedItem)
            Sms_Text.Text = ""
            If Sms_list.Items.Count > 0 Then
                Sms_list.SelectedIndex = 0
            Else
                btn_log.Enabled = False
                Btn_print.Enabled = False
                Btn_Delete.Enabled = False
            End If
        Catch ex As Exception
            Dim error_program_path$ = ""
            err("SMS History Delete", ex, error_program_path, 0)
        End Try
    End Sub
    Private Sub Email_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = 0 Then
            loaded = -1
            ' The list was filled during Load, so this count already reflects both the records and
            ' the files.
            If Sms_list.Items.Count = 0 Then
                MsgBox("Currently no records exist of SMS messages being sent from Pastoral Care", 48, Pc)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Btn_print_Click(sender As Object, e As EventArgs) Handles Btn_print.Click
        Try
            ' The cursor is busy while printing, and Finally restores it even when printing fails.
            CursorBusy()
            Sms_Text.Print("Pastoral Care Document")
        Catch ex As Exception
            Dim error_program_path$ = ""
            err("SMS History Delete", ex, error_program_path, 0)
        Finally
            CursorFree()
        End Try
    End Sub

    Private Sub btn_log_Click(sender As Object, e As EventArgs) Handles btn_log.Click
        ' The log opens modally, so this form waits until it closes.
        Sms_Log.ShowDialog()
    End Sub
End Class
