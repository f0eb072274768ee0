' Reports an error whose text sits in the message and details boxes, and offers ways out of it.
' Load warns about USB mode, resets pass1 and Portrait_Error_Check_Active to 0 and removes the
' lock files. Shown then writes a report into one of ten Last_Error_N.txt slots before showing
' Error_Oops. Save_Error_To_File builds the report for both the log slot and the Report button,
' and the Clipboard button copies the same content. Continue sets pass1 to -1, while Exit leaves
' it at 0 after saving the cloud id and packaging portraits.
Imports System.IO

Public Class Exception_Error

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Exception_Error_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so its message and details boxes can't be
        ' read after that.
        Dispose()
    End Sub

    Private Sub Exception_Error_Invalidated(sender As Object, e As InvalidateEventArgs) Handles Me.Invalidated

    End Sub

    Private Sub Exception_Error_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Public Sub New()

        ' Scaling code for 4K, if code errors or is missing reinstall the Common_scaling file
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Exception_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Topmost = True
        ' Flags here use -1 for on, which is the value of True in VB.
        If USB_Delpoyment_Active = -1 Then
            MsgBox("A program error occurred has just happened while in USB mode. Please make sure the " &
                   "USB stick is still plugged into the computer as this could be the cause of the error",
                   MsgBoxStyle.Information, Pc)
        End If
        pass1 = 0
        Portrait_Error_Check_Active = 0

        ' A failed delete is skipped, so the form still loads. Windows matches file names without
        ' regard to case, so the differing spellings of the lock file still find it.
        On Error Resume Next
        ' While in the error state we will need to remove the global lock file
        If File.Exists(Global_Path & "Lock.dat") Then
            File.Delete(Global_Path & "Lock.dat")
        End If
        If File.Exists(Church_Path & "lock.Dat") Then
            File.Delete(Church_Path & "lock.Dat")
        End If
    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        ' Load set pass1 to 0, so -1 is left only when the user picks Continue; every other way of
        ' closing leaves 0.
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click

        If Class_Room_Cloud_Id_Active = -1 Then
            ' A new StreamWriter replaces any existing file, so the file holds just the current id
            ' number.
            Dim FILE_NAME As String = local_setting_path & "Cloud_Update_Id.Dat"
            Dim TextLine As String
            Dim objWriter As New StreamWriter(FILE_NAME)
            TextLine = Class_Room_Cloud_Id_number
            objWriter.Write(TextLine)
            objWriter.Close()
            objWriter.Dispose()
        End If
        Package_Up_Class_Portraits()
        Package_Up_Asset_Portraits()

        Close()
    End Sub

    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click
        Try
            Dim fname As String
            Dim Open_dlg As New SaveFileDialog
            ' General properties
            With Open_dlg
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
                .Filter = "Txt|*.Txt"
                .Title = "Create an Error Report File at..."
                .FileName = "Pastoral_Care_Error_Report.Txt"
            End With
            ' Display the dialog box
            Dim result As DialogResult = Open_dlg.ShowDialog
            ' A cancelled dialog returns quietly, before any file is written.
            If result = System.Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            ' Check to see if user entered a path, mainly used when user leaves the dialog box aka clicks on cancel
            If Open_dlg.FileName = "" Then
                MsgBox("Unable to Continue as no filename was selected", vbOKOnly + vbInformation, Pc)
                Exit Sub
            End If
            ' Display the file name selected by the user
            fname = Open_dlg.FileName

            ' This writes the same report layout as the automatic log in Shown. A write failure
            ' lands in the Catch below.
            Call Save_Error_To_File(fname)

            MsgBox("You will find the Pastoral Care error file at:" & vbCr & vbCr & fname, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            MsgBox("An error occurred while creating the error file", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub btn_Clipboard_Click(sender As Object, e As EventArgs) Handles btn_Clipboard.Click
        Dim clipbrd As String = ""
        Try
            ' The array has 21 slots, but only indices 0 through 17 are put into the text.
            Dim ent(20) As String
            Call Get_General_Info(ent)
            Dim today As Date = Now
            ' The hh format gives a 12-hour time, so 14:05 appears as "02:05 PM".
            Dim dated As String = today.ToLongDateString & " " & today.ToString("hh:mm tt")

            ' Lines here end with vbCr only, whereas the file version uses WriteLine line endings.
            clipbrd = clipbrd & "Pastoral Care Error Report (Exception Error)" & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & dated & vbCr ' Time and Date
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & "Error Message = " & message.Text & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & "Details of the error... " & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & details.Text & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & vbCr
            clipbrd = clipbrd & "General Information..." & vbCr
            clipbrd = clipbrd & vbCr
            For r As Integer = 0 To 17
                clipbrd = clipbrd & ent(r) & vbCr
            Next
            ' Passing True keeps the text on the clipboard after the program exits.
            Clipboard.SetDataObject(clipbrd, True)
            MsgBox("All error information has been sent to the Windows clipboard", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            MsgBox("An error occurred while creating the error information on the clipboard", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub details_DoubleClick(sender As Object, e As EventArgs) Handles details.DoubleClick
        Call Full_error()
    End Sub

    Private Sub details_TextChanged(sender As Object, e As EventArgs) Handles details.TextChanged

    End Sub

    Private Sub Full_error()

        ' Double-clicking either box opens this modal view with the message first and the details
        ' after it.
        Error_Full.RichTextBox1.Text = message.Text & Carriage_R_D & details.Text & Carriage_R_D
        Error_Full.ShowDialog()
    End Sub

    Private Sub message_DoubleClick(sender As Object, e As EventArgs) Handles message.DoubleClick
        Call Full_error()
    End Sub

    Private Sub message_TextChanged(sender As Object, e As EventArgs) Handles message.TextChanged

    End Sub

    Private Sub Exception_Error_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    Private Sub Exception_Error_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Any failure in picking, deleting or writing the log is skipped, and Error_Oops is still
        ' shown.
        On Error Resume Next
        Dim name1 As String
        Dim last_numb As Integer
        Dim del(10) As Date

        ' First error file is created so let's save error into an Text file
        ' Look for the last written error file (which is just before an error
        Dim x1 As Integer
        For x1 = 1 To 10
            name1 = Error_Log_Path & "Last_Error_" & Trim(Str(x1)) & ".txt"
            ' When slot N is missing, the jump to 60 keeps name1 pointing at it, so the first free
            ' slot is used. For example, if slots 1 to 3 exist, the report goes to
            ' Last_Error_4.txt.
            If File.Exists(name1) Then
                del(x1) = File.GetLastWriteTime(name1)

            Else
                GoTo 60
            End If
        Next x1
        Dim x As Integer
        ' We now have the date and time of the most recent file
        last_numb = 1
        ' Reaching this loop means all ten slots exist. It keeps the smallest write time, so the
        ' oldest file is reused. If slot 7 has the earliest time, last_numb ends as 7 and
        ' Last_Error_7.txt is replaced.
        For x = 1 To 10
            If del(x) < del(last_numb) Then
                last_numb = x

            End If
        Next
        ' We have located the latest error file accually
        ' So now overwirte this file
        name1 = Error_Log_Path & "Last_Error_" & Trim(Str(last_numb)) & ".txt"
60:
        If File.Exists(name1) Then
            File.Delete(name1)
        End If
        Call Save_Error_To_File(name1)
        Error_Oops.ShowDialog()
    End Sub

    ''' <summary>
    ''' The writer creates the file or overwrites it. Errors are not caught here, so they reach the
    ''' caller's Try or On Error handling.
    ''' </summary>
    Private Sub Save_Error_To_File(ByVal pth As String)
        Dim ent(20) As String
        Call Get_General_Info(ent)
        Dim today As Date = Now
        Dim dated As String = today.ToLongDateString & " " & today.ToString("hh:mm tt")

        Dim FILE_NAME As String = pth
        Using objWriter As New System.IO.StreamWriter(FILE_NAME)
        objWriter.WriteLine("Pastoral Care Error Report (Exception Error)")
        objWriter.WriteLine("")

        objWriter.WriteLine("")

        objWriter.WriteLine("Created: " & dated) ' Time and Date
        objWriter.WriteLine("")

        objWriter.WriteLine("")
        objWriter.WriteLine("Error Message = " & message.Text)
        objWriter.WriteLine("")

        objWriter.WriteLine("")
        objWriter.WriteLine("Details of the error... ")
        objWriter.WriteLine("")

        objWriter.WriteLine(details.Text)
        objWriter.WriteLine("")

        objWriter.WriteLine("")
        objWriter.WriteLine("General Information...")
        objWriter.WriteLine("")

        ' Only entries 0 through 17 of the general information are written, matching the clipboard
        ' version.
        For x As Integer = 0 To 17
            objWriter.WriteLine(ent(x))
        Next
        objWriter.Close()
        objWriter.Dispose()
        End Using
    End Sub
End Class
