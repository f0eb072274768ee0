' Queues outgoing SMS messages as numbered .Qsm text files, one per selected contact and one per
' tracking recipient, then logs a history record. Load copies the caller's Pass values into
' fields, and Shown does all the work: it writes each file through Find_file_Name, which hands out
' the next free eight-digit sequence number, then calls Create_tracking_sms and
' Create_HistoryRecord_of_Sms, saves the last number to Sms_position.dat and closes the form. The
' caller must fill the Pass values, Sms_Message_Memory and the two global grids before showing the
' form. Every queue file gets the same nine lines in the same order, so whatever reads the queue
' depends on that layout.
Imports System.Windows.Forms.Application
Imports SOLTEREL.Error_Control
Imports SOLTEREL.CommonSub
Imports System.IO
Imports System.IO.File

Public Class Sms_Create
    ''' <summary>
    ''' Custom format for Integer sequence numbers: the zeros pad to eight digits and the optional
    ''' decimals never show, so 42 becomes "00000042".
    ''' </summary>
    Dim fmt As String = "00000000.##" '8 digits
    ''' <summary>
    ''' Zero until Find_file_Name has loaded Sms_position from Sms_position.dat once; then -1, so
    ''' later calls keep counting in memory.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Last sequence number handed out; written back to Sms_position.dat at the end of Shown so the
    ''' next form continues from it.
    ''' </summary>
    Dim Sms_position As Integer
    Dim Return_id As String
    ''' <summary>
    ''' Working copy of the message with placeholders filled for the current row; reset to the
    ''' template after each file.
    ''' </summary>
    Dim message_Variable As String
    Dim Schedule_Time, Schedule_Display, Schedule_Send As String
    Dim Schedule_Time_picker, Schedule_Date_picker As String
    ''' <summary>
    ''' Set to -1 on the first file name, so Lower_created_file_number keeps the first number of
    ''' this run while Higher_created_file_number follows the latest.
    ''' </summary>
    Dim first_time_created As Integer
    Private Sub Email_Send_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after, so the
    ''' designer layout is built between the two scaling calls.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Takes its inputs from the global Pass values and clears the created-file range, so the
    ''' caller must set PassB to PassF before showing the form; spaces are stripped from the return
    ''' id.
    ''' </summary>
    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lower_created_file_number = 0
        Higher_created_file_number = 0
        Return_id = PassB
        Return_id = Return_id.Replace(" ", "")
        Schedule_Display = PassC
        Schedule_Send = PassD
        Schedule_Time_picker = PassE
        Schedule_Date_picker = PassF
    End Sub

    Private Sub Email_Send_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Given_name, Surname As String
        Dim Counter As Integer
        Dim Int_total, Earlier_date As Integer
        Dim Data_path_file_name As String
        Dim cnt, i, Contact_id_from_sms_create_table As Integer
        Dim Birthday_place_holder As String
        Dim Sms_Send_To As String
        Dim Create_method_local As Integer
        Dim Tracking_Name_Memory() As String
        Dim errString As String
        Dim Temp_given, Temp_surname, Temp_name As String

        Try
            DoEvents()
            CursorBusy()

            ' Each field is one line in the queue file, so line breaks in the message are encoded
            ' as %0D%0A to keep the text on a single line; the history record decodes them again.
            Sms_Message_Memory = Strings.Replace(Sms_Message_Memory, vbCrLf, "%0D%0A")
            message_Variable = ""
            Given_name = ""
            Surname = ""
            ' Timer is seconds since midnight; storing it in an Integer rounds it, and adding one
            ' gives the earliest time the form may close. For example Timer 100.3 gives 101, and
            ' the wait loop near the end runs until Timer passes 101.
            Earlier_date = Timer
            Earlier_date = Earlier_date + 1

            ' -1 means a single test message: one file, no personalisation and no grid rows.
            If Test_Email_Sms_Active = -1 Then
                Int_total = 1
                Create_Method = 0
            Else
                ' The progress maximum counts checked contact rows plus tracking rows whose first
                ' cell is -1, since the tracking files advance the same bar.
                For Counter = 0 To Datagridview_Global.RowCount - 1
                    If Datagridview_Global.Item(0, Counter).Value = True Then
                        Int_total = Int_total + 1
                    End If
                Next
                For Counter = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                    If Tracking_Datagridview_Global.Rows(Counter).Cells(0).Value = -1 Then
                        Int_total = Int_total + 1
                    End If
                Next
                ' Either placeholder switches on per-row personalisation, so the message goes
                ' through message_Variable instead of being written unchanged.
                If InStr(Sms_Message_Memory, "[Given]") > 0 Then
                    Create_method_local = -1
                End If
                If InStr(Sms_Message_Memory, "[Surname]") > 0 Then
                    Create_method_local = -1
                End If
            End If
100:
            Birthday_place_holder = ""
            If Create_method_local = 0 Then
                Birthday_place_holder = Sms_Message_Memory
            Else
                message_Variable = Sms_Message_Memory
            End If
            ' The test file keeps the nine-line layout, with a fixed name line, an empty surname
            ' line and PassA in the slot where other files hold the mobile number.
            If Test_Email_Sms_Active = -1 Then
                ProgressBar1.Maximum = 1
                Data_path_file_name = Find_file_Name()
                Dim sw As New System.IO.StreamWriter(Data_path_file_name)
                sw.WriteLine(Return_id)
                sw.WriteLine("Test SMS Message")
                sw.WriteLine("")
                sw.WriteLine(Schedule_Display)
                sw.WriteLine(Birthday_place_holder)
                sw.WriteLine(PassA)
                sw.WriteLine(Schedule_Send)
                sw.WriteLine(Schedule_Time_picker)
                sw.WriteLine(Schedule_Date_picker)
                sw.Close()
                sw.Dispose()
                ProgressBar1.Value = 1
                ' Cleared here so the next showing sends normally.
                Test_Email_Sms_Active = 0
                DoEvents()
            Else

                ProgressBar1.Maximum = Int_total
                cnt = 0
                ' One slot per grid row; unchecked rows stay Nothing, which has length zero, so
                ' the history list skips them.
                ReDim Tracking_Name_Memory(Datagridview_Global.RowCount - 1)
                For i = 0 To Datagridview_Global.RowCount - 1
                    If Datagridview_Global.Item(0, i).Value = True Then
                        Data_path_file_name = Find_file_Name()
                        'Now create sms file on appropriate channels, file name will be a sequence number
                        If Datagridview_Global.ColumnCount = 12 Or Datagridview_Global.ColumnCount = 15 Then
                            Sms_Send_To = Fix_Mobile_Number(Datagridview_Global(4, i).Value.ToString)
                            Temp_given = Datagridview_Global(2, i).Value.ToString
                            Temp_surname = Datagridview_Global(3, i).Value.ToString
                            Temp_name = Temp_given & " " & Temp_surname
                            Tracking_Name_Memory(i) = Temp_name & " (" & Sms_Send_To & ") (" & Datagridview_Global(1, i).Value.ToString & ")"
                            Given_name = Datagridview_Global(3, i).Value.ToString
                            Surname = Datagridview_Global(2, i).Value.ToString
                        Else
                            Sms_Send_To = Fix_Mobile_Number(Datagridview_Global(3, i).Value.ToString)
                            Temp_given = Datagridview_Global(2, i).Value.ToString
                            Temp_surname = ""
                            Temp_name = Temp_given
                            Tracking_Name_Memory(i) = Temp_name & " (" & Sms_Send_To & ") (" & Datagridview_Global(1, i).Value.ToString & ")"
                            Surname = Datagridview_Global(2, i).Value.ToString
                            Given_name = ""
                        End If
                        'Replace given and surname in message
                        If Create_method_local = -1 Then
                            ' Because of the Len checks, a placeholder whose name is empty stays
                            ' in the text as written.
                            If Len(Given_name) > 0 Then
                                message_Variable = Strings.Replace(message_Variable, "[Given]", Given_name)
                            End If
                            If Len(Surname) > 0 Then
                                message_Variable = Strings.Replace(message_Variable, "[Surname]", Surname)
                            End If
                            Birthday_place_holder = message_Variable
                        End If

                        Using SW As New System.IO.StreamWriter(Data_path_file_name)
                        'write return email address
                        SW.WriteLine(Return_id)
                        'write given & sur names
                        SW.WriteLine(Temp_given)
                        SW.WriteLine(Temp_surname)
                        'Schedule display time for monitoring
                        If SMS_Birthdate_Load = 0 Then
                            SW.WriteLine(Schedule_Display)
                        Else
                            SW.WriteLine(Datagridview_Global.Item(14, i).Value.ToString)
                        End If
                        'Write text message
                        SW.WriteLine(Birthday_place_holder)
                        'Write mobile number
                        SW.WriteLine(Sms_Send_To)
                        'Send schedule
                        If SMS_Birthdate_Load = 0 Then
                            SW.WriteLine(Schedule_Send)
                            SW.WriteLine(Schedule_Time_picker)
                            SW.WriteLine(Schedule_Date_picker)
                        Else
                            SW.WriteLine(Datagridview_Global.Item(11, i).Value.ToString)
                            SW.WriteLine(Datagridview_Global.Item(13, i).Value.ToString)
                            SW.WriteLine(Datagridview_Global.Item(12, i).Value.ToString)
                            ' In birthday mode the contact id from column 6 selects the person
                            ' record, and only when MaxRowSE2 is above -1 is its
                            ' Sms_birthdate_year set to Sms_Birthday_Year_Ignore and saved.
                            Contact_id_from_sms_create_table = Datagridview_Global.Item(6, i).Value.ToString
                            OpenSE2("SELECT * FROM [Tbl_Personal_details] WHERE [person_ID]=" & Contact_id_from_sms_create_table & ";")
                            If MaxRowSE2 > -1 Then
                                EditSE2("Sms_birthdate_year", 0, Sms_Birthday_Year_Ignore)
                                SaveSE2()
                            End If
                        End If
                        SW.Close()
                        SW.Dispose()
                        End Using

                        ' Restore the template so the next row's placeholders are replaced from
                        ' scratch.
                        message_Variable = Sms_Message_Memory
                        cnt = cnt + 1
                        ProgressBar1.Value = cnt
                        ProgressBar1.Refresh()
                        DoEvents()
                    End If
                Next
                ProgressBar1.Refresh()
                DoEvents()
                ' cnt holds the number of contact files written, so the tracking files continue
                ' the same progress count.
                Create_tracking_sms(cnt)
                Create_HistoryRecord_of_Sms(cnt, Tracking_Name_Memory)
            End If

200:
            ' Saved after all files, tracking ones included, so the next run's Find_file_Name
            ' starts past every number used here; this also runs after a test message.
            Dim SW2 As New System.IO.StreamWriter(Sms_Data_Path & "Sms_position.dat")
            SW2.Write(Sms_position)
            SW2.Close()
            SW2.Dispose()

            ' Waits until Timer passes the value set at the start, keeping the form on screen for
            ' about a second at least; if the work took longer the loop is skipped. Near midnight
            ' Timer drops back toward zero, the difference becomes 2 or more and the loop ends
            ' instead of waiting a day.
            While Earlier_date >= Timer And Earlier_date - Timer < 2
                DoEvents()
            End While

            Close() ' FormClosed disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
            CursorFree()
        Catch ex As Exception
            errString = ""
            ' Errors go to err and the form still closes, so the caller regains control.
            err("SMS send window shown", ex, errString, 0)
            Close() ' FormClosed disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one queue file per checked tracking row from the raw template prefixed with
    ''' (Tracking), so placeholders are not filled; mobile comes from column 3, given name from
    ''' column 2 and surname from column 1. cnt arrives as the contact count and, passed by value,
    ''' only drives this method's progress bar. Errors are logged and swallowed so Shown still goes
    ''' on to the history record.
    ''' </summary>
    Sub Create_tracking_sms(cnt As Integer)
        Dim Data_path_file_name As String
        Dim i As Integer
        Dim Sms_Send_To As String
        Dim Given_name, Surname, Incoming, errString As String
        Incoming = "(Tracking)" & Sms_Message_Memory

        Try
            'Add tracking text to the original text
            For i = 0 To Tracking_Datagridview_Global.RowCount - 1
                If Tracking_Datagridview_Global.Item(0, i).Value = True Then
                    Data_path_file_name = Find_file_Name()
                    'Now create sms file on Tracking number
                    Sms_Send_To = Fix_Mobile_Number(Tracking_Datagridview_Global.Rows(i).Cells(3).Value.ToString)
                    Given_name = Tracking_Datagridview_Global.Rows(i).Cells(2).Value.ToString
                    Surname = Tracking_Datagridview_Global.Rows(i).Cells(1).Value.ToString
                    Dim SW As New System.IO.StreamWriter(Data_path_file_name)
                    'write return email address
                    SW.WriteLine(Return_id)
                    'write given & sur names
                    SW.WriteLine(Given_name)
                    SW.WriteLine(Surname)
                    'Schedule display time for monitoring
                    SW.WriteLine(Schedule_Display)
                    'Write text message
                    SW.WriteLine(Incoming)
                    'Write mobile number
                    SW.WriteLine(Sms_Send_To)
                    'Send schedule
                    SW.WriteLine(Schedule_Send)
                    SW.WriteLine(Schedule_Time_picker)
                    SW.WriteLine(Schedule_Date_picker)
                    SW.Close()
                    SW.Dispose()
                    cnt = cnt + 1
                    ProgressBar1.Value = cnt
                    DoEvents()
                End If
            Next
        Catch ex As Exception
            errString = ""
            err("SMS send create tracking SMS", ex, errString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a rich-text entry in Sms_Tracking_Text (bold heading with the time, the decoded
    ''' message, then the recipient list), trims the history table and saves the entry as
    ''' &lt;id&gt;.sms under Sms_History_Path, id being the new history row's id.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Sms(cnt As Integer, Tracking_Name_Memory() As String)
        Dim Temp_name_memory, sw_dummy As String
        Dim ret, id, i As Integer
        Dim errString, Tracking_Memory As String
        Try
            Temp_name_memory = ""
            Sms_Tracking_Text.Text = ""
            Sms_Tracking_Text.Selection.Start = 0
            Sms_Tracking_Text.Selection.FontName = "Arial"
            Sms_Tracking_Text.Selection.FontSize = 220
            Sms_Tracking_Text.Selection.Bold = True
            Temp_name_memory = Temp_name_memory & "SMS Message Sent to SMS Queue at: " & Current_Long_Date_Time() & Carriage_R
            Sms_Tracking_Text.Selection.Text = Temp_name_memory
            Sms_Tracking_Text.Selection.Bold = False
            Temp_name_memory = ""
            Temp_name_memory = Temp_name_memory & Carriage_R
            Tracking_Memory = Sms_Message_Memory
            ' Turn the %0D%0A markers back into line breaks for display.
            Tracking_Memory = Strings.Replace(Tracking_Memory, "%0D%0A", vbCrLf)
            Temp_name_memory = Temp_name_memory & Tracking_Memory

            Temp_name_memory = Temp_name_memory & Carriage_R_D
            Sms_Tracking_Text.Selection.Text = Temp_name_memory
            Sms_Tracking_Text.Selection.Bold = False
            Sms_Tracking_Text.Selection.FontSize = 220

            Temp_name_memory = "SMS Sent To -" & Carriage_R
            ' Only contact recipients are in this array; tracking recipients are not listed.
            For i = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(i)) > 0 Then
                    Temp_name_memory = Temp_name_memory & Tracking_Name_Memory(i) & Carriage_R
                End If
            Next
            Temp_name_memory = Temp_name_memory & Carriage_R

            Sms_Tracking_Text.Selection.Text = Temp_name_memory


            'Limit the number of entries in the Completed Sms folder to 200 
            'Open database
            OpenSE("qry_sms_history")
            ' Rows from index 200 up to MaxRowSE are removed along with their .sms files; for
            ' MaxRowSE 205 that means rows 200 to 205.
            If MaxRowSE > 200 Then
                For i = 200 To MaxRowSE
                    ret = ViewSE("history_id", i)
                    ' Str puts a leading space before positive numbers, so Trim is needed to build
                    ' the file name; Dir returns an empty string for a missing file, so Kill only
                    ' runs on files that exist.
                    If Dir(Sms_History_Path & Trim(Str(ret)) & ".sms") <> "" Then
                        Kill(Sms_History_Path & Trim(Str(ret)) & ".sms")
                    End If
                    DeleteRowSE(i)
                Next i
            End If

            'Add a history record with a new id
            If get_unique_id(id, 55) = -1 Then
                AddRowSE()
                RowDataSE("history_id", id)
                RowDataSE("record", Now)
                UpdateRowSE()
            End If

            'Save history data
            SaveSE()
            sw_dummy = Sms_History_Path & Trim(Str(id)) & ".sms"
            Sms_Tracking_Text.Save(sw_dummy, TXTextControl.StreamType.RichTextFormat)

        Catch ex As Exception
            errString = ""
            err("SMS send create history", ex, errString, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the path for the next queue file and advances Sms_position. The first call per form
    ''' loads the last saved number, or starts from 1; each call adds one before use, so with no
    ''' .dat file the first name is 00000002.Qsm. Numbers above 99999999 wrap to 1, and names
    ''' already in Sms_To_Send_Path are skipped: if 00000043.Qsm exists, the call after 42 returns
    ''' 00000044.Qsm.
    ''' </summary>
    Private Function Find_file_Name() As String
        Dim data_path As String
        If First_time = 0 Then
            If Exists(Sms_Data_Path & "Sms_position.dat") Then
                Dim SR As New System.IO.StreamReader(Sms_Data_Path & "Sms_position.dat")
                ' The line read is converted to Integer on assignment.
                Sms_position = SR.ReadLine()
                SR.Close()
                SR.Dispose()
            Else
                Sms_position = 1
            End If
            First_time = -1
        End If
anothertime:
        Sms_position = Sms_position + 1
        If Sms_position > 99999999 Then Sms_position = 1
        data_path = Sms_To_Send_Path & Sms_position.ToString(fmt) & ".Qsm"
        If Exists(data_path) = True Then GoTo anothertime

        If first_time_created = 0 Then
            first_time_created = -1
            Lower_created_file_number = Sms_position
        End If
        Higher_created_file_number = Sms_position
        Find_file_Name = data_path
    End Function

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
