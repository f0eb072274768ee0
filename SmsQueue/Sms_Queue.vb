Imports System.IO

''' <summary>
''' The SMS queue program (SOLTEREL_Sms_Queue.exe), which the main program starts from its own folder once it has
''' written Sms_Setup.dat (Activate_Sms_Queue) and the queued messages (Sms_Create, one *.Qsm each) in
''' Local_settings\Sms_Queue. Each message of Sms_To_Send goes to the gateway that Sms_Gateway.dat names, as RalvoZo's
''' Sms_Send posts it; one the gateway takes is removed, one it refuses is moved to Sms_Error_Send with its failure log
''' (its number, .txt) in Sms_Log\Sms_Failed, as the Email Queue does with an email. Queue_Active.Dat stands while it
''' runs and Sending_Sms.Dat while it sends (the main program waits on both); Queue_Sent.Dat tells it some were sent.
''' </summary>
Module Sms_Queue
    Public Sms_To_Send_Path, Sms_Error_Send_Path, Sms_Failed_Log_Path, Sms_Data_Path As String
    Public Sms_Name, Sms_Password As String
    ' Values that the linked helper modules read (Common_Dates, Conversion's Common), which this program leaves unset.
    Public Forced_Date_Format As String, Roster_Date_Ausy_USA, extra_resources As Integer, Random_Object As New Random

    Public Sub Main()
        Try
            Set_Startup_Values()
            set_path1()
            Sms_Data_Path = local_setting_path & "Sms_Queue\"
            Sms_To_Send_Path = Sms_Data_Path & "Sms_To_Send\"
            Sms_Error_Send_Path = Sms_Data_Path & "Sms_Error_Send\"
            Sms_Failed_Log_Path = Sms_Data_Path & "Sms_Log\Sms_Failed\"
            If Not File.Exists(Sms_Data_Path & "Sms_Setup.dat") Then
                MsgBox("The Pastoral Care SMS Queue Program is launched from within Pastoral Care", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Line 2 and 3 are the account's name and password; the file is removed once read, as the Email Queue does.
            Dim setup() As String = File.ReadAllLines(Sms_Data_Path & "Sms_Setup.dat")
            File.Delete(Sms_Data_Path & "Sms_Setup.dat")
            Sms_Name = setup(1)
            Sms_Password = setup(2)
            File.WriteAllText(Sms_Data_Path & "Queue_Active.Dat", "Queue Active")
            File.WriteAllText(Sms_Data_Path & "Sending_Sms.Dat", "Sms in process")
            Dim sent As Integer = 0
            For Each queued As String In Directory.GetFiles(Sms_To_Send_Path, "*.Qsm").OrderBy(Function(f) f)
                If Send_Queued(queued) Then sent = sent + 1
            Next
            If sent > 0 Then File.WriteAllText(Sms_Data_Path & "Queue_Sent.Dat", sent.ToString)
            File.Delete(Sms_Data_Path & "Sending_Sms.Dat")
            File.Delete(Sms_Data_Path & "Queue_Active.Dat")
        Catch ex As Exception
            err("SMS Queue Program", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one queued message, whose lines are (Sms_Create): return id, given name, surname, schedule shown, text (line
    ''' breaks already encoded), mobile, schedule to send (already encoded), picked time, picked date. Returns whether the
    ''' gateway took it; else the file is in the error folder and the gateway's reply in a failure log.
    ''' </summary>
    Private Function Send_Queued(queued As String) As Boolean
        Dim lines() As String = File.ReadAllLines(queued)
        Dim number As String = Fix_Mobile_Number(lines(5))
        Dim reply As String
        Try
            reply = Send_Sms_Text(Sms_Name, Sms_Password, lines(0), number, lines(6), lines(4))
        Catch ex As Exception
            reply = ex.Message
        End Try
        If InStr(reply, "OK:") > 0 Then
            File.Delete(queued)
            Return True
        End If
        File.Move(queued, Sms_Error_Send_Path & IO.Path.GetFileName(queued))
        Dim log As New StreamWriter(Sms_Failed_Log_Path & IO.Path.GetFileNameWithoutExtension(queued) & ".txt")
        log.WriteLine(Now.ToLongDateString & " " & Now.ToString("hh:mm tt"))
        log.WriteLine("Area the Log was taken from = SMS Queue Program")
        log.WriteLine("")
        log.WriteLine("SMS " & IO.Path.GetFileName(queued) & " to " & Trim(lines(1) & " " & lines(2)) & " (" & lines(5) & ") was unable to be sent.")
        log.WriteLine("The gateway replied: " & reply)
        log.Close()
        Return False
    End Function

End Module
