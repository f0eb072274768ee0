' When shown, the form sends one fixed test message to the number in PassA, using the gateway
' settings read straight from Global_setup's controls. SendSms reshapes the destination with
' fix_code and escapes each field, then posts them as a form body and returns the raw reply. A
' reply containing "OK:" leads to a balance lookup and a success box. Any other reply, or a
' WebException's message, is shown as the failure text. The form then closes and disposes itself,
' so all the work happens in a single pass of the Shown handler.
Imports System.Net
Imports System.IO
Imports System.Text
Public Class SMS_Contact
    ''' <summary>
    ''' These fields are filled in Shown and then rewritten in place by SendSms, so they hold
    ''' escaped values once a send has run.
    ''' </summary>
    Private SMS_option As String
    Private SMS_First_Digits As String
    Private SMS_local_code As String
    Private SMS_international_area As String
    Private SMS_Message As String
    Private SMS_SenderID As String
    Private SMS_Username As String
    Private SMS_password_w As String
    Private Sms_Schedule_Time As String
    Private Sms_Destination As String
    Private SMS_Cost As String
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        'Add this code at the end of the form constructor
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub SMS_Contact_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SMS_Contact_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        CursorBusy()

        ' SMS_option stays Nothing if no option is checked, and fix_code then changes nothing
        ' because Val gives 0.
        If Global_setup.Option1.Checked = True Then SMS_option = "1"
        If Global_setup.Option2.Checked = True Then SMS_option = "2"
        If Global_setup.Option3.Checked = True Then SMS_option = "3"
        SMS_First_Digits = Trim(Global_setup.First_digits.Text)
        SMS_local_code = Trim(Global_setup.Local_Area.Text)
        SMS_international_area = Trim(Global_setup.Area_code.Text)
        SMS_Username = Trim(Global_setup.sms_name.Text)
        SMS_password_w = Trim(Global_setup.sms_password.Text)
        SMS_SenderID = Trim(Global_setup.Sms_address.Text)
        Sms_Destination = Fix_Mobile_Number(Trim(PassA))
        Dim Cost_m As String = Trim(Global_setup.Cost.Text)
        Dim P_Count As Integer
        ' The cost is rewritten as a fraction: "5" becomes "0.05" and "12" becomes "0.12", while
        ' "2.5" loses its point to "25", and 2 - 1 = 1 gives "0.025".
        If InStr(Cost_m, ".") > 0 Then
            P_Count = 1
            Cost_m = Cost_m.Replace(".", "")
        Else
            P_Count = 0
        End If
        If Len(Cost_m) - P_Count = 1 Then
            SMS_Cost = "0.0" & Cost_m
        Else
            SMS_Cost = "0." & Cost_m
        End If


        ' With an empty schedule time, nothing is added between maxsplit and text in the request
        ' body.
        Sms_Schedule_Time = ""
        Me.SMS_Message = "This is a test SMS message from Pastoral Care"
        Dim Result As String
        ' Only WebException is caught, and its message becomes Result so the failure box shows it.
        Try
            Result = SendSms()
        Catch ex As WebException
            Result = ex.Message
        End Try
        ' Success means "OK:" appears anywhere in the reply, not only at its start.
        If InStr(Result, "OK:") > 0 Then
            Dim Sms_credits As Integer
            Dim cost As Single
            Dim Sms_Balance As String = ""
            SMS_Find_Balance(Sms_credits, Sms_Balance, cost, SMS_Username, SMS_password_w, SMS_international_area, SMS_Cost)

            CursorFree()
            MsgBox("Success: The SMS message was sent" & Carriage_R_D & "Your current balance is " & Sms_Balance & Carriage_R & "Which gives you" & Str(Sms_credits) & " messages", MsgBoxStyle.Information, Pc)
        Else
            CursorFree()
            MsgBox("The SMS message didn't work. Please confirm your username and password setup values. To confirm that you have the correct username and password go to www.smsglobal.com and login with your details." & Carriage_R_D & "The message sent back from the Smsglobal server when attempting to send a test sms message was-" & Carriage_R_D & Result, MsgBoxStyle.Information, Pc)
        End If
        Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled
    End Sub
    '******************* SENDING A SMS *************************
    Private Function SendSms() As String
        ' Merge values for complete  url
        Dim str_1 As String

        ' Only the action travels in the URL; the credentials and message go in the POST body.
        str_1 = Sms_Gateway_Address() & "http-api.php?action=sendsms&"
        '    'NOTE from SMS Global: we fixed UTF8 issue with the encoding on sending,
        '    'for a reliable response we need to add the maxsplit option in our api call
        '    'When using UTF8 please add &maxsplit=5 to your query string i.e &maxsplit=5&text=Hi there
        fix_code(Sms_Destination)
        SMS_Fix_Message(SMS_Message)
        SMS_Fix_Message(SMS_SenderID)
        ' Percent signs in the credentials become %25 before SMS_Fix_Message runs; the sender ID
        ' and the message get no such step.
        SMS_Username = Replace(SMS_Username, "%", "%25")
        SMS_password_w = Replace(SMS_password_w, "%", "%25")
        SMS_Fix_Message(SMS_Username)
        SMS_Fix_Message(SMS_password_w)
        SMS_Fix_Message(Sms_Schedule_Time)
        SMS_Fix_Message(Sms_Destination)
        Dim Data_To_Send As String
        ' Sms_Schedule_Time is appended with no key of its own, so a non-empty value must carry
        ' its own "&name=" part.
        Data_To_Send = "user=" & SMS_Username & "&password=" & SMS_password_w & "&from=" & SMS_SenderID & "&to=" & Sms_Destination & "&maxsplit=5" & Sms_Schedule_Time & "&text=" & SMS_Message
        Dim encoding As UTF8Encoding = New UTF8Encoding

        Dim data() As Byte = encoding.GetBytes(Data_To_Send)
        Dim request As HttpWebRequest
        request = CType(System.Net.WebRequest.Create(str_1), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        ' ContentLength is the UTF-8 byte count, which is longer than the character count for
        ' non-ASCII text.
        request.ContentLength = data.Length

        ' Write out the request body.
        Dim output As IO.Stream = request.GetRequestStream()
        output.Write(data, 0, data.Length)
        output.Close()

        ' Get the response.
        Dim response As WebResponse
        ' An HTTP error status raises a WebException here, which the Shown handler turns into the
        ' failure text.
        response = request.GetResponse()
        ' The whole reply is read until the stream ends, whatever length the reply declares.
        Dim reader As New StreamReader(response.GetResponseStream(), encoding)
        Dim reply As String = reader.ReadToEnd()
        reader.Close()
        response.Close()
        Return reply
    End Function


    ''' <summary>
    ''' The destination is rewritten in place according to the option chosen in Shown. For example,
    ''' with option 1 and an area setting of "99", "0412345678" becomes "99412345678".
    ''' </summary>
    Sub fix_code(ByRef destination As String)
        Dim Area_code As String = Trim(SMS_international_area)
        If Val(SMS_option) = 1 Then
            If Left1(destination, 2) = "04" Then
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
                Exit Sub
            End If
            ' Under option 1, a number that already starts with "6" is left alone, as is any other
            ' number starting with "0" that is not "04".
            If Left1(destination, 1) = "6" Then
                Exit Sub
            End If
            ' Under option 1, any number not starting with "0" gets the local code prefixed.
            If Left1(destination, 1) <> "0" Then
                destination = SMS_local_code & destination
                Exit Sub
            End If
        End If
        If Val(SMS_option) = 2 Then
            If Left1(destination, 2) = "02" Then
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
            End If
        End If
        If Val(SMS_option) = 3 Then
            ' Only two characters are compared here, so a First_digits setting of any other length
            ' never matches.
            If Left1(destination, 2) = SMS_First_Digits Then
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
            End If
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
