' Lists the files in the upload folder and copies the ones the user picks into the lists folder.
' On load, each file goes into one of four checked lists, chosen by whether a file of the same
' name already sits in lists_path and whether its extension is .SMS; every other extension goes to
' the email lists. The load button copies each checked item from upload_path to lists_path, sets
' pass1 to True and closes the form. Cancel closes with pass1 still False. Giving focus to any
' list clears the selection in the other three.
Imports System.IO
Imports System.Data.SqlClient


Public Class Import_load
    Private Sub Import_load_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means this instance cannot be shown again; a new Import_load must be
        ' created each time.
        Me.Dispose()
    End Sub
    Sub New()
        ' This call is required by the designer.
        '6/3/20 style
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        '6/3/20 style

        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Import_load_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim ss As String, ss2 As String, ss3 As String
        Dim info As FileInfo()
        Dim fi As FileInfo


        Try
            ' Reset first so that pass1 is True only when btn_load_Click finishes every copy.
            pass1 = False


            '10/25/18 font for 64 bit pc
            Change_To_Arial_10_Font(Sms_Available)
            Change_To_Arial_10_Font(Email_available)
            Change_To_Arial_10_Font(Sms_installed)
            Change_To_Arial_10_Font(Email_installed)

            ' The test file is removed before the folder is read, so it never appears as an
            ' importable list.
            If System.IO.File.Exists(upload_path & Import_Test_File) Then
                System.IO.File.Delete(upload_path & Import_Test_File)
            End If

            Dim di As New IO.DirectoryInfo(upload_path)
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.*")

            For Each fi In aryFi

                Try
                    ' The split assumes a four-character extension, so "alerts.sms" gives ss
                    ' "alerts" and ss2 ".sms", and UCase makes the check case-insensitive. If a
                    ' name throws here, the empty Catch skips just that file and the rest are
                    ' still listed.
                    ss = Left1(fi.Name, Len(fi.Name) - 4)
                    ss2 = Right1(fi.Name, 4)

                    ' A file counts as installed when a file with the same name already exists in
                    ' lists_path.
                    If System.IO.File.Exists(lists_path & fi.Name) = True Then

                        If UCase(ss2) = ".SMS" Then

                            ListBuild9(Sms_installed, ss, fi.Name)


                        Else
                            ListBuild9(Email_installed, ss, fi.Name)

                        End If

                    Else

                        If UCase(ss2) = ".SMS" Then

                            ListBuild9(Sms_Available, ss, fi.Name)


                        Else
                            ListBuild9(Email_available, ss, fi.Name)

                        End If

                    End If

                Catch ex As Exception

                End Try

            Next
            ' New lists start checked, while installed ones start unchecked, so existing lists are
            ' only replaced when the user ticks them.
            For x = 0 To Sms_Available.Items.Count - 1
                Sms_Available.SetItemChecked(x, True)
            Next
            For x = 0 To Email_available.Items.Count - 1
                Email_available.SetItemChecked(x, True)
            Next

        Catch ex As Exception
            ss3 = ""
            err("Communicator import window", ex, ss3)

        End Try



    End Sub

    ''' <summary>
    ''' Only one of the four lists keeps a highlighted row at a time.
    ''' </summary>
    Private Sub Sms_Available_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_Available.GotFocus
        Sms_installed.SelectedIndex = -1
        Email_installed.SelectedIndex = -1
        Email_available.SelectedIndex = -1
    End Sub

    Private Sub Sms_Available_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_Available.SelectedIndexChanged

    End Sub

    Private Sub btn_load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim ss As String, ss2 As String
        Try

            ' For available items, any target that appeared since the form loaded is deleted
            ' first, because this Copy call does not overwrite.
            For x = 0 To Sms_Available.Items.Count - 1
                If Sms_Available.GetItemChecked(x) = True Then
                    ss = ListItemD9(Sms_Available, x)

                        If System.IO.File.Exists(lists_path & ss) Then
                            System.IO.File.Delete(lists_path & ss)
                        End If

                        System.IO.File.Copy(upload_path & ss, lists_path & ss)

                End If

            Next
            For x = 0 To Email_available.Items.Count - 1
                If Email_available.GetItemChecked(x) = True Then

                    ss = ListItemD9(Email_available, x)

                    If System.IO.File.Exists(lists_path & ss) Then
                        System.IO.File.Delete(lists_path & ss)
                    End If

                    System.IO.File.Copy(upload_path & ss, lists_path & ss)

                End If

            Next
            ' Installed items use Copy with overwrite set to True, so they replace the file in
            ' lists_path in one step.
            For x = 0 To Sms_installed.Items.Count - 1
                If Sms_installed.GetItemChecked(x) = True Then
                    ss = ListItemD9(Sms_installed, x)

                    System.IO.File.Copy(upload_path & ss, lists_path & ss, True)

                End If

            Next
            For x = 0 To Email_installed.Items.Count - 1
                If Email_installed.GetItemChecked(x) = True Then
                    ss = ListItemD9(Email_installed, x)

                    System.IO.File.Copy(upload_path & ss, lists_path & ss, True)

                End If

            Next

            ' Reached only if every copy succeeded. An exception skips this, leaves the form open
            ' with pass1 False, and keeps any files already copied before the failure.
            pass1 = True

            Me.Close()
        Catch ex As Exception

            ss2 = ""
            err("Communicator Load in lists", ex, ss2)
        End Try

    End Sub

    ''' <summary>
    ''' Closing here leaves pass1 False as set in Import_load_Load, and nothing is copied.
    ''' </summary>
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Sms_installed_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_installed.GotFocus
        Sms_Available.SelectedIndex = -1
        Email_installed.SelectedIndex = -1
        Email_available.SelectedIndex = -1
    End Sub

    Private Sub Sms_installed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_installed.SelectedIndexChanged

    End Sub

    Private Sub Email_available_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Email_available_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_available.GotFocus
        Sms_installed.SelectedIndex = -1
        Sms_Available.SelectedIndex = -1
        Email_installed.SelectedIndex = -1
    End Sub

    Private Sub Email_available_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_available.SelectedIndexChanged

    End Sub

    Private Sub Email_installed_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_installed.GotFocus
        Sms_installed.SelectedIndex = -1
        Sms_Available.SelectedIndex = -1
        Email_available.SelectedIndex = -1
    End Sub

    Private Sub Email_installed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_installed.SelectedIndexChanged

    End Sub
End Class
