' Shows a general error in a topmost window and lets the user continue, force the program to end,
' save a text report or copy it to the clipboard. The Load handler fills four labels from the
' shared PassA to PassD values, and every report path reads those labels back, so they must be
' filled before any report is built. Each report appends lines from
' Error_Control.Get_General_Info: the saved and clipboard copies take entries 0 to 2, while the
' automatic log takes 0 to 16. When the window is first shown, it writes the report into one of
' ten rotating Last_Error files under Error_Log_Path.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class General_Error
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls exist and Scale_Mode_Rescale_Set
        ' runs after them, so InitializeComponent must stay between the two calls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub General_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        area.Text = PassA & " area"
        message.Text = PassB
        details.Text = PassC
        Additional.Text = PassD
        Me.TopMost = True
    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        ' When pass1 is -1, the program cannot carry on, so End terminates the whole process
        ' instead of only closing this form.
        If pass1 = -1 Then
            MsgBox("Because of this error Pastoral Care needs to Shutdown", MsgBoxStyle.Information, Pc)
            End
        End If
        Close()
    End Sub

    Private Sub btn_Shutdown_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        ' Adding Question and YesNo gives a two-button prompt; only a Yes reply ends the process,
        ' and No leaves the form open.
        If MsgBox("The 'Forced Shutdown' option will close down Cloud HostPersonal SMS." & vbCr & vbCr & "Do you wish to Continue with the shutdown?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click
        ' Any failure while choosing the file or writing it lands in the Catch, which shows one
        ' generic message.
        Try
            Dim Out_File_Name As String
            Dim Time_Created As String
            Dim General_Info(20) As String
            Call Error_Control.Get_General_Info(General_Info)
            Dim Saving1 As New SaveFileDialog
            Saving1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\"
            Saving1.Filter = "Txt|*.Txt"
            Saving1.Title = "Create an Error Report File at..."
            Saving1.FileName = "Pastoral_Care_Error_Report.Txt"
            ' A cancelled dialog returns silently, while an OK with an empty filename is reported
            ' to the user below.
            If Saving1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If Saving1.FileName = "" Then
                MsgBox("Unable to Continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Out_File_Name = Saving1.FileName
            Dim Time_Now As Date = Now
            ' The format is a 12-hour clock with AM/PM after the culture's long date, so 15:07
            ' becomes 03:07 PM.
            Time_Created = Time_Now.ToLongDateString & " " & Time_Now.ToString("hh:mm tt")
            ' Using disposes the writer even when a WriteLine throws.
            Using sw As New StreamWriter(Out_File_Name)
            sw.WriteLine("Cloud Host Error Report (General Error)")
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("Created: " & Time_Created)
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("Area Error was created in = " & area.Text)
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("Error Message = " & message.Text)
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("Details of the error... ")
            sw.WriteLine("")
            sw.WriteLine(details.Text)
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("Additional information = " & Additional.Text)
            sw.WriteLine("")
            sw.WriteLine("")
            sw.WriteLine("General Information.....")
            sw.WriteLine("")
            ' Only the first three General_Info entries go into this user-chosen report, while
            ' Save_Error_To_File writes seventeen.
            For z = 0 To 2
                sw.WriteLine(General_Info(z))
            Next
            sw.Close() : sw.Dispose()
            End Using
            MsgBox("You will find the Cloud Host error file at:" & vbCr & vbCr & Out_File_Name, MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            MsgBox("An error occurred while creating the error file", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub btn_Clipboard_Click(sender As Object, e As EventArgs) Handles btn_Clipboard.Click
        Dim We_Write As String = ""
        Try
            Dim Time_Created As String
            Dim General_Info(20) As String
            Call Error_Control.Get_General_Info(General_Info)
            Dim Time_Now As Date = Now
            Time_Created = Time_Now.ToLongDateString & " " & Time_Now.ToString("hh:mm tt")
            ' Lines here end with vbCr alone and the time has no Created label, so this text
            ' differs slightly from the file reports.
            We_Write += "Cloud Host Error Report (General Error)" & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += Time_Created & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += "Area Error was created in = " & area.Text & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += "Error Message = " & message.Text & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += "Details of the error..... " & vbCr
            We_Write += "" & vbCr
            We_Write += details.Text & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += "Additional information = " & Additional.Text & vbCr
            We_Write += "" & vbCr
            We_Write += "" & vbCr
            We_Write += "General Information....." & vbCr
            We_Write += "" & vbCr
            For z = 0 To 2
                We_Write += General_Info(z) & vbCr
            Next
            ' Passing True asks Windows to keep the text on the clipboard after this program
            ' exits.
            Clipboard.SetDataObject(We_Write, True)
            MsgBox("All error information has been sent to the Windows clipboard", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            MsgBox("An error occurred while creating the error information on the clipboard", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub General_Error_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Any failing statement below is skipped, including an error raised inside
        ' Save_Error_To_File, so showing the form does not stop on a log problem.
        On Error Resume Next
        Dim Error_plce As String
        ' Index 0 is never filled or compared; slots run from 1 to 10.
        Dim Error_array(10) As Date
        ' On the first missing file, execution jumps to Through with Error_plce already naming
        ' that free slot, so if slots 1 to 3 exist the log goes to Last_Error_4.txt.
        For z = 1 To 10
            Error_plce = Error_Log_Path & "Last_Error_" & Trim(Str(z)) & ".txt"
            If File.Exists(Error_plce) = False Then GoTo Through
            Error_array(z) = File.GetLastWriteTime(Error_plce)
        Next
        Dim L_Pos As Int32 = 1
        ' With all ten files present, this picks the oldest write time, and the strict comparison
        ' keeps the lower slot on ties, so the least recent log is replaced and at most ten are
        ' kept.
        For z = 1 To 10
            If Error_array(z) < Error_array(L_Pos) Then L_Pos = z
        Next
        Error_plce = Error_Log_Path & "Last_Error_" & Trim(Str(L_Pos)) & ".txt"
Through:

        ' InStr returns a 1-based position or 0, so any match of the out-of-memory text adds a
        ' hint before the log is written.
        If InStr(message.Text, "Insufficient memory to continue the execution of the program") > 0 Then
            MsgBox("This error can happen from creating a large report with images in it." & Carriage_R_D & "To reset the memory used by Pastoral Care exit the program then enter it again" & Carriage_R_D &
                       "If an out of memory continues while running a report use the Alphabetical filters to divide your church into two reports and after running the first report exit the program and re enter it again to run the second report", MsgBoxStyle.Information, Pc)
        End If
        ' The chosen slot is removed and then recreated with the current error.
        If File.Exists(Error_plce) = True Then File.Delete(Error_plce)
        Save_Error_To_File(Error_plce)
    End Sub


#Region "Save Error to File"
    ''' <summary>
    ''' Writes the same layout as the report button to pth, creating or replacing the file; it has
    ''' no handler of its own, so failures pass to the caller.
    ''' </summary>
    Private Sub Save_Error_To_File(pth As String)
        Dim Time_Created As String
        Dim General_Info(20) As String
        Call Error_Control.Get_General_Info(General_Info)

        Dim Time_Now As Date = Now
        Time_Created = Time_Now.ToLongDateString & " " & Time_Now.ToString("hh:mm tt")
        Dim sw As New StreamWriter(pth)
        sw.WriteLine("Cloud Host Error Report (General Error)")
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Created: " & Time_Created)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Area Error was created in = " & area.Text)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Error Message = " & message.Text)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Details of the error... ")
        sw.WriteLine("")
        sw.WriteLine(details.Text)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("Additional information = " & Additional.Text)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.WriteLine("General Information.....")
        sw.WriteLine("")
        ' Entries 0 to 16 are written, and any entry left unset becomes a blank line.
        For z = 0 To 16
            sw.WriteLine(General_Info(z))
        Next
        sw.Close() : sw.Dispose()
    End Sub
#End Region

End Class
