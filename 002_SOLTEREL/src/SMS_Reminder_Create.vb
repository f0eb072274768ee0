' Turns the SMS template in Sms_Message_Memory into queued message files, one for each checked row
' of Datagridview_Global and one for each checked row of Tracking_Datagridview_Global. All of this
' runs in the Shown handler, which then closes the form itself. Load copies the PassB to PassF
' globals into fields that are written unchanged into every file. Each file name comes from
' Find_file_Name, which loads the last used number on its first call, steps past existing files
' and records the first and last numbers used; Shown later writes the final number back to
' Sms_position.dat. A formatted history record listing the recipients is then saved under a new
' history id, and history rows from index 200 onward are deleted along with their files.
Imports System.IO
Public Class SMS_Reminder_Create
    ''' <summary>
    ''' Custom numeric format: an integer such as 42 becomes "00000042", and the "##" part adds
    ''' nothing for whole numbers, so queue file names are eight-digit zero-padded numbers.
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' 0 until Find_file_Name has loaded the starting number, then -1; Shown also checks it to
    ''' decide whether Sms_position must be written back.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Last queue file number handed out; it rises by one per file and wraps from 99999999 back to
    ''' 1.
    ''' </summary>
    Dim Sms_position As Integer
    Dim Return_id As String
    ''' <summary>
    ''' SMS text message variable with values replaced by Fields text.
    ''' </summary>
    Dim message_Variable As String
    Dim Schedule_Time As String
    Dim Schedule_Display As String
    Dim Schedule_Send As String
    Dim Schedule_Time_picker As String
    Dim Schedule_Date_picker As String
    ''' <summary>
    ''' 0 until this form instance names its first file, then -1, so Lower_created_file_number is
    ''' set only once per run.
    ''' </summary>
    Dim first_time_created As Integer

    Private Sub Email_Send_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Clears the shared globals that Find_file_Name fills with the first and last file numbers
        ' this run creates.
        Lower_created_file_number = 0
        Higher_created_file_number = 0
        ' These come from the PassB to PassF globals and are written unchanged into every queued
        ' file, main and tracking alike.
        Return_id = PassB
        Schedule_Display = PassC
        Schedule_Send = PassD
        Schedule_Time_picker = PassE
        Schedule_Date_picker = PassF
    End Sub

    Private Sub Email_Send_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Temp_Name_1 As Integer
        Dim t As Integer
        Dim first_name_Present As Integer
        Dim Roster_change_present As Integer
        Dim Message_Text_variable As String
        Dim row_select_count As Integer
        Dim timer_now As Integer
        Dim i As Integer
        Dim Replace_Roster_Event_Duty As String
        Dim Replace_Given As String
        Dim Replace_Surname As String
        Dim Replace_Mobile As String       'Mobile number of first name
        Dim Replace_Text_Number_1 As String
        Dim Replace_string_1 As String
        Dim temp_Replace_string_1 As Integer
        Dim file_name As String
        Try
            Application.DoEvents()
            CursorBusy()
            ' Line breaks become URL-encoded CR LF so the whole message fits on one line of the
            ' queue file; the shared template itself is changed, so the tracking and history steps
            ' also see the encoded text.
            Sms_Message_Memory = Replace(Sms_Message_Memory, vbCrLf, "%0D%0A")
            message_Variable = ""
            Replace_Given = ""
            Replace_Surname = ""
            t = 0
            ' timer() gives seconds since midnight; stored in an Integer it is rounded, and the +1
            ' sets the second that the closing wait must pass.
            timer_now = timer()
            timer_now = timer_now + 1

            ' t counts the checked rows of both grids, so the progress bar maximum covers both
            ' main and tracking files.
            For i = 0 To Datagridview_Global.RowCount - 1
                If Datagridview_Global(0, i).Value = True Then
                    t = t + 1
                End If
            Next i
            For i = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                If Tracking_Datagridview_Global.Rows(i).Cells(0).Value = -1 Then
                    t = t + 1
                End If
            Next i
            ' InStr returns 0 when a tag is absent, so each flag ends as 0 or -1; either name tag
            ' sets the first flag, and either roster tag sets the second.
            first_name_Present = InStr(Sms_Message_Memory, "[Given]")
            If first_name_Present > 0 Then first_name_Present = -1
            Temp_Name_1 = InStr(Sms_Message_Memory, "[Surname]")
            If Temp_Name_1 > 0 Then first_name_Present = -1
            Roster_change_present = InStr(Sms_Message_Memory, "[Roster_Event_Duty]")
            If Roster_change_present > 0 Then Roster_change_present = -1
            Temp_Name_1 = InStr(Sms_Message_Memory, "[Roster_Date]")
            If Temp_Name_1 > 0 Then Roster_change_present = -1

100:
            Message_Text_variable = ""
            ' With no tags the template is used as it is for every row; otherwise message_Variable
            ' holds a copy that is substituted per row.
            If first_name_Present = 0 And Roster_change_present = 0 Then
                Message_Text_variable = Sms_Message_Memory
            Else
                message_Variable = Sms_Message_Memory
            End If
            ProgressBar1.Maximum = t
            row_select_count = 0
            ' Sized to all grid rows and indexed by grid row, so unchecked rows stay Nothing and
            ' are skipped by the Len test in the history list.
            Dim Tracking_Name_Memory(Datagridview_Global.RowCount - 1) As String
            For i = 0 To Datagridview_Global.RowCount - 1
                If Datagridview_Global(0, i).Value = True Then
                    file_name = Find_file_Name()
                    Replace_Mobile = Datagridview_Global(5, i).Value.ToString()
                    ' Only the text before the first semicolon is kept, so "A;B" gives "A", which
                    ' Fix_Mobile_Number then normalises.
                    temp_Replace_string_1 = InStr(Replace_Mobile, ";")
                    If temp_Replace_string_1 > 0 Then
                        Replace_Mobile = Left1(Replace_Mobile, temp_Replace_string_1 - 1)
                    End If
                    Replace_Mobile = Fix_Mobile_Number(Replace_Mobile)
                    Replace_Given = Datagridview_Global(1, i).Value.ToString()
                    Replace_Surname = Datagridview_Global(2, i).Value.ToString()
                    Replace_string_1 = Replace_Given + " " + Replace_Surname
                    ' Recipient line for the history record: the name, then the mobile and the
                    ' column 6 text, each in brackets.
                    Tracking_Name_Memory(i) = Replace_string_1 + " (" + Replace_Mobile + ") (" + Datagridview_Global(6, i).Value.ToString + ")"
                    Replace_Surname = Datagridview_Global(2, i).Value.ToString()
                    Replace_Given = Datagridview_Global(1, i).Value.ToString()
                    Replace_Text_Number_1 = Datagridview_Global(4, i).Value.ToString()
                    ' Replace in Message all fields containing Roster Data and Event starts with Duty.
                    Replace_Roster_Event_Duty = Datagridview_Global(8, i).Value.ToString()
                    ' When a display schedule is present, backslashes in the column 4 date become
                    ' slashes before the date is substituted.
                    If Len(Schedule_Display) > 0 Then
                        Replace_Text_Number_1 = Replace_Text_Number_1.Replace("\", "/")
                    End If
                    ' A tag is replaced only when its value is non-empty; an empty value leaves
                    ' the bracketed tag in the sent text.
                    If first_name_Present = -1 Or Roster_change_present = -1 Then
                        If first_name_Present = -1 Then
                            If Len(Replace_Surname) > 0 Then message_Variable = Replace(message_Variable, "[Given]", Replace_Surname)
                            If Len(Replace_Given) > 0 Then message_Variable = Replace(message_Variable, "[Surname]", Replace_Given)

                        End If
                        If Roster_change_present = -1 Then
                            If Len(Replace_Roster_Event_Duty) > 0 Then message_Variable = Replace(message_Variable, "[Roster_Event_Duty]", Replace_Roster_Event_Duty)
                            If Len(Replace_Text_Number_1) > 0 Then message_Variable = Replace(message_Variable, "[Roster_Date]", Replace_Text_Number_1)

                        End If
                        Message_Text_variable = message_Variable
                    End If
                    ' Each queue file holds nine lines in a fixed order: return id, two name
                    ' lines, display schedule, message, mobile, send schedule, time picker, date
                    ' picker.
                    Using Create_SMS_file As New StreamWriter(file_name)
                    Create_SMS_file.WriteLine(Return_id)
                    Create_SMS_file.WriteLine(Replace_Given)
                    Create_SMS_file.WriteLine(Replace_Surname)
                    Create_SMS_file.WriteLine(Schedule_Display)
                    Create_SMS_file.WriteLine(Message_Text_variable)

                    Create_SMS_file.WriteLine(Replace_Mobile)
                    Create_SMS_file.WriteLine(Schedule_Send)
                    Create_SMS_file.WriteLine(Schedule_Time_picker)
                    Create_SMS_file.WriteLine(Schedule_Date_picker)
                    Create_SMS_file.Close()
                    Create_SMS_file.Dispose()
                    End Using
                    ' Restores the unsubstituted template, so the next row starts again from the
                    ' tags rather than from this row's values.
                    message_Variable = Sms_Message_Memory
                    row_select_count = row_select_count + 1
                    ProgressBar1.Value = row_select_count
                    ProgressBar1.Refresh()
                    Application.DoEvents()

                End If
            Next i
            ProgressBar1.Refresh()
            Application.DoEvents()

            ' Tracking files keep advancing the progress bar from the count of main files already
            ' written.
            Create_tracking_sms(row_select_count)
            Create_HistoryRecord_of_Sms(row_select_count, Tracking_Name_Memory)
200:

            ' First_time is nonzero only if Find_file_Name ran, so the position file is rewritten
            ' only when at least one file was named.
            If First_time <> 0 Then
                Dim Sms_position_file As New StreamWriter(Sms_Data_Path + "Sms_position" + ".dat")
                Sms_position_file.Write(Sms_position)
                Sms_position_file.Close()
                Sms_position_file.Dispose()
            End If

            ' pause to allow clock moving on
            ' this needed to allow message creation prevent duplicate file problem.
            Do While timer_now >= timer() And timer() >= timer_now - 2
                ' The loop waits until timer() passes timer_now: starting at 100.3 s, timer_now is
                ' 101, so it ends once timer() exceeds 101; the second test ends it early if the
                ' clock resets at midnight and timer() drops below 99.
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop

            MyBase.Close()
            CursorFree()
        Catch ex As Exception
            Dim ErrorText As String = ""
            ' Any failure is logged through err and the form closes without writing further files
            ' or saving the position.
            err("Roster Reminder SMS send window shown", ex, ErrorText, 0)
            MyBase.Close()
            Exit Sub
        End Try
    End Sub

    Public Sub Create_tracking_sms(cnt As Integer)
        Dim file_name As String
        Dim Replace_Mobile As String
        Dim Replace_Surname As String
        Dim Replace_Given As String
        Dim Message_Text_variable As String
        ' Tracking copies carry the template with a "(Tracking)" prefix and no tag substitution.
        Message_Text_variable = "(Tracking)" + Sms_Message_Memory
        Dim ErrorText As String
        Try
            For i = 0 To Tracking_Datagridview_Global.RowCount - 1
                If Tracking_Datagridview_Global(0, i).Value = True Then
                    file_name = Find_file_Name()
                    ' The mobile comes from cell 3 and goes straight to Fix_Mobile_Number, with no
                    ' semicolon split.
                    Replace_Mobile = Fix_Mobile_Number(Tracking_Datagridview_Global.Rows(i).Cells(3).Value.ToString)
                    Replace_Surname = Tracking_Datagridview_Global.Rows(i).Cells(2).Value.ToString
                    Replace_Given = Tracking_Datagridview_Global.Rows(i).Cells(1).Value.ToString
                    Dim Create_SMS_file As New StreamWriter(file_name)
                    Create_SMS_file.WriteLine(Return_id)
                    Create_SMS_file.WriteLine(Replace_Surname)
                    Create_SMS_file.WriteLine(Replace_Given)
                    Create_SMS_file.WriteLine(Schedule_Display)
                    Create_SMS_file.WriteLine(Message_Text_variable)

                    Create_SMS_file.WriteLine(Replace_Mobile)
                    Create_SMS_file.WriteLine(Schedule_Send)
                    Create_SMS_file.WriteLine(Schedule_Time_picker)
                    Create_SMS_file.WriteLine(Schedule_Date_picker)

                    Create_SMS_file.Close()
                    Create_SMS_file.Dispose()

                    ' cnt is passed ByVal, so the progress bar advances here without changing the
                    ' caller's count.
                    cnt = cnt + 1
                    ProgressBar1.Value = cnt
                    Application.DoEvents()
                End If
            Next
        Catch ex As Exception
            ErrorText = ""
            err("Roster Reminder SMS send create tracking SMS", ex, ErrorText, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub Create_HistoryRecord_of_Sms(cnt As Integer, Tracking_Name_Memory() As String)
        ''' <summary>
        ''' Creates SMS history record correctly formatted.
        ''' Used for easy diaplying of SMS messages.
        ''' </summary>
        Dim Return_History_id As Integer
        Dim New_History_id As Integer
        Dim file_name As String
        Dim DATA_sms_Message_Memory As String
        Dim ErrorText As String
        Try
            DATA_sms_Message_Memory = ""
            ' Builds the record in the rich-text control, inserting at the current selection: a
            ' bold timestamp header, then the template, then the recipient list.
            Sms_Tracking_Text.Text = ""
            Sms_Tracking_Text.Selection.Start = 0
            Sms_Tracking_Text.Selection.FontName = "Arial"
            Sms_Tracking_Text.Selection.FontSize = 220
            Sms_Tracking_Text.Selection.Bold = True
            DATA_sms_Message_Memory = DATA_sms_Message_Memory + "SMS Message Sent to SMS Queue at: " & Current_Long_Date_Time() & Carriage_R
            Sms_Tracking_Text.Selection.Text = DATA_sms_Message_Memory
            Sms_Tracking_Text.Selection.Bold = False
            DATA_sms_Message_Memory = ""
            DATA_sms_Message_Memory = DATA_sms_Message_Memory + Carriage_R
            ' By this point the template's line breaks are already encoded as %0D%0A by Shown.
            DATA_sms_Message_Memory = DATA_sms_Message_Memory + Sms_Message_Memory
            DATA_sms_Message_Memory = DATA_sms_Message_Memory + Carriage_R_D
            Sms_Tracking_Text.Selection.Text = DATA_sms_Message_Memory
            Sms_Tracking_Text.Selection.Bold = False
            Sms_Tracking_Text.Selection.FontSize = 220
            DATA_sms_Message_Memory = "SMS Sent To -" + Carriage_R
            For i = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(i)) > 0 Then
                    DATA_sms_Message_Memory = DATA_sms_Message_Memory + Tracking_Name_Memory(i) + Carriage_R
                End If
            Next
            DATA_sms_Message_Memory = DATA_sms_Message_Memory + Carriage_R
            Sms_Tracking_Text.Selection.Text = DATA_sms_Message_Memory
            OpenSE("qry_sms_history")
            ' Rows from index 200 up to MaxRowSE are removed, and any matching <history_id>.sms
            ' file is deleted first.
            If MaxRowSE > 200 Then
                For i = 200 To MaxRowSE
                    Return_History_id = ViewSE("history_id", i)
                    If Dir(Sms_History_Path + Trim(Str(Return_History_id)) + ".sms", vbNormal) <> "" Then
                        Kill(Sms_History_Path + Trim(Str(Return_History_id)) + ".sms")
                    End If
                    DeleteRowSE(i)
                Next
            End If
            ' When get_unique_id finds no id, no row or file is added, but SaveSE still runs so
            ' the deletions above are kept.
            Dim History_id_Found As Boolean = get_unique_id(New_History_id, 55)
            If History_id_Found = True Then
                AddRowSE()
                RowDataSE("history_id", New_History_id)
                RowDataSE("record", Now)
                UpdateRowSE()
            End If
            SaveSE()
            If History_id_Found = True Then
                file_name = Sms_History_Path + Trim(Str(New_History_id)) + ".sms"
                ' Saved in the control's internal format under the same id as the new history row,
                ' tying the file to the row.
                Me.Sms_Tracking_Text.Save(file_name, TXTextControl.StreamType.InternalFormat)
            End If
        Catch ex As Exception
            ErrorText = ""
            err("Roster Reminder SMS send create history", ex, ErrorText, 0)
            Exit Sub
        End Try
    End Sub

    Private Function Find_file_Name() As String
        ''' <summary>
        ''' Find the first available  message file number.
        ''' </summary>
        Dim file_name As String
        ' On the first call the starting number is read from Sms_position.dat, or set to 1 when
        ' that file is missing.
        If First_time = 0 Then
            If File.Exists(Sms_Data_Path + "Sms_position" + ".dat") Then
                Dim Sms_position_file As StreamReader = New StreamReader(Sms_Data_Path + "Sms_position" + ".dat")
                Sms_position = Sms_position_file.ReadLine
                Sms_position_file.Close()
                Sms_position_file.Dispose()
            Else
                Sms_position = 1
            End If
            First_time = -1
        End If
        ' The number is incremented before it is tested, so the stored value itself is never
        ' reused: stored 41 tries 00000042.Qsm, then 43, and so on until a name is free.
        Do
            Sms_position = Sms_position + 1
            ' Wraps past the eight-digit limit; the File.Exists loop then skips any low numbers
            ' still waiting in the queue folder.
            If Sms_position > 99999999 Then
                Sms_position = 1
            End If
            file_name = Sms_To_Send_Path + Sms_position.ToString(fmt) + ".Qsm"
        Loop While File.Exists(file_name)
        If first_time_created = 0 Then
            first_time_created = -1
            ' The shared globals end up holding the first and last numbers used, so together they
            ' span every file named in this run.
            Lower_created_file_number = Sms_position
        End If
        Higher_created_file_number = Sms_position

        Return file_name
    End Function

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub

End Class
