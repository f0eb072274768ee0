''' <summary>
''' Sends one test SMS when the dialog is shown and reports whether it worked. The Shown handler
''' copies the gateway settings from the Setup form and the destination from Startup_Shutdown.PassA
''' into the form's fields, then builds a cost string. SendSms then rewrites those fields in place
''' and posts them as a form-encoded request. fix_code reads SMS_option and the area-code fields, so
''' those must be set before SendSms runs. The form closes after showing either outcome and disposes
''' itself once closing is done.
''' </summary>
Public Class SMS_Contact
    Dim SMS_option As String 'This is a number 1, 2 or 3
    Dim SMS_First_Digits As String 'the application option 3 will as for a check of the first 2 digits of a number
    Dim SMS_local_code As String 'This is the local area code
    Dim SMS_international_area As String 'This is the general country area code
    Dim SMS_Message As String
    Dim SMS_SenderID As String 'this is the phone number for reply of the message
    Dim SMS_Username As String 'This is the account operator of SMS    
    Dim SMS_password_w As String 'This is needed for access to the SMS server
    Dim Sms_Schedule_Time As String
    Dim Sms_Destination As String
    Dim SMS_Cost As String

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub SMS_Contact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub SMS_Contact_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim V As String = ""
        Dim I As Integer
        Dim J As Single
        Dim K As Integer
        Dim BB As Integer

        ' DoEvents handles pending window messages so the form can draw before the blocking send
        ' below ties up the UI thread.
        Application.DoEvents()
        Call CursorBusy()

        ' If no option is checked, SMS_option stays Nothing and Val gives 0, so fix_code leaves
        ' the destination unchanged.
        If Setup.Option1.Checked Then SMS_option = "1"
        If Setup.Option2.Checked Then SMS_option = "2"
        If Setup.Option3.Checked Then SMS_option = "3"
        SMS_First_Digits = Trim(Setup.First_digits1.Text)
        SMS_local_code = Trim(Setup.Local_Area1.Text)
        SMS_international_area = Trim(Setup.Area_code1.Text)
        SMS_Username = Trim(Setup.sms_name1.Text)
        SMS_password_w = Trim(Setup.sms_password1.Text)
        SMS_SenderID = Trim(Setup.Sms_address1.Text)
        Sms_Destination = Fix_Mobile_Number(Trim(Startup_Shutdown.PassA))

        ' The cost text is turned into a fraction of a unit, with one digit padded by a zero: "5"
        ' gives "0.05" and "12" gives "0.12". When there was a dot, the length test counts one
        ' digit fewer.
        V = Trim(Setup.Cost1.Text)
        I = InStr(V, ".")
        If I > 0 Then
            BB = 1
            V = V.Replace(".", "")
        Else
            BB = 0
        End If
        If Len(V) - BB = 1 Then
            SMS_Cost = "0.0" & V
        Else
            SMS_Cost = "0." & V
        End If

        Sms_Schedule_Time = ""
        SMS_Message = "This is a test SMS message from Pastoral Care"
        ' Only WebException is caught, and its message is then treated as the reply. Other
        ' exceptions are not caught here.
        Try
            V = SendSms()
        Catch ex As Net.WebException
            V = ex.Message
        End Try
        ' Success is judged only by "OK:" appearing anywhere in the returned text.
        If InStr(V, "OK:") > 0 Then

            J = 0
            V = ""
            Call SMS_Find_Balance(K, V, J, SMS_Username, SMS_password_w, SMS_international_area, SMS_Cost)
            Call CursorFree()
            MsgBox("Success: The SMS message was sent" & Carriage_R_D & "Your current balance is " & V & Carriage_R & "Which gives you" & Str(K) & " messages", MsgBoxStyle.Information, Pc)
        Else
            Call CursorFree()
            MsgBox("The SMS message didn't work. Please confirm your username and password setup values. To confirm that you have the correct username and password go to www.smsglobal.com and login with your details." & Carriage_R_D & "The message sent back from the Smsglobal server when attempting to send a test sms message was-" & Carriage_R_D & V, MsgBoxStyle.Information, Pc)
        End If

        ' The form closes after either outcome, which triggers the deferred Dispose in FormClosed.
        Me.Close()

    End Sub

    Private Function SendSms() As String
        Dim m_url As String = Sms_Gateway_Address() & "http-api.php?action=sendsms&"
        Dim Request As Net.HttpWebRequest
        Dim Response As Net.WebResponse
        Dim ReqStream As IO.Stream
        Dim Data As Byte()
        Dim Parameters As String
        Dim Encoding As New System.Text.UTF8Encoding()
        ' fix_code runs before SMS_Fix_Message on the destination, so the prefix checks see the
        ' raw digits.
        Call fix_code(Sms_Destination)
        Call SMS_Fix_Message(SMS_Message)
        Call SMS_Fix_Message(SMS_SenderID)
        ' Percent signs in the username and password become %25 before the shared SMS_Fix_Message
        ' step runs on them.
        SMS_Username = Replace(SMS_Username, "%", "%25")
        SMS_password_w = Replace(SMS_password_w, "%", "%25")
        Call SMS_Fix_Message(SMS_Username)
        Call SMS_Fix_Message(SMS_password_w)
        Call SMS_Fix_Message(Sms_Schedule_Time)
        Call SMS_Fix_Message(Sms_Destination)
        ' Sms_Schedule_Time is appended with no key of its own, straight after maxsplit=5. Here it
        ' is empty, so the body reads "...&maxsplit=5&text=...".
        Parameters = "user=" & SMS_Username _
                & "&password=" & SMS_password_w _
                & "&from=" & SMS_SenderID _
                & "&to=" & Sms_Destination _
                & "&maxsplit=5" & Sms_Schedule_Time _
                & "&text=" & SMS_Message
        ' ContentLength comes from the byte count, not the character count, because UTF-8 uses
        ' more than one byte for non-ASCII characters.
        Data = Encoding.GetBytes(Parameters)
        Request = CType(Net.WebRequest.Create(m_url), Net.HttpWebRequest)
        With Request
            .Method = "POST"
            .ContentType = "application/x-www-form-urlencoded"
            .ContentLength = Data.Length
            ReqStream = .GetRequestStream
            ReqStream.Write(Data, 0, Data.Length)
            ReqStream.Close()
        End With
        ' GetResponse throws WebException when the server returns an error status, and the Shown
        ' handler catches it.
        Response = Request.GetResponse
        SendSms = New IO.StreamReader(Response.GetResponseStream, Encoding).ReadToEnd()
        Response.Close()
    End Function

    ''' <summary>
    ''' Rewrites the number in place by choosing a case from SMS_option. Option 1: a number starting
    ''' "04" loses its leading 0 and gets the international area, so with area 61, 0412345678
    ''' becomes 61412345678. Other numbers starting "0" or "6" are left as they are, and any other
    ''' number gets the local code in front. Option 2 does the same drop-and-prefix only for "02".
    ''' Option 3 does it only when the first two characters equal SMS_First_Digits.
    ''' </summary>
    Public Sub fix_code(ByRef destination As String)

        Dim area_code_international As String
        area_code_international = Trim(SMS_international_area) 'find the area code where the entry is being entered
        If Val(SMS_option) = 1 Then
            If Left1(destination, 2) = "04" Then
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
            ElseIf Left1(destination, 1) = "6" Then
            ElseIf Left1(destination, 1) = "0" Then
            Else
                destination = SMS_local_code & destination
            End If
        End If
        If Val(SMS_option) = 2 Then
            If Left1(destination, 2) = "02" Then 'this section of code looks to see if the first 2 digits are a 0x then removes the 0
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
            End If
        End If
        If Val(SMS_option) = 3 Then
            If Left1(destination, 2) = SMS_First_Digits Then
                destination = SMS_international_area & Right1(destination, Len(destination) - 1)
            End If
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
    Private Sub SMS_Contact_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
