' Records failures in two ways. Save_SQL_Error writes a failed SQL statement and the area it came
' from into a ring of ten text files under Startup_Shutdown.Error_Log_Path. err passes an
' exception's area, message, trace, extra text and close flag to the General_Error dialog through
' the shared PassA to PassD and pass1 values, and falls back to a message box if the dialog cannot
' be shown. Get_General_Info supplies the application lines used in error reports.
Imports System.IO

Module Error_Control
    Public Sub Save_SQL_Error(ByVal Sql1 As String, ByVal where_from As String)
        ' Any failure, such as an unwritable log folder, is skipped so that logging never
        ' interrupts the caller.
        On Error Resume Next
        Dim p As Integer
        Dim sec As Integer
        Dim path As String
        Dim Tmin(10) As Date
        Dim cr As String
        Dim w As StreamWriter
        'get oldest file path and last file name
        For p = 1 To 10
            path = Startup_Shutdown.Error_Log_Path & "Last_SQL_Error_" & Trim(Str(p)) & ".txt"
            If File.Exists(path) = True Then
                Tmin(p) = File.GetLastWriteTime(path)
            Else
                GoTo 60
            End If
        Next p
        ' This point is reached only when all ten files exist, and it picks the slot with the
        ' earliest last-write time so the oldest log is overwritten. Tmin(0) is never used.
        sec = 1
        For p = 1 To 10
            If Tmin(p) < Tmin(sec) = True Then
                sec = p
            End If
        Next p
        path = Startup_Shutdown.Error_Log_Path & "Last_SQL_Error_" & Trim(Str(sec)) & ".txt"
60:     'write file
        If File.Exists(path) = True Then
            File.Delete(path)
        End If
        'write main file
        Dim n As DateTime = Now
        cr = n.ToLongDateString & " " & n.ToString("hh:mm tt")
        w = New System.IO.StreamWriter(path)
        w.WriteLine("")
        w.WriteLine("Created: " & cr)
        w.WriteLine("")
        w.WriteLine("Area Failed in: " & where_from)
        w.WriteLine("")
        w.WriteLine(Sql1)
        w.WriteLine("")
        w.WriteLine("")
        w.Close()
        w.Dispose()
    End Sub

    Public Sub err(ByVal Area_from As String, ByVal Error_message As Exception, Optional ByVal Additional_message As String = "", Optional ByVal close_program As Integer = 0)
        ' General_Error reads these shared values, so they must be set before ShowDialog is
        ' called.
        PassA = Area_from
        PassB = Error_message.Message
        PassC = Error_message.StackTrace
        PassD = Additional_message
        pass1 = close_program
        Dim Message As String = ""
        Dim PassB_text As String = ""
        Dim PassC_text As String = ""
        Dim PassD_text As String = ""
        Try
            General_Error.ShowDialog()
        Catch ex As Exception
            'if form cant open display raw error
            If Len(PassA) > 0 Then
                Message = "The error occurred in the " & PassA & " Area" & vbCr & vbCr
            End If
            If Len(PassB) > 0 Then
                PassB_text = "The error message is: " & vbCr & vbCr & PassB & vbCr & vbCr
            End If
            If Len(PassC) > 0 Then
                PassC_text = "The error trace message is: " & vbCr & vbCr & PassC & vbCr & vbCr
            End If
            If Len(PassD) > 0 Then
                PassD_text = "Addition Message: " & vbCr & vbCr & PassD & vbCr & vbCr
            End If
            MsgBox(Message & PassB_text & PassC_text & PassD_text, vbInformation, Pc)
            ' A value of -1 ends the process here only when the dialog could not be shown.
            If close_program = -1 Then
                End
            End If
        End Try
    End Sub

    Public Sub Get_General_Info(ByRef info() As String)
        ' Callers must pass an array of at least three elements. Any error, such as a shorter
        ' array, is ignored.
        On Error Resume Next
        info(0) = "Application Product Name = " & Application.ProductName
        info(1) = "Application Version = " & Application.ProductVersion
        info(2) = "Application Path = " & Application.ExecutablePath
    End Sub

End Module
