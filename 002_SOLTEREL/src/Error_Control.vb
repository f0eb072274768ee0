' Records and reports program errors, and gathers a setup summary for support. Save_SQL_Error
' keeps a rotating set of up to ten SQL error logs, using the first free slot or else replacing
' the one with the oldest write time. err copies the error details into the shared PassA to PassD
' and pass1 fields, then passes control to Cloud_Error_Control, the Wi-Fi check or the
' General_Error dialog, and falls back to a message box if those dialogs throw. Get_General_Info
' fills a caller's array at indexes 0 to 17 and calls load_registration for the registration
' lines.
Imports System.IO

Module Error_Control
    '###########################################################################################################################################################################
    Sub Save_SQL_Error(ByVal Sql1 As String, ByVal where_from As String)
        ' Any failure while choosing, deleting or writing the log is skipped silently, so a broken
        ' log never interrupts the caller. For example, if slots 1 to 4 exist and slot 5 does not,
        ' the entry goes to Last_SQL_Error_5.txt.
        On Error Resume Next
        Dim path, date1, texta As String
        ' Index 0 is unused; slots are 1 to 10.
        Dim sorting(10) As Date
        For loopa As Integer = 1 To 10
            ' Str puts a leading space before positive numbers, which Trim removes, giving
            ' Last_SQL_Error_1.txt.
            path = Error_Log_Path & "Last_SQL_Error_" & Trim(Str(loopa)) & ".txt"
            If IO.File.Exists(path) = True Then
                sorting(loopa) = File.GetLastWriteTime(path)
            Else
                ' path already names the free slot here.
                GoTo cont1
            End If
        Next

        ' This is reached only when all ten files exist, so every slot holds a real write time. If
        ' slot 3 has the earliest time, lowest ends as 3 and Last_SQL_Error_3.txt is replaced.
        Dim lowest As Integer
        lowest = 1
        For loopa As Integer = 1 To 10
            ' On a tie the lower slot number is kept.
            If sorting(loopa) < sorting(lowest) Then lowest = loopa
        Next
        path = Error_Log_Path & "Last_SQL_Error_" & Trim(Str(lowest)) & ".txt"
