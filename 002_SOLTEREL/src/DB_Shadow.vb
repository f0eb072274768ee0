''' <summary>
''' Copies the family database, Visitiation.dat and the global database from the shared paths into
''' local Shadow and Global folders the first time the form is shown. It then calls RemoveFiles on
''' the Nbook and Portrait subfolders, and CopyFiles for each one when its flag is set. A marquee
''' progress bar runs during the work. The form waits about three timer() units and then closes
''' itself, or reports any exception through err and closes.
''' </summary>
Public Class DB_Shadow
    Private Sub DB_Shadow_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub DB_Shadow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Zero until the first Shown event, then -1, so the copy work runs only once per instance.
    ''' </summary>
    Private loaded As Int32

    Private Sub DB_Shadow_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try

            If loaded = 0 Then
                loaded = -1
                ProgressBar1.Style = ProgressBarStyle.Marquee
                ' Deadline three timer() units past the start: for a start of 100, t becomes 103
                ' and the wait below runs while timer() is between 100 and 103.
                Dim t As Int32 = timer()
                t = t + 3
                Dim path, source_path As String
                path = local_data_drive & local_PC_Data_Folder & "\Shadow\"
                source_path = Church_Path
                If System.IO.File.Exists(source_path & Family_DB) = True Then
                    ' The old local copy is deleted first because File.Copy without an overwrite
                    ' argument throws when the target exists; when the source is absent the old
                    ' local copy is kept.
                    If System.IO.File.Exists(path & Family_DB) = True Then
                        System.IO.File.Delete(path & Family_DB)
                    End If
                    System.IO.File.Copy(source_path & Family_DB, path & Family_DB)
                End If

                If System.IO.File.Exists(source_path & "Visitiation.dat") = True Then
                    If System.IO.File.Exists(path & "Visitiation.dat") = True Then
                        System.IO.File.Delete(path & "Visitiation.dat")
                    End If
                    System.IO.File.Copy(source_path & "Visitiation.dat", path & "Visitiation.dat")
                End If

                path = local_data_drive & local_PC_Data_Folder & "\Global\"
                source_path = Global_Path
                If System.IO.File.Exists(source_path & Global_DB) = True Then
                    If System.IO.File.Exists(path & Global_DB) = True Then
                        System.IO.File.Delete(path & Global_DB)
                    End If
                    System.IO.File.Copy(source_path & Global_DB, path & Global_DB)
                End If

                path = local_data_drive & local_PC_Data_Folder & "\Shadow\Nbook"
                source_path = Church_Path & "Nbook"
                ' RemoveFiles runs whatever Shadow_Notes holds, so the local folder is cleared
                ' even when nothing new is copied in.
                RemoveFiles(path, "*.FLL")
                'copy old files and delete old files
                If Shadow_Notes = True Then
                    CopyFiles(source_path, path, "*.Fll")
                End If

                'copy old files and delete old files
                path = local_data_drive & local_PC_Data_Folder & "\Shadow\Portrait"
                source_path = Church_Path & "Portrait"
                RemoveFiles(path, "*.Jpg")
                If Shadow_Portrait = True Then
                    CopyFiles(source_path, path, "*.JPG")
                End If
                ' The lower bound ends the wait if timer() drops below its starting value, so a
                ' counter that resets cannot keep the loop spinning; DoEvents keeps the marquee
                ' moving.
                While t >= timer() AndAlso timer() >= t - 3
                    System.Windows.Forms.Application.DoEvents()
                End While
                Me.Close()
            End If
        Catch ex As Exception

            ' Files copied before the failure stay in place.
            Call err("Shadow DB Backup", ex)
            Me.Close()
        End Try
    End Sub
End Class
