''' <summary>
''' Shows details of an error raised elsewhere in the program and lets the user continue, force a
''' shutdown, or export those details. The load handler copies PassA through PassD into four display
''' controls. Both export handlers then read back those controls rather than the original values, so
''' the report matches what the user saw. The file and clipboard exports build the same layout:
''' header, timestamp, area, message, details, additional text and leading entries of the array
''' filled by Error_Control.Get_General_Info. Whether Continue ends the whole process depends on
''' pass1 at the moment of the click.
''' </summary>
Public Class General_Error

    Private Sub General_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' TopMost keeps the dialog above the program's other windows so it cannot end up hidden
        ' behind the form that failed.
        Me.TopMost = True

        ' The label gets a suffix, so a PassA of "Login" is displayed, and later reported, as
        ' "Login area".
        area.Text = PassA & " area"
        message.Text = PassB
        details.Text = PassC
        Additional.Text = PassD

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Scale_Mode_Auto_Set runs before the designer builds the controls and
        ' Scale_Mode_Rescale_Set after, so only the second call sees the finished controls; keep
        ' this order when editing.
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click

        ' When pass1 is -1 the error is treated as fatal: after the notice, End stops the whole
        ' process at once, so Close below and any later form events never run.
        If pass1 = -1 Then
            MsgBox("Because of this error Pastoral Care needs to Shutdown", vbOKOnly + vbInformation, Pc)
            End
        End If

        ' Closing ends the dialog. This is the only non-fatal way
        ' out.
        Me.Close()

    End Sub

    Private Sub btn_Shutdown_Click(sender As Object, e As EventArgs) Handles btn_exit.Click

        Dim response As Integer
        ' Only a Yes answer reaches End; any other answer returns with the dialog still open.
        response = MsgBox("The 'Forced Shutdown' option will close down Communicator." & vbCr & vbCr & "Do you wish to Continue with the shutdown?", vbYesNo + vbQuestion, Pc)

        If response = vbYes Then
            End
        End If

    End Sub

    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click

        Try
            Dim pth As String

            ' A bound of 20 gives 21 slots (0 to 20); Get_General_Info is handed the array, but
            ' only slots 0 to 2 reach the report below.
            Dim CdtInfo(20) As String
            Error_Control.Get_General_Info(CdtInfo)

            Dim SaveF As New SaveFileDialog()
            SaveF.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
            SaveF.Filter = "Txt|*.Txt"
            SaveF.Title = "Create an Error Report File at..."
            SaveF.FileName = "Pastoral_Care_Error_Report.Txt"
            ' Cancelling the save dialog leaves without creating or touching any file.
            If SaveF.ShowDialog = DialogResult.Cancel Then Exit Sub

            If SaveF.FileName = "" Then
                MsgBox("Unable to Continue as no filename was selected", vbOKOnly + vbInformation, Pc)
                Exit Sub
            End If

            pth = SaveF.FileName

            Dim createdOn As String
            Dim timeNow As Date = Now
            ' "hh:mm tt" is a 12-hour clock, so 14:05 becomes "02:05 PM", appended after the long
            ' date.
            createdOn = timeNow.ToLongDateString & " " & timeNow.ToString("hh:mm tt")

            ' A StreamWriter given only a path replaces any existing file of that name rather than
            ' appending to it.
            Using objWriter As New System.IO.StreamWriter(pth)

            objWriter.WriteLine("Communicator Error Report (General Error)")
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("Created: " + createdOn)
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("Area Error was created in = " & area.Text)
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
            objWriter.WriteLine("Additional information = " & Additional.Text)
            objWriter.WriteLine("")
            objWriter.WriteLine("")
            objWriter.WriteLine("General Information.....")
            objWriter.WriteLine("")
            For loopA = 0 To 2
                objWriter.WriteLine(CdtInfo(loopA))
            Next

            objWriter.Close()
            objWriter.Dispose()
            End Using

            MsgBox("You will find the Communicator error file at:" & vbCr & vbCr & pth, vbOKOnly + vbInformation, Pc)

        Catch ex As Exception
            ' Any failure, whether from the dialog, Get_General_Info or the write, lands here with
            ' a generic notice; the exception's own text is not shown.
            MsgBox("An error occurred while creating the error file", vbOKOnly + vbInformation, Pc)
        End Try

    End Sub

    Private Sub btn_Clipboard_Click(sender As Object, e As EventArgs) Handles btn_Clipboard.Click

        Dim info As String = ""
        Try
            Dim CdtInfo(20) As String
            Error_Control.Get_General_Info(CdtInfo)

            Dim createdOn As String
            Dim timeNow As Date = Now()
            createdOn = timeNow.ToLongDateString & " " & timeNow.ToString("hh:mm tt")

            ' Lines end with Chr(13), a carriage return with no line feed; unlike the file
            ' version, the timestamp line carries no "Created: " label.
            info = info & "Communicator Error Report (General Error)" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & createdOn & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "Area Error was created in = " & area.Text & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "Error Message = " & message.Text & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "Details of the error..... " & Chr(13)
            info = info & "" & Chr(13)
            info = info & details.Text & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "Additional information = " & Additional.Text & Chr(13)
            info = info & "" & Chr(13)
            info = info & "" & Chr(13)
            info = info & "General Information....." & Chr(13)
            info = info & "" & Chr(13)

            For loopA = 0 To 2
                info = info & CdtInfo(loopA) & Chr(13)
            Next

            ' Passing True asks Windows to keep the text on the clipboard after the program exits.
            Clipboard.SetDataObject(info, True)
            MsgBox("All error information has been sent to the Windows clipboard", vbOKOnly + vbInformation, Pc)

        Catch ex As Exception
            MsgBox("An error occurred while creating the error information on the clipboard", vbOKOnly + vbInformation, Pc)
        End Try

    End Sub

    Private Sub General_Error_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    ''' <summary>
    ''' Writes the same report layout as btn_report_Click to the given path, without a prompt or a
    ''' Try block, so an I/O failure propagates to the caller.
    ''' </summary>
    Private Sub Save_Error_To_File(ByVal pth As String)

        Dim CdtInfo(20) As String
        Error_Control.Get_General_Info(CdtInfo)

        Dim createdOn As String
        Dim timeNow As Date = Now
        createdOn = timeNow.ToLongDateString & " " & timeNow.ToString("hh:mm tt")

        Dim objWriter As New System.IO.StreamWriter(pth)

        objWriter.WriteLine("Communicator Error Report (General Error)")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("Created: " + createdOn)
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("Area Error was created in = " & area.Text)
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
        objWriter.WriteLine("Additional information = " & Additional.Text)
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("General Information.....")
        objWriter.WriteLine("")
        ' This loop writes 17 entries (0 to 16) of the general-information array, compared with
        ' the three written by the report button.
        For loopA = 0 To 16
            objWriter.WriteLine(CdtInfo(loopA))
        Next

        objWriter.Close()
        objWriter.Dispose()

    End Sub

End Class
