' Shows a log of sent SMS messages in a grid, read from a random-access file of fixed-length
' records. When the form is shown, it reads a start record number from a small position file. It
' then loads records backwards from that number and wraps round to the end of the file. The
' records go into a DataTable bound to the grid, and a status line is shown for the first row.
' Selecting a row rebuilds the status from its stored server response, while the loading flag
' keeps that handler quiet until loading ends. The message button or a double-click hands the
' chosen row to Sms_Log_Details through PassA to PassD.
Imports System.IO

Public Class Sms_Log

    Private Sub Sms_Log_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The fixed string lengths give every record the same byte size. Len of this structure is then
    ''' the record length for FileOpen and the LOF division, and FileGet can reach a record by its
    ''' number.
    ''' </summary>
    Public Structure Sms_log_info ' log info for sms
        <VBFixedString(850)> Public Message_Send As String
        <VBFixedString(256)> Public Log_Response As String
        <VBFixedString(20)> Public sent_Time As String
        <VBFixedString(20)> Public Destination As String
    End Structure
    ''' <summary>
    ''' Used only when no position file exists: it adds unbound columns with the same headers,
    ''' widths and hidden message column as the bound layout, so an empty grid still shows headings.
    ''' </summary>
    Public Sub blank_table()
        Sms_Log_List.Columns.Add("send1", "Date")
        Sms_Log_List.Columns.Add("send2", "Phone")
        Sms_Log_List.Columns.Add("send3", "Server Response Back")
        Sms_Log_List.Columns.Add("send4", "Message")
        Sms_Log_List.Columns(0).Width = 170
        Sms_Log_List.Columns(1).Width = 120
        Sms_Log_List.Columns(2).Width = 1500
        Sms_Log_List.Columns(3).Width = 200
        Sms_Log_List.Columns(3).Visible = False
        Change_To_Arial_10_Font(Sms_Log_List)
    End Sub
#Region "Locals"
    ''' <summary>
    ''' Column order matters, because status and the message button read grid cells by index 0 to 3.
    ''' </summary>
    Dim Table As New DataTable
    Dim loading As Integer
