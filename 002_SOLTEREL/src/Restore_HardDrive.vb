''' <summary>
''' Lists the backup copies found in the Backup1 to Backup5 subfolders of a base folder, newest
''' first, and hands the chosen file's full path back through PassA. Load picks the base folder:
''' when pass1 is -1 it comes from PassA (DropBox), otherwise from Backup_Actual_Path. The first
''' Activated event fills the list, and the loaded flag stops later activations from adding
''' duplicates. The shared pass1 ends as 1 when the close button is used, or stays at the 0 set on
''' activation when a backup is chosen.
''' </summary>
Public Class Restore_HardDrive

    Private loaded As Integer
    Private bck_path As String
    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub Restore_HardDrive_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Dim kp As Integer
            Dim a_name As String

            If loaded = 0 Then
                pass1 = 0
                loaded = -1 : Dim kp2 As Integer
                Dim b(100) As String
                Dim b1(100) As String
                Dim c(100) As String
                Dim d(100) As String
                kp2 = 0
                For kp = 1 To 5
                    a_name = bck_path & "Backup" & Trim$(Str$(kp)) & "\" & Backup_file
                    If IO.File.Exists(a_name) Then
                        d(kp2) = a_name
                        Dim write_time As Date = IO.File.GetLastWriteTime(a_name)
                        c(kp2) = write_time.ToLongDateString & " " & write_time.ToString("hh:mm tt")
                        b1(kp2) = Format(IO.File.GetLastWriteTime(a_name), "yyyyMMdd HH:mm:ss")
                        b(kp2) = Format(IO.File.GetLastWriteTime(a_name), "yyyyMMdd HH:mm:ss")
                        kp2 = kp2 + 1
                    End If
                Next kp
                System.Array.Sort(b)
                For kp = 100 To 0 Step -1
                    If Len(b(kp)) > 0 Then
                        For kp3 = 0 To kp2 - 1
                            If b(kp) = b1(kp3) Then
                                HD.Items.Add(New ItemData3(c(kp3), d(kp3)))
                                b1(kp3) = Nothing
                                Exit For
                            End If
                        Next kp3
                    End If
                Next kp
                If HD.Items.Count = 0 Then
                    MsgBox("No Backup Copies exists for restoring from the Pastoral Care hard drive positions", vbInformation, Pc)
                    btn_backup.Enabled = False
                End If
            End If
        Catch ex As Exception
            Call err("Activate Sub of Restore Hard drive", ex, "", 0)
        End Try
    End Sub

    Private Sub Restore_HardDrive_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Me.Dispose()
    End Sub

    Private Sub Restore_HardDrive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pass1 = -1 Then
            Me.Text = "Restore From DropBox"
            bck_path = PassA
        Else
            bck_path = Backup_Actual_Path
        End If
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backup.Click
        If HD.SelectedIndex = -1 Then
            MsgBox("Please select which backup archive you would like to restore first", vbInformation, Pc)
            Exit Sub
        End If
        PassA = CType(HD.SelectedItem, ItemData3).Value1
        Me.Close()
    End Sub

    Private Sub HD_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HD.DoubleClick
        If HD.SelectedIndex > -1 Then
            Call btn_backup_Click(sender, Dummy)
        End If
    End Sub

    Private Sub HD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HD.SelectedIndexChanged

    End Sub

End Class
