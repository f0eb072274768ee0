' Lists the emails this program has sent, from history records whose message files still exist.
' Each record is tied to its file by history_id, as in <history folder><id>.eml. On load the form
' reads the history query and lists each record whose file exists. It then deletes any .eml in the
' folder whose number matches no listed entry. Selecting an entry shows that file in the text
' control and its subject box, Delete removes both the database row and the file, and Print prints
' the text control.
Imports System.IO

Public Class Email_History
    ''' <summary>
    ''' Zero until the first Shown event, then -1, so the empty-history message appears only once.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Email_History_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Sub New()
        ' Scaling is set up in two calls, one before InitializeComponent creates the controls and
        ' one after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim file_path As String = ""
            Dim e_file As Integer
            Dim number As Integer
            Dim e_exists As Integer

            DB_Family_View_Single.OpenSV("[qry_email_history]")

            ' Rows whose file is missing are skipped, so the list can hold fewer entries than the
            ' query returned.
            For run = 0 To Startup_Shutdown.MaxRowSV
                e_file = DB_Family_View_Single.ViewSV("history_id", run)
                ' Str puts a leading space before positive numbers, so Trim is needed: id 42 gives
                ' "42" and the path <history folder>42.eml.
                If File.Exists((Startup_Shutdown.Email_History_Path + Trim(Str(e_file)) + ".eml")) = True Then
                    file_path = Common_Dates.Convert_Short_Date_Time(DB_Family_View_Single.ViewSV("Record", run))
                    ListBuild(Email_list, file_path, e_file)
                End If
            Next run

            Dim dirComplete As String = Startup_Shutdown.Email_History_Path
            Dim di As New IO.DirectoryInfo(dirComplete)
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.eml")
            Dim fi As IO.FileInfo

            For Each fi In aryFi  ' we will first clean up the history folder if something untoward has happend
                ' Each file has its own Try, so one file that cannot be read or deleted does not
                ' stop cleanup of the rest.
                Try
                    e_exists = 0
                    ' Drops the four-character ".eml" suffix, so "17.eml" gives 17; a name that is
                    ' not numeric gives 0.
                    number = Val(Left1(fi.Name, Len(fi.Name) - 4))
                    ' Linear scan of the list, so the work grows with files times entries.
                    For t = 0 To Email_list.Items.Count - 1   ' First check if this document already exists in the database
                        If ListItemD(Email_list, t) = number Then
                            e_exists = -1
                            Exit For
                        End If
                    Next
                    If e_exists = 0 Then
                        File.Delete(fi.FullName)
                    End If
                Catch ex As Exception
                End Try
            Next

            If Email_list.Items.Count > 0 Then
                ' Setting the index raises SelectedIndexChanged, which loads the first email into
                ' view.
                Email_list.SelectedIndex = 0
            Else
                Btn_print.Enabled = False
                Btn_Delete.Enabled = False
            End If

        Catch ex As Exception
            Dim errlocation As String = ""
            Error_Control.err("Email History Load sub", ex, errlocation, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Email_list.SelectedIndexChanged
        Try
            Dim email_atch As String = ""
            Dim holdpath As String
            Dim path As String

            Me.Email_Text.Text = ""
            If Email_list.SelectedIndex > -1 Then
                ' Uses the same id-to-filename rule as the load loop.
                holdpath = Startup_Shutdown.Email_History_Path + Trim(Str(ListItemD(Email_list, Email_list.SelectedIndex))) + ".eml"
                path = Startup_Shutdown.Email_Retrieve_View_Path
                If File.Exists(holdpath) = True Then
                    Email_Module.Load_In_Email(Me.Email_Text, holdpath, email_atch, path, 0)
                    ' email_atch is read back after Load_In_Email returns and shown as the
                    ' subject.
                    Me.subject.Text = email_atch
                End If
            End If
        Catch ex As Exception
            Dim errlocation As String = ""
            Error_Control.err("Email History load email", ex, errlocation, 0)
        End Try
    End Sub

    Private Sub Email_Text_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        Try
            Dim item As Integer
            Dim id As Integer

            If Email_list.Items.Count = 0 Then
                ' 64 is the information icon.
                MsgBox("There are no items available for deleting", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If

            If Email_list.SelectedIndex > -1 Then
                item = ListItemD(Email_list, Email_list.SelectedIndex)
            Else
                MsgBox("Please select an item to delete first", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If

            ' An id of 0 is treated as nothing to delete.
            If item = 0 Then Exit Sub

            ' 36 combines the question icon with Yes/No buttons.
            If MsgBox("Are you sure you wish to remove this history record of a Email message", 36, Startup_Shutdown.Pc) = MsgBoxResult.No Then Exit Sub ' clicked NO

            ' Opens only the row with this history_id, so the delete below removes just that
            ' record.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [qry_email_history] WHERE [history_id] = " + Trim(Str(item)) + ";")

            If id > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()
            End If

            ' Delete the email file
            If File.Exists(Startup_Shutdown.Email_History_Path + Trim(Str(item)) + ".eml") = True Then
                File.Delete((Startup_Shutdown.Email_History_Path + Trim(Str(item)) + ".eml"))
            End If

            ' The list entry goes last, after its row and file are removed, while SelectedItem
            ' still points at it.
            Email_list.Items.Remove(Email_list.SelectedItem)

            subject.Text = ""
            Email_Text.Text = ""

            If Email_list.Items.Count > 0 Then
                ' Reselecting the first entry reloads the view; with nothing left, Print and
                ' Delete are disabled as on load.
                Email_list.SelectedIndex = 0
            Else
                Btn_print.Enabled = False
                Btn_Delete.Enabled = False
            End If

        Catch ex As Exception
            Dim errlocation As String = ""
            Error_Control.err("Email History Delete", ex, errlocation, 0)
        End Try
    End Sub

    Private Sub Email_History_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Email_Text.PageSize.Width = Me.Width + 190
        Email_Text.Refresh()
    End Sub

    Private Sub Email_History_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs after Load has filled the list, so an empty list here means no history records have
        ' a file.
        If loaded = 0 Then
            loaded = -1
            If Email_list.Items.Count = 0 Then
                MsgBox("Currently no records exist of emails being sent from this program", 64, Startup_Shutdown.Pc)
            End If
        End If
    End Sub

    Private Sub Btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_print.Click
        Try
            CursorBusy()
            Email_Text.Print("Pastoral Care Document")

        Catch ex As Exception
            Dim errlocation As String = ""
            Error_Control.err("Email History Delete", ex, errlocation, 0)
        Finally
            ' Runs even when printing throws, so the busy cursor is always released.
            CursorFree()
        End Try
    End Sub

    Private Sub Email_Text_ImageMoved(ByVal sender As Object, ByVal e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageMoved
        Email_Text.Refresh()
    End Sub
End Class