#End Region
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    Private Sub Sms_Log_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set here, before Shown, so SelectionChanged skips status while the grid is being bound.
        ' If no position file exists, it stays -1 and selection never updates the status.
        loading = -1
        Table.Columns.Add("Date")
        Table.Columns.Add("Phone")
        Table.Columns.Add("Server Response Back")
        Table.Columns.Add("Message")
    End Sub
    Private Sub Sms_Log_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Any failing step, such as a missing log file, is skipped and execution carries on with
        ' the next line.
        On Error Resume Next
        Dim Filenum, mymod, recs, mn As Integer
        Dim t As String
        Dim Report_text As String
        Dim error_fnd As String
        Dim My_pos As StreamReader

        ' open position
        Application.DoEvents()
        If IO.File.Exists(Sms_History_Path & "sms_log_pos.SMS") Then
            My_pos = New StreamReader(Sms_History_Path & "sms_log_pos.SMS")
            ' The first line of the position file gives the record number where the backward read
            ' starts.
            Filenum = My_pos.ReadLine()
            My_pos.Close()
            My_pos.Dispose()
        Else
            blank_table()
            Application.DoEvents()
            MsgBox("Currently no SMS messages have been sent from Pastoral Care", 64, Pc)
            Exit Sub
        End If

        Dim SMS_Logrec As New Sms_log_info
        With SMS_Logrec
            .Log_Response = ""
            .sent_Time = ""
            .Destination = ""
            .Message_Send = ""
        End With
        FileOpen(1, Sms_History_Path & "sms_log.SMS", OpenMode.Random, OpenAccess.Read, , Len(SMS_Logrec)) ' open file
        ' The total record count, from the file length divided by the record length.
        mymod = LOF(1) / Len(SMS_Logrec)
        ' Reads from the start record down to record 1, counting each read in mn.
        For recs = Filenum To 1 Step -1
            mn = mn + 1
            FileGet(1, SMS_Logrec, recs)
            With SMS_Logrec
                Report_text = Trim(.Message_Send)
                ' Encoded line breaks in the stored message become spaces, so each message shows
                ' on one line.
                Report_text = Replace(Report_text, "%0D%0A", " ")
                ' Records with a blank sent time are skipped, so empty slots add no rows.
                If Len(Trim(.sent_Time)) > 0 Then
                    Table.Rows.Add(Trim(.sent_Time), Trim(.Destination), Trim(.Log_Response), Report_text) ' then apply
                End If
            End With
        Next recs
        ' If fewer records were read than the file holds, the rest lie after the start record and
        ' are read from the end back. For example, with Filenum 3 and mymod 5, the first loop
        ' reads 3, 2, 1 (mn = 3), and this loop reads 5 and 4.
        If mn <> mymod Then
            For recs = mymod To Filenum + 1 Step -1
                FileGet(1, SMS_Logrec, recs)
                With SMS_Logrec
                    Report_text = Trim(.Message_Send)
                    Report_text = Replace(Report_text, "%0D%0A", " ")
                    If Len(Trim(.sent_Time)) > 0 Then
                        Table.Rows.Add(Trim(.sent_Time), Trim(.Destination), Trim(.Log_Response), Report_text) ' then apply
                    End If
                End With
            Next recs
        End If

        FileClose(1)
        Sms_Log_List.DataSource = Table

        Sms_Log_List.Columns(0).Width = 170
        Sms_Log_List.Columns(1).Width = 120
        Sms_Log_List.Columns(2).Width = 1500
        Sms_Log_List.Columns(3).Width = 200
        Sms_Log_List.Columns(3).Visible = False
        Change_To_Arial_10_Font(Sms_Log_List)
        Label1.Text = "Records =" & Sms_Log_List.RowCount.ToString()
        '
        'Need to set the first record information to screen
        If Sms_Log_List.CurrentRow IsNot Nothing AndAlso Sms_Log_List.CurrentRow.Index > -1 Then
            t = Sms_Log_List.Item(0, 0).Value
            error_fnd = Sms_Log_List.Item(2, 0).Value
            status(t, error_fnd)
        End If
        loading = 0
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Btn_message_Click(sender As Object, e As EventArgs) Handles Btn_message.Click
        If Sms_Log_List.CurrentRow IsNot Nothing AndAlso Sms_Log_List.CurrentRow.Index > -1 Then
            ' Copies all four cells of the current row, including the hidden message column, into
            ' PassA to PassD before the modal dialog opens.
            PassA = Sms_Log_List.Item(0, Sms_Log_List.CurrentRow.Index).Value
            PassB = Sms_Log_List.Item(1, Sms_Log_List.CurrentRow.Index).Value
            PassC = Sms_Log_List.Item(2, Sms_Log_List.CurrentRow.Index).Value
            PassD = Sms_Log_List.Item(3, Sms_Log_List.CurrentRow.Index).Value
            Sms_Log_Details.ShowDialog()
        Else
            MsgBox("Please choose a SMS message to view first", 64, Pc)
        End If
    End Sub

    Private Sub Sms_Log_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_Log_List.CellContentClick

    End Sub

    Private Sub Sms_Log_List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_Log_List.CellDoubleClick
        ' Reuses the button handler, which ignores its event arguments, so Dummy is passed in
        ' their place.
        Btn_message_Click(sender, Dummy)
    End Sub

    ' Figure out and tell user what status the sent SMS message has

    Sub status(tm As String, error_fnd As String)
        ' Builds the M_status text from the sent time tm and the server response error_fnd. The
        ' developer-edition text returns its own message and exits before the OK result is used.
        ' An OK prefix, or the delay-msgid text, gives a success message. Any other response goes
        ' through error-code parsing.
        On Error Resume Next
        Dim results As String
        Dim sms_cut_start As Long
        Dim sms_err As Long
        Dim Stop_it As Integer
        Dim FinalResults As String
        Dim OK_fnd As Integer

        OK_fnd = 0
        If Left1(error_fnd, 2) = "OK" Then
            OK_fnd = 1  ' setting OK message
        End If
        If InStr(UCase(error_fnd), "SMSGLOBAL DELAY MSGID") > 0 Then
            OK_fnd = 1  ' setting OK message
        End If
        If InStr(UCase(error_fnd), "DEVELOPER EDITION") > 0 Then
            FinalResults = tm & " - Developer Edition Mode"
            M_status.Text = FinalResults
            Exit Sub
        End If
        FinalResults = ""
        If OK_fnd = 0 Then
            results = Right1(error_fnd, Len(error_fnd) - 6)
            sms_cut_start = InStr(1, UCase(results), "SMS", 0)
            results = Left1(results, sms_cut_start - 1)
            ' Val reads the leading number of the cut-down response and gives 0 if there is none.
            ' Codes 401, 11, 10, 69, 102 and 88 each set a message and Stop_it. Any other value
            ' leaves Stop_it at 0, which gives the unknown-reason text.
            sms_err = Val(results)
            If sms_err = 401 Then
                FinalResults = tm & " - Smsglobal Temporarily disable, try again latter"
                Stop_it = -1
            End If
            If sms_err = 11 Then
                FinalResults = tm & " - Invalid destination phone number"
                Stop_it = -1
            End If
            If sms_err = 10 Then
                FinalResults = tm & " - Invalid source phone, ie change your return ID"
                Stop_it = -1
            End If
            If sms_err = 69 Then
                FinalResults = tm & " - SMS that was submitted to Smsglobal failed"
                Stop_it = -1
            End If
            If sms_err = 102 Then
                FinalResults = tm & " - Destination not covered by the phone number"
                Stop_it = -1
            End If
            If sms_err = 88 Then
                FinalResults = tm & "  - Run out of credit on your Smsglobal account"
                Stop_it = -1
            End If
            If Stop_it = 0 Then
                FinalResults = tm & " - Unknown reason why SMS message was not sent"
            End If
        Else
            FinalResults = tm & " - Message Successfully Sent"
        End If
        M_status.Text = FinalResults
    End Sub
    Private Sub Sms_Log_List_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles Sms_Log_List.RowStateChanged

    End Sub
    Private Sub Sms_Log_List_SelectionChanged(sender As Object, e As EventArgs) Handles Sms_Log_List.SelectionChanged
        Dim error_fnd, t As String
        ' The loading check keeps status from running during loading; it also stays blocked when
        ' the form exited early because no log exists.
        If loading <> -1 AndAlso Sms_Log_List.CurrentRow.Index > -1 Then
            t = Sms_Log_List.Item(0, Sms_Log_List.CurrentRow.Index).Value
            error_fnd = Sms_Log_List.Item(2, Sms_Log_List.CurrentRow.Index).Value
            status(t, error_fnd)
        End If
    End Sub

End Class
