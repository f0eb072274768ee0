Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' The SMS gateway calls the SMS windows share: send one message, read the credit balance, and the
''' number and text encoding they need. The gateway address comes from Sms_Gateway.dat beside the
''' program when that file exists, so a run can point it at a server on this machine.
''' </summary>
Module Sms_Common

    Public Function Sms_Gateway_Address() As String
        Dim setting As String = root_path & "Sms_Gateway.dat"
        If File.Exists(setting) Then
            Dim first As String = Trim(File.ReadAllLines(setting)(0))
            If Len(first) > 0 Then Return first.TrimEnd("/"c) & "/"
        End If
        Return "https://api.smsglobal.com/"
    End Function

    ''' <summary>
    ''' Keeps only the digits, so "0412 345-678" gives "0412345678".
    ''' </summary>
    Public Function Fix_Mobile_Number(ByVal nm As String) As String
        Dim out_string As String = ""
        nm = Trim(nm)
        For xx As Integer = 1 To Len(nm)
            Dim v2 As String = Mid(nm, xx, 1)
            If Asc(v2) > 47 And Asc(v2) < 58 Then out_string = out_string & v2
        Next
        Return out_string
    End Function

    ''' <summary>Posts one message (schedule empty: now) and returns the gateway's reply, "OK: ..." when it was taken.</summary>
    Public Function Send_Sms_Text(user As String, password As String, from As String, number As String, schedule As String, message As String) As String
        user = Replace(user, "%", "%25")
        password = Replace(password, "%", "%25")
        SMS_Fix_Message(user)
        SMS_Fix_Message(password)
        SMS_Fix_Message(from)
        SMS_Fix_Message(message)
        Dim Parameters As String = "user=" & user & "&password=" & password & "&from=" & from & "&to=" & number & "&maxsplit=5"
        If Len(schedule) > 0 Then Parameters = Parameters & "&scheduledatetime=" & schedule
        Return Sms_Post("http-api.php?action=sendsms&", Parameters & "&text=" & message)
    End Function

    ''' <summary>
    ''' Posts a form to the gateway and returns its reply as text.
    ''' </summary>
    Public Function Sms_Post(ByVal page As String, ByVal Parameters As String) As String
        Dim Data As Byte() = New UTF8Encoding().GetBytes(Parameters)
        Dim Request As HttpWebRequest = CType(WebRequest.Create(Sms_Gateway_Address() & page), HttpWebRequest)
        Request.Method = "POST"
        Request.ContentType = "application/x-www-form-urlencoded"
        Request.ContentLength = Data.Length
        Using ReqStream As Stream = Request.GetRequestStream
            ReqStream.Write(Data, 0, Data.Length)
        End Using
        Using Response As WebResponse = Request.GetResponse, reader As New StreamReader(Response.GetResponseStream, Encoding.UTF8)
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Reads the account credit. Sms_Available is the number of messages it pays for, or -1 when
    ''' the gateway can't be reached or answers with an error; Sms_Balance is the credit as currency
    ''' text and Sms_Pre_Cost its value.
    ''' </summary>
    Public Sub SMS_Find_Balance(ByRef Sms_Available As Integer, ByRef Sms_Balance As String, ByRef Sms_Pre_Cost As Single, ByVal SMS_Username As String, ByVal SMS_password_w As String, ByVal SMS_international_area As String, ByVal Sms_Cost As String)
        Dim Live_Array As Single
        Try
            SMS_Username = Replace(SMS_Username, "%", "%25")
            SMS_password_w = Replace(SMS_password_w, "%", "%25")
            Call SMS_Fix_Message(SMS_Username)
            Call SMS_Fix_Message(SMS_password_w)
            Dim responseText As String = Sms_Post("credit-api.php?", "user=" & SMS_Username & "&password=" & SMS_password_w & "&country=" & Sms_Country_Solution(SMS_international_area))
            If InStr(UCase(responseText), "ERROR") Then
                Sms_Available = -1
                Exit Sub
            End If
            ' The reply reads "CREDITS:12.50;COUNTRY:AU;SMS:250;": the credit stands from
            ' position 9 up to the first ";".
            Try
                Dim x As Integer = InStr(responseText, ";")
                Live_Array = CSng(Val(Mid(responseText, 9, (x - 9))))
                Sms_Available = CInt(Live_Array / Val(Sms_Cost))
            Catch ex As Exception
                Sms_Available = -1
                Live_Array = 0
            End Try
            Sms_Balance = FormatCurrency(Str(Live_Array), , , TriState.True, TriState.True)
            Sms_Pre_Cost = CSng(Math.Round(Live_Array, 2, MidpointRounding.AwayFromZero))
        Catch ex As Exception
            Sms_Available = -1
        End Try
    End Sub

    ''' <summary>
    ''' Any code other than 64, 44 or 1 gives "AU".
    ''' </summary>
    Public Function Sms_Country_Solution(ByVal SMS_international_area As String) As String
        Select Case Trim(SMS_international_area)
            Case "64" : Return "NZ"
            Case "44" : Return "GB"
            Case "1" : Return "US"
            Case Else : Return "AU"
        End Select
    End Function

    ''' <summary>
    ''' Encodes the characters that would break a form field, so "Hi & bye" gives "Hi%20%26%20bye".
    ''' </summary>
    Public Sub SMS_Fix_Message(ByRef fix_message As String)
        If fix_message Is Nothing Then Exit Sub
        For Each c As String In New String() {" ", "&", "!", "#", "$", "(", ")", "+", "{", "}", "[", "]", "\", "|", ";", ":", ",", """", "'", "?", "/", "=", "^", "`", "~"}
            fix_message = Replace(fix_message, c, "%" & Hex(Asc(c)).PadLeft(2, "0"c))
        Next
    End Sub

    ''' <summary>
    ''' With Schedule ticked, gives the send time for the gateway (yyyy-MM-dd HH:mm:ss at UTC+10,
    ''' an hour more while daylight saving is on here, plus the stored offset), the same for display,
    ''' and the picked time and date. Unticked, all four stay empty.
    ''' </summary>
    Public Sub test_schedule_time(ByVal Sms_Daylight_Saving As Integer, ByVal Schedule As CheckBox, ByVal Schedule_Pick_Date As DateTimePicker, ByVal Schedule_Pick_Time As DateTimePicker, ByRef Schedule_Send As String, ByRef Schedule_Display As String, ByRef Schedule_Time_picker As String, ByRef Schedule_Date_picker As String)
        Schedule_Send = ""
        Schedule_Display = ""
        Schedule_Time_picker = ""
        Schedule_Date_picker = ""
        If Schedule.Checked = False Then Exit Sub
        Dim Schedule_time As Date = Schedule_Pick_Date.Value.Date.Add(Schedule_Pick_Time.Value.TimeOfDay)
        Dim Time_check As Integer = If(TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now), 1, 0)
        Dim Local_Schedule As Date = Schedule_time.ToUniversalTime.AddHours(10 + Time_check + Sms_Daylight_Saving)
        Schedule_Send = Local_Schedule.ToString("yyyy-MM-dd HH:mm:ss")
        Call SMS_Fix_Message(Schedule_Send)
        Schedule_Display = Convert_Short_Date_Time(Local_Schedule)
        Schedule_Time_picker = Schedule_Pick_Time.Value()
        Schedule_Date_picker = Schedule_Pick_Date.Value()
    End Sub

End Module
