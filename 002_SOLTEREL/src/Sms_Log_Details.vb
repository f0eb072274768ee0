''' <summary>
''' Shows one sent SMS and a grid of every logged message sent to the same number. On load, the four
''' detail boxes are filled from PassA to PassD and the DataTable gets its two columns. Once the
''' form is shown, find_all_Messages reads the random-access file sms_log.SMS one record at a time.
''' It adds the matching rows to that table and binds it to the grid, or calls blank_table when
''' nothing matched.
''' </summary>
Public Class Sms_Log_Details

    Public Structure Sms_log_info
        ''' <summary>
        ''' The fixed lengths make every record the same size, so Len of this structure is the
        ''' record length used to open and index the log file.
        ''' </summary>
        <VBFixedString(850)> Public Message_Send As String
        <VBFixedString(256)> Public Log_Response As String
        <VBFixedString(20)> Public sent_Time As String
        <VBFixedString(20)> Public Destination As String
    End Structure

    'initialize table required to display messages sent
    Dim Table As New DataTable
    ''' <summary>
    ''' Disposing here releases the form and its controls as soon as it closes.
    ''' </summary>
    Private Sub Sms_Log_Details_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Called when no record matched; no DataSource is bound then, so the two columns are added by
    ''' hand to keep headers visible.
    ''' </summary>
    Public Sub blank_table()
        Sms_Log_List.Columns.Add("send1", "Date")
        Sms_Log_List.Columns.Add("send2", "Message")
        Sms_Log_List.Columns(0).Width = 170
        Sms_Log_List.Columns(1).Width = 1500
        Change_To_Arial_10_Font(Sms_Log_List)
    End Sub

    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Log_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Table.Columns.Add("Date")
        Table.Columns.Add("Message")

        M_Sent.Text = PassA
        m_phone.Text = PassB
        m_response.Text = PassC
        m_message.Text = PassD
    End Sub

    Private Sub Sms_Log_Details_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DoEvents lets the form finish painting before the busy cursor is set and the file read
        ' blocks.
        Application.DoEvents()
        CursorBusy()
        find_all_Messages()

        CursorFree()
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Public Sub find_all_Messages()
        Dim ends As Integer
        Dim tot_count As Integer
        Dim count As Integer
        Dim start As Integer
        Dim da As Integer

        Try
            Label5.Text = "History of Messages Sent to " & PassB
            'load log files into data grid
            Dim search_no As String
            Dim Message As String
            Dim sms_one As Sms_log_info
            'clear out any fields holding values
            sms_one.Log_Response = ""
            sms_one.sent_Time = ""
            sms_one.Destination = ""
            sms_one.Message_Send = ""
            search_no = Fix_Mobile_Number(PassB)
            ' Random mode reads by record number starting at 1, each record Len(sms_one) long.
            FileOpen(1, Sms_History_Path & "sms_log.SMS", OpenMode.Random, OpenAccess.Read, , Len(sms_one))
            ' For example, a file holding 10 full records gives tot_count 10.
            tot_count = CInt(LOF(1) / Len(sms_one))
            For start = ends To 1 Step -1
                count = count + 1

                FileGet(1, sms_one, start)
                Message = Trim(sms_one.Message_Send)
                ' Turns URL-encoded CR LF pairs into spaces so each message stays on one grid
                ' line.
                Message = Replace(Message, "%0D%0A", " ")
                'select on the criteria find in index file passed

                If Trim(sms_one.Destination) = search_no Then
                    Table.Rows.Add(Trim(sms_one.sent_Time), Message)
                End If

            Next

            If count <> tot_count Then
                ' Walks from the last record back to ends + 1; with ends at 0 and tot_count 10, da
                ' runs 10, 9, … 1, so later records appear higher in the grid.
                For da = tot_count To ends + 1 Step -1
                    FileGet(1, sms_one, da)
                    Message = Trim(sms_one.Message_Send)
                    Message = Replace(Message, "%0D%0A", " ")
                    'select on the criteria find in index file passed
                    If Trim(sms_one.Destination) = PassB Then
                        Table.Rows.Add(Trim(sms_one.sent_Time), Message)
                    End If
                Next
            End If

            FileClose(1)

            If Table.Rows.Count = 0 Then
                blank_table()
            Else
                ' Binding the filled table replaces the grid's columns, so widths and font are set
                ' again after it.
                Sms_Log_List.DataSource = Table
                Sms_Log_List.Columns(0).Width = 170
                Sms_Log_List.Columns(1).Width = 1500
                Change_To_Arial_10_Font(Sms_Log_List)
            End If

        Catch ex As Exception
            Dim MethodName As String
            MethodName = ""
            ' Any failure while opening, reading or binding is passed to err with this caption, an
            ' empty method name and 0.
            Call err("SMS program log details", ex, MethodName, 0)

        End Try
    End Sub
    ''' <summary>
    ''' The handler has no body, so edits to the message box trigger nothing.
    ''' </summary>
    Private Sub m_message_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_message.TextChanged

    End Sub
End Class
