' Provides two SMS dialogs that share module-level variables. The archive dialog reads the record
' numbered by pass1 from a random-access log file and shows its fields. The balance dialog passes
' the PassA to PassE values to SMS_Find_Balance and reports the result back through pass1, pass_1,
' pass2 and PassA. It opens a low-balance dialog when the balance is below the PassD threshold.
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.ApplicationServices
Public Class Sms_Archive_Details
    ''' <summary>
    ''' The fixed lengths (850+256+20+20 = 1146) make up the record length, so the field order and
    ''' sizes must match the records already in the log file.
    ''' </summary>
    Structure Sms_log_info
        <VBFixedString(850)> Dim Message_Send As String
        <VBFixedString(256)> Dim Log_Response As String
        <VBFixedString(20)> Dim sent_Time As String
        <VBFixedString(20)> Dim Destination As String
    End Structure
    Private Sub Sms_Log_Details_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub Sms_Log_Details_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Sms_Log_Details_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim tmp_Message As String
        Try
            ' pass1 is taken as a 1-based record number; zero or negative values leave the form
            ' blank.
            If pass1 < 1 Then
                Exit Sub
            End If

            Dim sms_file As Sms_log_info
            sms_file.Log_Response = ""
            sms_file.sent_Time = ""
            sms_file.Destination = ""
            sms_file.Message_Send = ""

            ' The record length comes from Len(sms_file), so FileGet with record pass1 reads the
            ' matching fixed-size slot.
            FileOpen(1, Sms_History_Path & "sms_log.SMS", OpenMode.Random, OpenAccess.Read, , Len(sms_file))
            FileGet(1, sms_file, pass1)

            M_Sent.Text = sms_file.sent_Time
            m_phone.Text = sms_file.Destination
            m_response.Text = sms_file.Log_Response

            tmp_Message = Trim(sms_file.Message_Send)
            ' Line breaks are stored URL-encoded as %0D%0A and are turned back into CRLF for
            ' display.
            tmp_Message = Replace(tmp_Message, "%0D%0A", vbCrLf)
            m_message.Text = tmp_Message

            FileClose(1)
        Catch ex As Exception
            ' The file is closed on the error path too, so the file number is released before the
            ' error is reported.
            FileClose(1)
            Dim exstr As String
            exstr = ""
            Error_Control.err("SMS Archive Log file load", ex, exstr, 0)
        End Try
    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Private Sub m_message_TextChanged(sender As Object, e As EventArgs) Handles m_message.TextChanged
    End Sub
End Class

Public Class Sms_Get_Balance
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Sms_Get_Balance_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
    Private Sub Sms_Get_Balance_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim I As Integer
        Dim returnHandle As Integer
        Dim returnHashKey As String
        Dim sms_balance As Single
        CursorBusy()
        I = timer()
        I = I + 0.5
        Application.DoEvents()
        returnHandle = 0
        returnHashKey = ""
        Dim tmpA As String
        Dim tmpB As String
        Dim tmpC As String
        Dim tmpD As String
        Dim tmpE As String

        tmpA = PassA
        tmpB = PassB
        tmpC = PassC
        tmpD = PassD
        tmpE = PassE

        ' tmpD is not passed here; it is only used below as the low-balance threshold.
        SMS_Find_Balance(returnHandle, returnHashKey, sms_balance, tmpA, tmpB, tmpC, tmpE)

        If returnHandle = -1 Then
            MsgBox("A connection is unable to be established with SmsGlobal for sending messages." & Carriage_R_D &
                   "The cause for this could be -" & Carriage_R &
                   "1) The Internet is currently down on this computer" & Carriage_R &
                   "2) Incorrect UserName and Password has been entered" & Carriage_R &
                   "3) Smsglobal is currently doing maintenance on their servers and they are 'Off Line' for a short period" & Carriage_R_D &
                   "Please wait a few minutes, exit this SMS area then renter to attempt to establish a connection again.",
                   vbInformation, Pc)
            ' pass1 = -1 marks a failed connection, and 0 below marks success.
            pass1 = -1
            Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled
            Exit Sub
        End If

        pass1 = 0

        pass_1 = sms_balance
        pass2 = returnHandle
        ' PassA is replaced by the returned hash key on success.
        PassA = returnHashKey

        ' Val turns the threshold text into a number, for example "5" gives 5, so a balance of 3.2
        ' opens the low-balance dialog.
        If sms_balance < Val(tmpD) Then
            Sms_Low_Amt.ShowDialog()
        End If

        ' Keeps the busy cursor and pumps messages while timer() stays between I-2 and I.
        Do While I >= timer() And timer() >= I - 2
            Application.DoEvents()
        Loop
        CursorFree()

        Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled
    End Sub
End Class
