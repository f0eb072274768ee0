' Shows an exception's message and details and lets the user keep working, shut the program down,
' save a report to a chosen file or copy it to the clipboard. When first shown, it also writes the
' same report into one of ten rotating Last_Error_n.txt files under
' Startup_Shutdown.Error_Log_Path, using the slot selection from Save_SQL_Error. Every report is
' built from the message and details controls plus lines from Get_General_Info. The form shares
' the pass1 flag with the error module: loading clears it, and the continue button sets it to -1
' before ending the process.
Imports System.IO

Public Class Exception_Error

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Releases the form's resources as soon as it closes.
    ''' </summary>
    Private Sub Exception_Error_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Sub New()

        'set new scale mode
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        'restore scale mode
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Exception_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pass1 = 0   'stop shutdown if error occur
        ' Keeps the dialog above other windows while it is open.
        Me.TopMost = True

    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        ' End stops the process immediately, so the flag and the message box have to come before
        ' it.
        pass1 = -1
        MsgBox("This program is now going to shutdown", vbInformation, Pc)
        End
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing the form ends the dialog without ending the program.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click
        Try
            Dim pth As String
            Dim cr As String
            Dim General_info(20) As String

            'get general information
            Get_General_Info(General_info)

            ' Defaults to the user's Documents folder with a suggested name. A cancelled dialog
            ' writes nothing.
            Dim filedialog1 As New SaveFileDialog
            filedialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
            filedialog1.Filter = "Txt|*.Txt"
            filedialog1.Title = "Create an Error Report File at..."
            filedialog1.FileName = "Pastoral_Care_Error_Report.Txt"

            If filedialog1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            If filedialog1.FileName = "" Then
                MsgBox("Unable to Continue as no filename was selected", vbInformation, Pc)
                Exit Sub
            End If
            pth = filedialog1.FileName

            Dim n As DateTime = Now
            cr = n.ToLongDateString & " " & n.ToString("hh:mm tt")

            ' Using disposes the writer even if a write fails, and the failure is reported by the
            ' Catch below. Only the three lines that Get_General_Info fills are written.
            Using w As StreamWriter = New System.IO.StreamWriter(pth)
            w.WriteLine("Cloud Host Error Report (Exception Error)")
            w.WriteLine("")
            w.WriteLine("")
            w.WriteLine("Created: " & cr)
            w.WriteLine("")
            w.WriteLine("")
            w.WriteLine("Error Message = " & message.Text)
            w.WriteLine("")
            w.WriteLine("")
            w.WriteLine("Details of the error... ")
            w.WriteLine("")
            w.WriteLine(details.Text)
            w.WriteLine("")
            w.WriteLine("")
            w.WriteLine("General Information...")
            w.WriteLine("")
            For I = 0 To 2
                w.WriteLine(General_info(I))
            Next
            w.Close()
            w.Dispose()
            End Using
            MsgBox("You will find the Cloud Host error file at:" & vbCr & vbCr & pth, vbInformation, Pc)
        Catch ex As Exception
            MsgBox("An error occurred while creating the error file", vbInformation, Pc)
        End Try
    End Sub

    Private Sub btn_Clipboard_Click(sender As Object, e As EventArgs) Handles btn_Clipboard.Click
        Dim Information As String = ""
        Try

            Dim cr As String
            Dim General_info(20) As String

            'get general information
            Get_General_Info(General_info)

            Dim n As DateTime = Now
            cr = n.ToLongDateString & " " & n.ToString("hh:mm tt")

            ' Uses the same layout as the saved report, but with vbCr line breaks and no
            ' "Created:" label before the time.
            Information += "Cloud Host Error Report (Exception Error)" & vbCr
            Information += "" & vbCr
            Information += "" & vbCr
            Information += cr & vbCr
            Information += "" & vbCr
            Information += "" & vbCr
            Information += "Error Message = " & message.Text & vbCr
            Information += "" & vbCr
            Information += "" & vbCr
            Information += "Details of the error... " & vbCr
            Information += "" & vbCr
            Information += details.Text & vbCr
            Information += "" & vbCr
            Information += "" & vbCr
            Information += "General Information..." & vbCr
            Information += "" & vbCr
            For I = 0 To 2
                Information += General_info(I) & vbCr
            Next
            ' Passing True leaves the text on the clipboard after the program exits.
            Clipboard.SetDataObject(Information, True)
            MsgBox("All error information has been sent to the Windows clipboard", vbInformation, Pc)

        Catch ex As Exception
            MsgBox("An error occurred while creating the error information on the clipboard", vbInformation, Pc)
        End Try
    End Sub

    Private Sub Exception_Error_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles Me.QueryAccessibilityHelp

    End Sub

    Private Sub Exception_Error_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Errors while choosing or writing the log file are ignored, so a logging failure never
        ' disturbs the dialog.
        On Error Resume Next
        Dim p As Integer
        Dim sec As Integer
        Dim path As String
        Dim Tmin(10) As Date

        'get oldest file path and last file name
        For p = 1 To 10
            path = Startup_Shutdown.Error_Log_Path & "Last_Error_" & Trim(Str(p)) & ".txt"
            If File.Exists(path) = True Then
                Tmin(p) = File.GetLastWriteTime(path)
            Else
                GoTo 60
            End If
        Next p
        sec = 1
        For p = 1 To 10
            If Tmin(p) < Tmin(sec) = True Then
                sec = p
            End If
        Next p
        path = Startup_Shutdown.Error_Log_Path & "Last_Error_" & Trim(Str(sec)) & ".txt"
60:     'write file
        ' Out-of-memory errors get extra advice before the log is written.
        If InStr(message.Text, "Insufficient memory to continue the execution of the program") > 0 Then
            MsgBox("This error can happen from creating a large report with images in it." & Carriage_R_D & "To reset the memory used by Pastoral Care exit the program then enter it again" & Carriage_R_D & "If an out of memory continues while running a report use the Alphabetical filters to divide your church into two reports and after running the first report exit the program and re enter it again to run the second report", vbInformation, Pc)
        End If
        If File.Exists(path) = True Then
            File.Delete(path)
        End If
        'write main file
        Save_Error_To_File(path)


    End Sub

    ''' <summary>
    ''' Writes the report to pth, creating the file or overwriting it. Get_General_Info never fills
    ''' indices 3 to 16, so they come out as blank lines. Exceptions raised here return to the On
    ''' Error Resume Next in the Shown handler.
    ''' </summary>
    Private Sub Save_Error_To_File(ByVal pth As String)
        Dim cr As String
        Dim General_info(20) As String
        'get general information
        Get_General_Info(General_info)

        Dim n As DateTime = Now
        cr = n.ToLongDateString & " " & n.ToString("hh:mm tt")

        Dim w As StreamWriter = New System.IO.StreamWriter(pth)
        w.WriteLine("Cloud Host Error Report (Exception Error)")
        w.WriteLine("")
        w.WriteLine("")
        w.WriteLine("Created: " & cr)
        w.WriteLine("")
        w.WriteLine("")
        w.WriteLine("Error Message = " & message.Text)
        w.WriteLine("")
        w.WriteLine("")
        w.WriteLine("Details of the error... ")
        w.WriteLine("")
        w.WriteLine(details.Text)
        w.WriteLine("")
        w.WriteLine("")
        w.WriteLine("General Information...")
        w.WriteLine("")
        For I = 0 To 16
            w.WriteLine(General_info(I))
        Next
        w.Close()
        w.Dispose()

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