cont1:
        ' When the jump to cont1 came from a free slot, the file does not exist and nothing is
        ' deleted.
        If IO.File.Exists(path) = True Then
            IO.File.Delete(path)
        End If
        Dim t As DateTime = Now
        ' A 12-hour time such as 02:05 PM.
        date1 = t.ToLongDateString & " " & t.ToString("hh:mm tt")
        ' Each entry is laid out as a blank line, the creation time, the failing area, then the
        ' SQL text.
        Dim sw = New StreamWriter(path)

        sw.WriteLine("")
        sw.WriteLine("Created: " & date1)
        sw.WriteLine("")
        sw.WriteLine("Area Failed in: " & where_from)
        sw.WriteLine("")
        sw.WriteLine(Sql1)
        sw.WriteLine("")
        sw.WriteLine("")
        sw.Close()
        sw.Dispose()
    End Sub
    '###################################################################################################################
    Public Sub err(ByVal Area_from As String, ByVal Error_message As Exception, Optional ByVal Additional_message As String = "", Optional ByVal close_program As Int32 = 0)
        Call CursorFree()

        ' The details are stored in shared fields before anything else runs, so code reached
        ' through Cloud_Error_Control and the dialogs can read them, and the Catch branch below
        ' reads them too.
        PassA = Area_from
        PassB = Error_message.Message
        PassC = Error_message.StackTrace
        PassD = Additional_message
        pass1 = close_program

        ' When Cloud_Error_Control returns True, err ends without showing any dialog of its own.
        If Cloud_Error_Control() = True Then
            Exit Sub
        End If

        Dim texta, textb, textc, textd As String
        texta = ""
        textb = ""
        textc = ""
        textd = ""
        Try
            If Wifi_Active = True Then
                ' When Wi_Fi_Error_Catch returns True it has already shown its own dialog, so
                ' General_Error is skipped.
                If Wi_Fi_Error_Catch() = True Then
                    Exit Sub
                End If
            End If
            ' On this path close_program is not acted on here and reaches other code only through
            ' pass1.
            General_Error.ShowDialog()

            ' Errors from the "Error Upload" area also open Backup.
            If PassA = "Error Upload" Then
                Backup.ShowDialog()
            End If

        Catch ex As Exception

            ' Fallback when the dialogs fail. Only the non-empty parts go into the message box.
            If Len(PassA) > 0 Then
                texta = "The error occurred in the " & PassA & " Area" & vbCr & vbCr
            End If
            If Len(PassB) > 0 Then
                textb = "The error message is: " & vbCr & vbCr & PassB & vbCr & vbCr

            End If
            If Len(PassC) > 0 Then
                textc = "The error trace message is: " & vbCr & vbCr & PassC & vbCr & vbCr

            End If
            If Len(PassD) > 0 Then
                textd = "Addition Message: " & vbCr & vbCr & PassD & vbCr & vbCr
            End If
            ' Pc is used as the message box title.
            MsgBox(texta & textb & textc & textd, vbInformation, Pc)

            ' An Int32 compared with True means -1, so only close_program = -1 ends the program
            ' here.
            If close_program = True Then
                End
            End If
        End Try
    End Sub
    '###################################################################################################################
    Function Wi_Fi_Error_Catch()
        ' True only in network mode when the family database is missing from Church_Path, after
        ' Wi_Fi_Error has been shown.
        If Network = False Then
            Return False
        End If

        ' The names are joined directly, so Church_Path must already end with a path separator for
        ' the check to find the file.
        If System.IO.File.Exists(Church_Path & Family_DB) = False Then
            Wi_Fi_Error.ShowDialog()
            Return True
        End If

        Return False

    End Function
    '###################################################################################################################
    Sub load_registration(ByRef serial As String, ByRef church_name As String, ByRef Reg_Key As String, ByRef permanent_key As String)
        ' Developer_Edition nonzero lets errors through instead of ignoring them.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If

        ' local_setting_path is joined directly, so it must end with a path separator.
        Dim path As String = local_setting_path & "Church_Serial.dat"
        ' The file lines are read in order: church name, serial, temporary key, permanent key. A
        ' missing file leaves the arguments unchanged.
        If IO.File.Exists(path) = True Then

            Dim sr As New IO.StreamReader(path)
            ' If the file has fewer than four lines, ReadLine returns Nothing and Trim turns it
            ' into an empty string, so that argument holds only its label.
            church_name = "Church Name = " & Trim(sr.ReadLine)
            serial = "Serial Number = " & Trim(sr.ReadLine)
            Reg_Key = "Temporary Key = " & Trim(sr.ReadLine)
            permanent_key = "Permanent Key = " & Trim(sr.ReadLine)
            sr.Close()
            sr.Dispose()
        End If
    End Sub
    '###################################################################################################################

    Sub Get_General_Info(ByRef info() As String)

        ' info must have at least 18 elements. When Developer_Edition is 0, a write past the end
        ' is skipped and the remaining lines still run. Otherwise it raises an error.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If

        info(0) = "Application Product Name = " & Application.ProductName

        info(1) = "Application Version = " & Application.ProductVersion
        info(2) = "Application Path = " & Application.ExecutablePath
        info(3) = "Local Data Path = " & Local_Path
        info(4) = "Church Path = " & Church_Path

        info(5) = "Church DB Name = " & Church_DB_Name

        ' Str adds a leading space before non-negative values.
        info(6) = "Current Church Loaded = " & Str(current_loaded_church)

        If Network = True Then
            info(7) = "Networking Mode = True; Networking path= " & network_path
            If Wifi_Active = True Then
                info(8) = "Wi-Fi Active = True"
            Else
                info(8) = "Wi-Fi Active = False"
            End If
            If Shadow_Db = True Then
                info(9) = "Shadow DB = True"
            Else
                info(9) = "Shadow DB = False"
            End If
        Else
            info(7) = "Networking Mode = False"
            info(8) = "Wi-Fi Active = False"
            info(9) = "Shadow DB = False"
        End If

        If USB_Delpoyment_Active = True Then
            info(10) = "USB_Deployment = True"
        Else
            info(10) = "USB_Deployment = False"
        End If

        ' Any other Edition_Mode leaves info(11) unchanged.
        If Edition_Mode = 1 Then
            info(11) = "Edition Mode = Full Purchased Edition"
        End If
        If Edition_Mode = 2 Then
            info(11) = "Edition Mode = Internet Evaluation Edition"
        End If
        If Edition_Mode = 3 Then
            info(11) = "Edition Mode = Full Edition Downloaded from Net after Purchase"
        End If

        Dim serial, Church_Name, Reg_key, Permanent_key As String
        ' The locals start empty so that indexes 12 to 15 get empty strings when Church_Serial.dat
        ' is missing, because load_registration then leaves its arguments unchanged.
        serial = ""
        Church_Name = ""
        Reg_key = ""
        Permanent_key = ""
        load_registration(serial, Church_Name, Reg_key, Permanent_key)
        info(12) = serial
        info(13) = Church_Name
        info(14) = Reg_key
        info(15) = Permanent_key

        ' OSVersion.ToString gives the platform name followed by the version numbers.
        info(16) = "Windows Environment = " & System.Environment.OSVersion.ToString

        ' Only the value 1 reports the Australian format. Every other value is reported as USA.
        If Roster_Date_Ausy_USA = 1 Then
            info(17) = "Date Format = Australian"
        Else
            info(17) = "Date Format = USA"
        End If

    End Sub
    '###################################################################################################################
End Module
