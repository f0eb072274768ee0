''' <summary>
''' Shows a top-most error form whose four text boxes are filled from the shared PassA to PassD
''' values. On first display it saves the same report into a rotating set of ten Last_Error_N.txt
''' log files and then opens the Error_Oops dialog. The report text is built in two places,
''' Save_Error_To_File for disk and btn_Clipboard_Click for the clipboard, so a layout change has to
''' be made in both. Buttons let the user continue (which ends the program when pass1 is -1), force
''' a shutdown after packaging cloud portraits, save a copy of the report to a chosen path, or copy
''' it to the clipboard. Double-clicking any of the four boxes opens Error_Full with their combined
''' text.
''' </summary>
Public Class General_Error
    Private Sub General_Error_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub
    Public Sub New()

        ' Common_Scaling is called once before the designer builds the controls and once after, so
        ' the two calls sit on either side of InitializeComponent.
        Common_Scaling.Scale_Mode_Auto_Set(Me)


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub General_Error_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True

        Portrait_Error_Check_Active = 0

        ' -1 is the VB value of True, so the USB warning appears when USB_Delpoyment_Active holds
        ' a converted True Boolean.
        If USB_Delpoyment_Active = -1 Then
            MsgBox("A program error occurred has just happened while in USB mode. Please make sure the USB stick is still plugged into the computer as this could be the cause of the error", MsgBoxStyle.Information, Pc)
        End If
        ' PassA to PassD have to be set by the caller before the form is shown. Load only copies
        ' them into the boxes, and every later report reads the boxes, not the Pass values.
        area.Text = PassA
        message.Text = PassB
        details.Text = PassC
        Additional.Text = PassD


        ' From here any failing statement is skipped, so a Lock.dat that cannot be deleted does
        ' not stop the form from loading.
        On Error Resume Next
        '  Remove any Lock.dat files from unexpected shutdowns
        If System.IO.File.Exists(Global_Path & "Lock.dat") Then
            System.IO.File.Delete(Global_Path & "Lock.dat")
        End If
        If System.IO.File.Exists(Church_Path & "lock.Dat") Then
            System.IO.File.Delete(Church_Path & "lock.Dat")

        End If

    End Sub

    Private Sub btn_continue_Click(sender As Object, e As System.EventArgs) Handles btn_continue.Click
        ' End stops the program at once, without the usual form closing events, so nothing after
        ' this message runs.
        If pass1 = -1 Then
            MsgBox("Because of this error Pastoral Care needs to Shutdown", MsgBoxStyle.Information, Pc)
            End
        End If

        Me.Close()
    End Sub

    Private Sub btn_Shutdown_Click(sender As Object, e As System.EventArgs) Handles btn_Shutdown.Click

        ' The cloud id and both portrait packages are written before the user is asked to confirm,
        ' so they happen even when the answer is No.
        If Class_Room_Cloud_Id_Active = -1 Then
            Dim Write_Cloud_Update_Id As New System.IO.StreamWriter(local_setting_path & "Cloud_Update_Id.Dat")

            Write_Cloud_Update_Id.Write(Class_Room_Cloud_Id_number)
            Write_Cloud_Update_Id.Close()
            Write_Cloud_Update_Id.Dispose()
        End If

        Class_Cloud_Portraits.Package_Up_Class_Portraits()
        Asset_Cloud_Portrait.Package_Up_Asset_Portraits()


        Dim Response As MsgBoxResult = MsgBox("The 'Forced Shutdown' option will close down Pastoral Care." & Carriage_R_D & Carriage_R_D & "Do you wish to Continue with the shutdown?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If Response = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub btn_report_Click(sender As Object, e As System.EventArgs) Handles btn_report.Click
        Try
            ' Get the path of the file

            Dim Save_Report_to As New System.Windows.Forms.SaveFileDialog
            Dim pth As String

            Save_Report_to.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
            Save_Report_to.Filter = "Txt|*.Txt"
            Save_Report_to.Title = "Create an Error Report File at..."
            Save_Report_to.FileName = "Pastoral_Care_Error_Report.Txt"
            If Save_Report_to.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If Save_Report_to.FileName = "" Then
                MsgBox("Unable to Continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            pth = (Save_Report_to.FileName)

            ' Any exception from writing the file, such as a path that cannot be written, goes to
            ' the Catch below and is reported only as a generic message.
            Save_Error_To_File(pth)

            MsgBox("You will find the Pastoral Care error file at:" & Carriage_R_D & Carriage_R_D & pth, MsgBoxStyle.Information, Pc)

        Catch ex As Exception

            MsgBox("An error occurred while creating the error file", MsgBoxStyle.Information, Pc)

        End Try
    End Sub
    Private Sub Save_Error_To_File(ByVal pth As String)
        Dim Date_Message As String
        ' The array has 21 slots (0 to 20) filled by Get_General_Info, but only slots 0 to 17 are
        ' written to the report.
        Dim General_Info(20) As String
        Dim Today As DateTime

        Get_General_Info(General_Info)
        Today = Now
        ' For example, 3:07 in the afternoon gives "03:07 PM" after the long date, since hh is the
        ' 12-hour clock.
        Date_Message = Today.ToLongDateString & " " & Today.ToString("hh:mm tt")

        ' The StreamWriter replaces any file already at pth rather than appending to it.
        Using Error_File As New System.IO.StreamWriter(pth)

        Error_File.WriteLine("Pastoral Care Error Report (General Error)")
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("Created: " & Date_Message)
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("Area Error was created in = " & area.Text)
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("Error Message = " & message.Text)
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("Details of the error... ")
        Error_File.WriteLine("")
        Error_File.WriteLine(details.Text)
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("Additional information = " & Additional.Text)
        Error_File.WriteLine("")
        Error_File.WriteLine("")
        Error_File.WriteLine("General Information.....")
        Error_File.WriteLine("")
        For Count_Here = 0 To 17
            Error_File.WriteLine(General_Info(Count_Here))
        Next
        Error_File.Close()
        Error_File.Dispose()
        End Using

    End Sub
    Private Sub btn_Clipboard_Click(sender As Object, e As System.EventArgs) Handles btn_Clipboard.Click

        Dim Put_on_Clipboard As String
        Dim Date_Message As String
        Dim General_Info(20) As String
        Dim Today As DateTime
        Put_on_Clipboard = ""
        Try
            Get_General_Info(General_Info)
            Today = Now
            Date_Message = Today.ToLongDateString & " " & Today.ToString("hh:mm tt")

            ' Lines are separated by Chr(13) alone, a carriage return with no line feed. The file
            ' version differs here, because WriteLine adds the environment newline.
            Put_on_Clipboard = Put_on_Clipboard & "Pastoral Care Error Report (General Error)" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            ' Unlike the file version, the date line has no "Created: " prefix.
            Put_on_Clipboard = Put_on_Clipboard & Date_Message & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "Area Error was created in = " & area.Text & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "Error Message = " & message.Text & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "Details of the error..... " & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & details.Text & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "Additional information = " & Additional.Text & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "General Information....." & Chr(13)
            Put_on_Clipboard = Put_on_Clipboard & "" & Chr(13)
            For Count_Here = 0 To 17
                Put_on_Clipboard = Put_on_Clipboard & General_Info(Count_Here) & Chr(13)
            Next

            ' The True argument asks Windows to keep the text on the clipboard after the program
            ' exits.
            Clipboard.SetDataObject(Put_on_Clipboard, True)
            MsgBox("All error information has been sent to the Windows clipboard", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            MsgBox("An error occurred while creating the error information on the clipboard", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub details_DoubleClick(sender As Object, e As System.EventArgs) Handles details.DoubleClick
        Full_error()
    End Sub

    Private Sub details_TextChanged(sender As Object, e As System.EventArgs) Handles details.TextChanged

    End Sub

    Private Sub Additional_DoubleClick(sender As Object, e As System.EventArgs) Handles Additional.DoubleClick
        Full_error()

    End Sub

    Private Sub Additional_TextChanged(sender As Object, e As System.EventArgs) Handles Additional.TextChanged

    End Sub
    Private Sub Full_error()
        ' The four boxes are joined with Carriage_R_D in display order: area, message, details,
        ' then additional. Error_Full is shown modally, so this form waits until it closes.
        Error_Full.RichTextBox1.Text = area.Text & Carriage_R_D & message.Text & Carriage_R_D & details.Text & Carriage_R_D & Additional.Text

        Error_Full.ShowDialog()
    End Sub

    Private Sub message_DoubleClick(sender As Object, e As System.EventArgs) Handles message.DoubleClick
        Full_error()
    End Sub

    Private Sub message_TextChanged(sender As Object, e As System.EventArgs) Handles message.TextChanged

    End Sub

    Private Sub area_DoubleClick(sender As Object, e As System.EventArgs) Handles area.DoubleClick
        Full_error()
    End Sub

    Private Sub area_TextChanged(sender As Object, e As System.EventArgs) Handles area.TextChanged

    End Sub

    Private Sub General_Error_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Every error in this handler is skipped, so a failure to read, delete or write a log file
        ' never blocks the Error_Oops dialog at the end.
        On Error Resume Next
        ' compares the last write dates of the last 10 error files, picks one and creates the error file there
        Dim Latest_Error_File As String
        Dim Latest_Number As Integer
        Dim Latest_Date(10) As DateTime

        For next_error_no = 1 To 10

            Latest_Error_File = Error_Log_Path & "Last_Error_" & Trim(Str(next_error_no)) & ".txt"

            ' A missing slot is chosen straight away: the jump leaves Latest_Error_File naming
            ' that free file. For example, with only Last_Error_1 to 3 present, the report goes to
            ' Last_Error_4.txt.
            If System.IO.File.Exists(Latest_Error_File) = False Then GoTo 60
            Latest_Date(next_error_no) = (System.IO.File.GetLastWriteTime(Latest_Error_File))
        Next
        ' This is reached only when all ten files exist. The loop keeps the slot with the earliest
        ' write time, so if file 6 is the oldest, it is the one replaced. Index 0 of Latest_Date
        ' is never used.
        Latest_Number = 1
        For next_error_no = 1 To 10
            If Latest_Date(next_error_no) < Latest_Date(Latest_Number) Then
                Latest_Number = next_error_no
            End If
        Next
        Latest_Error_File = Error_Log_Path & "Last_Error_" & Trim(Str(Latest_Number)) & ".txt"

60:
        ' This check is reached on both paths, and the memory advice is keyed on the exact wording
        ' of the out of memory message.
        If InStr(message.Text, "Insufficient memory to continue the execution of the program") > 0 Then
            MsgBox("This error can happen from creating a large report with images in it." & Carriage_R_D & "To reset the memory used by Pastoral Care exit the program then enter it again" & Carriage_R_D & "If an out of memory continues while running a report use the Alphabetical filters to divide your church into two reports and after running the first report exit the program and re enter it again to run the second report", MsgBoxStyle.Information, Pc)

        End If

        ' The chosen slot is deleted first and then rewritten, which also gives it the newest
        ' write time, so it is the last of the ten to be reused.
        If System.IO.File.Exists(Latest_Error_File) = True Then
            System.IO.File.Delete(Latest_Error_File)
        End If
        Save_Error_To_File(Latest_Error_File)

        Error_Oops.ShowDialog()

    End Sub

    Private Sub Label7_Click(sender As Object, e As System.EventArgs) Handles Label7.Click

    End Sub
End Class
