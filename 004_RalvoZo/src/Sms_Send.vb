Imports System.IO

''' <summary>
''' Progress window that sends the SMS_Main_Menu message through the gateway, one message per
''' ticked phone, mobile and list entry (in test mode one message to PassA). PassB holds the return
''' id and PassD the schedule; Sms_Message_Memory the text. Every reply is logged for Sms_Log, a
''' batch record is written for Sms_History, failed numbers are listed in Sms_Error_catch
''' (sms_error_created = -1), and an unreachable gateway stops the run with
''' Sms_Failed_No_Connection set.
''' </summary>
Public Class Sms_Send
    Inherits System.Windows.Forms.Form
    Friend WithEvents ProgressBar1 As New ProgressBar
    Friend WithEvents label_status As New Label With {.AutoSize = False}
    Friend WithEvents Sms_Tracking_Text As New TXTextControl.TextControl With {.Visible = False}
    Dim Return_id As String
    Dim Schedule_Send As String

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        Text = "Sending SMS"
        ClientSize = New Size(400, 80)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ControlBox = False
        label_status.SetBounds(12, 10, 376, 20)
        ProgressBar1.SetBounds(12, 40, 376, 22)
        Controls.AddRange(New Control() {label_status, ProgressBar1, Sms_Tracking_Text})
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Return_id = Replace(PassB, " ", "")
        Schedule_Send = PassD
        Sms_Failed_No_Connection = 0
        sms_error_created = 0
    End Sub

    Private Sub Sms_Send_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()
            CursorBusy()
            ' Each entry: number, given name, surname.
            Dim Recipients As New List(Of String())
            If Test_Email_Sms_Active = -1 Then
                Recipients.Add(New String() {PassA, "", ""})
            Else
                Dim menu As SMS_Main_Menu = CType(Owner, SMS_Main_Menu)
                If menu.Include_Contacts.Checked Then
                    For Each row As DataGridViewRow In menu.Contact_list.Rows
                        If row.Cells(0).Value = True Then Recipients.Add(New String() {row.Cells(4).Value & "", row.Cells(3).Value & "", row.Cells(2).Value & ""})
                        If row.Cells(1).Value = True Then Recipients.Add(New String() {row.Cells(5).Value & "", row.Cells(3).Value & "", row.Cells(2).Value & ""})
                    Next
                End If
                If menu.Include_Lists.Checked Then
                    For Each row As DataGridViewRow In menu.Group_List.Rows
                        If row.Cells(0).Value = True Then Recipients.Add(New String() {row.Cells(4).Value & "", row.Cells(2).Value & "", row.Cells(1).Value & ""})
                    Next
                End If
            End If
            ProgressBar1.Maximum = Math.Max(1, Recipients.Count)
            Dim Sent_To As New List(Of String)
            Dim Failed As New List(Of String)
            For Each r In Recipients
                Dim number As String = Fix_Mobile_Number(r(0))
                Dim message As String = Replace(Replace(Sms_Message_Memory, "[Given]", r(1)), "[Surname]", r(2))
                label_status.Text = "SMS" & Str(Sent_To.Count + Failed.Count + 1) & " of" & Str(Recipients.Count)
                label_status.Refresh()
                Dim reply As String
                Try
                    reply = Send_One(number, message)
                Catch ex As Net.WebException
                    Sms_Failed_No_Connection = True
                    CursorFree()
                    MsgBox("Unable to connect to Smsglobal to send the SMS messages." & Carriage_R_D & ex.Message, MsgBoxStyle.Information, Pc)
                    Exit For
                End Try
                Log_Reply(number, message, reply)
                If InStr(reply, "OK:") > 0 Then
                    Sent_To.Add(Trim(r(1) & " " & r(2)) & " (" & number & ")")
                Else
                    Failed.Add(Trim(r(1) & " " & r(2)) & " (" & number & ") " & reply)
                End If
                ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, Sent_To.Count + Failed.Count)
                Application.DoEvents()
            Next
            If Test_Email_Sms_Active <> -1 And Sent_To.Count + Failed.Count > 0 Then Create_HistoryRecord_of_Sms(Sent_To, Failed)
            CursorFree()
            If Failed.Count > 0 Then
                sms_error_created = -1
                Sms_Error_catch.error_box.Items.AddRange(Failed.ToArray)
                Sms_Error_catch.ShowDialog()
            End If
            Close()
        Catch ex As Exception
            CursorFree()
            err("SMS send window shown", ex, "", 0)
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Posts one message and returns the gateway's reply, "OK: ..." when it was taken.
    ''' </summary>
    Private Function Send_One(number As String, message As String) As String
        Return Send_Sms_Text(Sms_Name, Sms_Password, Return_id, number, Schedule_Send, message)
    End Function

    ''' <summary>
    ''' Appends to the ring of 500 log records that Sms_Log reads; sms_log_pos.SMS holds the last
    ''' record written.
    ''' </summary>
    Private Sub Log_Reply(number As String, message As String, reply As String)
        Dim pos As Integer = 0
        If File.Exists(Sms_History_Path & "sms_log_pos.SMS") Then pos = Val(File.ReadAllText(Sms_History_Path & "sms_log_pos.SMS"))
        pos = pos + 1
        If pos > 500 Then pos = 1
        Dim rec As New Sms_Log.Sms_log_info
        rec.Message_Send = message
        rec.Log_Response = reply
        rec.sent_Time = Format(Now, "yyyy-MM-dd HH:mm:ss")
        rec.Destination = number
        FileOpen(1, Sms_History_Path & "sms_log.SMS", OpenMode.Random, OpenAccess.Write, , Len(rec))
        FilePut(1, rec, pos)
        FileClose(1)
        File.WriteAllText(Sms_History_Path & "sms_log_pos.SMS", pos.ToString)
    End Sub

    ''' <summary>
    ''' Writes the batch as the next slot of the 200-slot history ring: the date record, the
    ''' position file and the "slot.sms" text that Sms_History shows.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Sms(Sent_To As List(Of String), Failed As List(Of String))
        Dim summary As String = "SMS Messages Sent at: " & Current_Long_Date_Time() & Carriage_R_D & Sms_Message_Memory & Carriage_R_D & "SMS Sent To -" & Carriage_R & String.Join(Carriage_R, Sent_To) & Carriage_R
        If Failed.Count > 0 Then summary = summary & Carriage_R & "SMS Failed -" & Carriage_R & String.Join(Carriage_R, Failed) & Carriage_R
        Sms_Tracking_Text.Text = summary
        Dim pos As Integer = 0
        If File.Exists(History_path & "Sms_History_pos.dat") Then pos = Val(File.ReadAllText(History_path & "Sms_History_pos.dat"))
        pos = pos + 1
        If pos = 201 Then pos = 1
        Dim record As Sms_History.Sms_log_Date
        record.Date_Done = Now
        FileOpen(1, History_path & "Sms_History_Date.dat", OpenMode.Random, OpenAccess.Write, , Len(record))
        FilePut(1, record, pos)
        FileClose(1)
        File.WriteAllText(History_path & "Sms_History_pos.dat", pos.ToString)
        Sms_Tracking_Text.Save(History_path & pos & ".sms", TXTextControl.StreamType.RichTextFormat)
    End Sub
End Class
