''' <summary>
''' Lists the archived text messages sent to the number held in PassB, read from a random-access
''' file of fixed-length records. Load builds the four columns of the DataTable. Shown then runs
''' find_all_Messages, which keeps only the records whose destination matches the normalised number
''' and marks each as Success or Failure. It binds the rows to the grid, or falls back to an empty
''' header-only grid. Each row carries its record number in a hidden Position column, which the
''' details button hands to Sms_Archive_Details through pass1.
''' </summary>
Public Class SMS_Archive
    Structure Sms_log_info
        <VBFixedString(850)> Dim Message_Send As String
        <VBFixedString(256)> Dim Log_Response As String
        <VBFixedString(20)> Dim sent_Time As String
        <VBFixedString(20)> Dim Destination As String
    End Structure
    Dim Table As New DataTable
    ''' <summary>
    ''' Adds unbound header columns so that an empty grid still shows its layout; only used when no
    ''' message matches.
    ''' </summary>
    Sub blank_table()
        Sms_Log_List.Columns.Add("send1", "Date")
        Sms_Log_List.Columns.Add("send1", "Status")
        Sms_Log_List.Columns.Add("send2", "Message")
        Sms_Log_List.Columns(0).Width = 170
        Sms_Log_List.Columns(1).Width = 80
        Sms_Log_List.Columns(2).Width = 1500
        Common_Scaling.Change_To_Arial_10_Font(Sms_Log_List)
    End Sub

    Private Sub SMS_Archive_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub


    Public Sub New()
        ' Scaling is set before InitializeComponent and again after it, so the designer layout is
        ' built and then rescaled.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SMS_Archive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Table.Columns.Add("Date")
        Table.Columns.Add("Status")
        Table.Columns.Add("Message")
        Table.Columns.Add("Position")
        label_number.Text = "The Following is a list of the messages sent to " & PassB & " from the archive"

    End Sub


    Private Sub SMS_Archive_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Lets the form finish painting before the blocking file read runs under the busy cursor.
        Application.DoEvents()
        CursorBusy()
        find_all_Messages()
        CursorFree()
    End Sub
    Sub find_all_Messages()
        Try
            Dim numberValid As String, numberRecords, start As Integer, count As Integer
            Dim Sms_log As Sms_log_info, Message As String
            Dim Status As String, EndIT As Integer

            Sms_log.Log_Response = ""
            Sms_log.sent_Time = ""
            Sms_log.Destination = ""
            Sms_log.Message_Send = ""

            numberValid = Fix_Mobile_Number(PassB)

            ' Record length is the structure's fixed-string total, 850+256+20+20 = 1146 bytes, so
            ' FileGet reads whole records.
            FileOpen(1, Sms_History_Path & "sms_log.SMS", OpenMode.Random, OpenAccess.Read, , Len(Sms_log))
            ' For example, an 11460-byte file yields 10 records.
            numberRecords = LOF(1) / Len(Sms_log)
            EndIT = 0
            ' With EndIT at 0 this loop makes no passes, so count stays 0 and the loop below does
            ' the reading.
            For start = EndIT To 1 Step -1
                count = count + 1
                FileGet(1, Sms_log, start)
                If Trim(Sms_log.Destination) = numberValid Then
                    Message = Trim(Sms_log.Message_Send)
                    Message = Replace(Message, "%0D%0A", " ")
                    ' A send counts as successful if the stored response starts with "OK:" or
                    ' contains the delay message-id marker; anything else, including a blank
                    ' response, is Failure.
                    If Left1(Sms_log.Log_Response, 3) = "OK:" Or InStr(Sms_log.Log_Response, "SMSGLOBAL DELAY MSGID") > 0 Then
                        Status = "Success"
                    Else
                        Status = "Failure"
                    End If
                    Table.Rows.Add(Trim(Sms_log.sent_Time), Status, Message, start)
                End If
            Next start

            If count <> numberRecords Then
                ' Walks from the highest record number down to 1, so rows appear in reverse file
                ' order; an empty file gives 0 records and skips this loop.
                For start = numberRecords To EndIT + 1 Step -1
                    FileGet(1, Sms_log, start)
                    If Trim(Sms_log.Destination) = numberValid Then
                        If Left1(Sms_log.Log_Response, 3) = "OK:" Or InStr(Sms_log.Log_Response, "SMSGLOBAL DELAY MSGID") > 0 Then
                            Status = "Success"
                        Else
                            Status = "Failure"
                        End If
                        Message = Trim(Sms_log.Message_Send)
                        ' "%0D%0A" is a URL-encoded line break, shown as a space so each message
                        ' fits on one grid line.
                        Message = Replace(Message, "%0D%0A", " ")
                        Table.Rows.Add(Trim(Sms_log.sent_Time), Status, Message, start)
                    End If
                Next start
            End If

            FileClose(1)

            If Table.Rows.Count = 0 Then
                blank_table()
                Btn_full.Enabled = False
                Sms_Log_List.Enabled = False
            Else
                Sms_Log_List.DataSource = Table
                Sms_Log_List.Columns(0).Width = 170
                Sms_Log_List.Columns(1).Width = 80
                Sms_Log_List.Columns(2).Width = 1500
                Sms_Log_List.Columns(3).Width = 170
                ' Position keeps the record number for the details view but is not shown.
                Sms_Log_List.Columns(3).Visible = False
                Common_Scaling.Change_To_Arial_10_Font(Sms_Log_List)
                Btn_full.Enabled = True
                Sms_Log_List.Enabled = True
            End If

        Catch ex As Exception
            Dim Param As String = ""
            err("SMS Archive Load", ex, Param, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_full.Click
        If Sms_Log_List.CurrentRow.Index > -1 Then
            ' Column 3 is the hidden Position, so pass1 receives the file record number that the
            ' details dialog reads.
            pass1 = Val(Sms_Log_List.Item(3, Sms_Log_List.CurrentRow.Index).Value)
            Sms_Archive_Details.ShowDialog()
        Else
            MsgBox("Please choose which record that you wish to view all the details first", MsgBoxStyle.Information, Pc)
        End If
    End Sub



    Private Sub Sms_Log_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_Log_List.CellContentClick

    End Sub

    Private Sub Sms_Log_List_DoubleClick(sender0 As Object, e As EventArgs) Handles Sms_Log_List.DoubleClick
        ' Double-clicking a row opens the same details view as the button.
        Btn_full.PerformClick()
    End Sub
End Class
