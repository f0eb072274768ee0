''' <summary>
''' Turns the tagged rows of two shared grids into SMS queue files, one per recipient, then records
''' a history entry and closes itself. Load copies PassB to PassF into fields, and every queue file
''' repeats them. Shown counts tagged rows for the progress bar and writes the main grid's files.
''' Create_tracking_sms then writes files for the tracking grid, Create_HistoryRecord_of_Sms writes
''' the history, and the last queue number is saved to Sms_position.dat. Find_file_Name hands out
''' queue numbers from Sms_position, which both writers share.
''' </summary>
Public Class C_Flexible_Sms_Create

    ''' <summary>
    ''' Pads the queue number to eight digits, so 42 becomes "00000042" and the file names sort in
    ''' numeric order.
    ''' </summary>
    Private fmt As String = "00000000.##"
    ''' <summary>
    ''' Zero until Find_file_Name has read the stored counter, then -1, so the file is read once per
    ''' window.
    ''' </summary>
    Dim First_time As Integer
    Private Sms_position As Integer
    Private Return_id As String
    Private message_Variable As String
    Private Schedule_Time As String
    Private Schedule_Display As String
    Private Schedule_Send As String
    Private Schedule_Time_picker As String
    Private Schedule_Date_picker As String
    ''' <summary>
    ''' Zero until the first queue file of this window is numbered, so Lower_created_file_number is
    ''' set only once.
    ''' </summary>
    Dim first_time_created As Integer


    Private Sub Email_Send_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Public Sub New()
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Send_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Cleared here so that Find_file_Name records the first and last numbers created by this
        ' window only.
        Lower_created_file_number = 0
        Higher_created_file_number = 0
        ' The Pass values must be set before the window loads; each queue file written later
        ' repeats them unchanged.
        Return_id = PassB
        Schedule_Display = PassC
        Schedule_Send = PassD
        Schedule_Time_picker = PassE
        Schedule_Date_picker = PassF

    End Sub

    Private Sub Email_Send_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Lets the window paint before the long work starts.
            Application.DoEvents()
            CursorBusy()

            ' Line breaks in the shared message become %0D%0A, so each queue file keeps the
            ' message on one line; the history step turns them back.
            Sms_Message_Memory = Replace(Sms_Message_Memory, vbCrLf, "%0D%0A")

            Dim SMS_Message As String
            message_Variable = ""

            Dim Given As String
            Dim Surname As String

            Dim Sms_total As Integer
            Dim variable_set As Integer

            Given = ""
            Surname = ""

            ' Timer gives seconds since midnight, so tm is about one second ahead; the wait loop
            ' at the end uses it.
            Dim tm As Integer = timer()
            tm = tm + 1

            ' In test mode the progress bar expects one file, and placeholders are never
            ' substituted because variable_set stays 0.
            If Test_Email_Sms_Active = True Then
                Sms_total = 1
                Create_Method = 0

            Else

                ' need to write both grid and tracking if both present
                For i As Integer = 0 To Datagridview_Global.RowCount - 1

                    If Datagridview_Global.Item(0, i).Value = True Then
                        Sms_total = Sms_total + 1
                    End If
                Next


                For i As Integer = 0 To Tracking_Datagridview_Global.Rows.Count - 1

                    ' True reads as -1 in VB, so this counts the same tagged tracking rows that
                    ' Create_tracking_sms writes.
                    If Tracking_Datagridview_Global.Rows(i).Cells(0).Value = -1 Then
                        Sms_total = Sms_total + 1
                    End If
                Next

                ' variable_set becomes True (-1) if either placeholder appears; the check below
                ' compares it with 0.
                If InStr(Sms_Message_Memory, "[Given]") > 0 Then
                    variable_set = True
                End If

                If InStr(Sms_Message_Memory, "[Surname]") > 0 Then
                    variable_set = True
                End If

            End If

100:        SMS_Message = ""

            ' only change the message if Given and Surname is present in test
            If variable_set = 0 Then ' no variables present
                ' Without placeholders, every recipient gets the same text.
                SMS_Message = Sms_Message_Memory
            Else
                ' With placeholders, the template is kept in message_Variable and filled in
                ' separately for each row.
                message_Variable = Sms_Message_Memory
            End If

            ProgressBar1.Maximum = Sms_total
            Dim cnt As Integer
            cnt = 0

            Dim Tracking_Name_Memory() As String
            ' Indexed by grid row, so untagged rows stay Nothing and the history listing skips
            ' them.
            ReDim Tracking_Name_Memory(Datagridview_Global.RowCount - 1)

            Dim FileString_Name As String
            Dim Name_Mobile As String
            Dim First As String
            Dim Middle As String

            For i As Integer = 0 To Datagridview_Global.RowCount - 1

                If Datagridview_Global.Item(0, i).Value = True Then

                    FileString_Name = Find_file_Name()

                    Name_Mobile = Fix_Mobile_Number(Datagridview_Global.Item(3, i).Value.ToString)

                    First = Datagridview_Global.Item(1, i).Value.ToString
                    Middle = Datagridview_Global.Item(2, i).Value.ToString
                    ' put together a name for the tracking
                    Dim Tracking_Name As String
                    Tracking_Name = First + " " + Middle
                    ' For row values A in column 1, B in column 2 and mobile M, this gives "A B
                    ' (M) (A)".
                    Tracking_Name_Memory(i) = Tracking_Name + " (" + Name_Mobile + ") (" + Datagridview_Global.Item(1, i).Value.ToString + ")"

                    ' Given comes from column 2 and Surname from column 1.
                    Given = Datagridview_Global.Item(2, i).Value.ToString
                    Surname = Datagridview_Global.Item(1, i).Value.ToString

                    If variable_set = True Then
                        ' An empty value leaves its placeholder in the message as written.
                        If Len(Given) > 0 Then
                            message_Variable = Replace(message_Variable, "[Given]", Given)
                        End If

                        If Len(Surname) > 0 Then
                            message_Variable = Replace(message_Variable, "[Surname]", Surname)
                        End If

                        ' After the file is written, the template is restored so the next row
                        ' fills in fresh names, not the previous ones.
                        SMS_Message = message_Variable
                    End If

                    ' Nine lines in a fixed order; Create_tracking_sms writes the same layout, so
                    ' both kinds of file read alike.
                    Dim sWriter As New System.IO.StreamWriter(FileString_Name)

                    sWriter.WriteLine(Return_id)
                    sWriter.WriteLine(First)
                    sWriter.WriteLine(Middle)
                    sWriter.WriteLine(Schedule_Display)
                    sWriter.WriteLine(SMS_Message)
                    sWriter.WriteLine(Name_Mobile)
                    sWriter.WriteLine(Schedule_Send)
                    sWriter.WriteLine(Schedule_Time_picker)
                    sWriter.WriteLine(Schedule_Date_picker)
                    sWriter.Close()
                    sWriter.Dispose()

                    ' reset variable in case it has been changed
                    message_Variable = Sms_Message_Memory

                    cnt = cnt + 1
                    ' cnt counts the files written; the progress bar's maximum is Sms_total from
                    ' the counting loops.
                    ProgressBar1.Value = cnt
                    ProgressBar1.Refresh()
                    Application.DoEvents()

                End If

            Next

            ProgressBar1.Refresh()
            Application.DoEvents()

            ' create the tracking sms files
            Create_tracking_sms(cnt)

            ' create the history record
            Create_HistoryRecord_of_Sms(cnt, Tracking_Name_Memory)

            ''''''''''''''''''''''''''''''''''
            ' save the last sms file number
            ''''''''''''''''''''''''''''''''''

200:
            ' Stores the last number used, so the next window continues after it.
            Dim s_Writer As New System.IO.StreamWriter(Sms_Data_Path & "Sms_position.dat")
            s_Writer.Write(Sms_position)
            s_Writer.Close()
            s_Writer.Dispose()

            ' give time for files to write
            Do Until tm < timer() Or timer() < tm - 2
                ' Waits until Timer passes tm. It also stops if Timer drops more than two below
                ' tm, which happens when the clock wraps at midnight.
                Application.DoEvents()
            Loop

            Me.Close()

            CursorFree()

        Catch Exception_err As Exception

            Dim Err_msg As String = ""
            err("C SMS send window shown", Exception_err, Err_msg, 0)
            ' The window closes even after an error, so the caller's dialog always ends.
            Me.Close()

        End Try

    End Sub

    Sub Create_tracking_sms(ByVal cnt As Integer)

        ' Tracking files carry the message prefixed with "(Tracking)", and no placeholders are
        ' filled in.
        Dim SMS_Message2 As String = "(Tracking)" + Sms_Message_Memory

        Try
            For i As Integer = 0 To Tracking_Datagridview_Global.RowCount - 1

                If Tracking_Datagridview_Global.Item(0, i).Value = True Then
                    Dim FileString_Name2 As String = Find_file_Name()

                    Dim Name_Mobile2 As String = Fix_Mobile_Number(Tracking_Datagridview_Global.Rows(i).Cells(3).Value.ToString)

                    ' Unlike the main grid, the first name comes from column 2 and the middle from
                    ' column 1.
                    Dim first_t As String = Tracking_Datagridview_Global.Rows(i).Cells(2).Value.ToString
                    Dim Middle_t As String = Tracking_Datagridview_Global.Rows(i).Cells(1).Value.ToString


                    Dim sWriter2 As New System.IO.StreamWriter(FileString_Name2)
                    sWriter2.WriteLine(Return_id)
                    sWriter2.WriteLine(first_t)
                    sWriter2.WriteLine(Middle_t)
                    sWriter2.WriteLine(Schedule_Display)
                    sWriter2.WriteLine(SMS_Message2)
                    sWriter2.WriteLine(Name_Mobile2)
                    sWriter2.WriteLine(Schedule_Send)
                    sWriter2.WriteLine(Schedule_Time_picker)
                    sWriter2.WriteLine(Schedule_Date_picker)
                    sWriter2.Close()
                    sWriter2.Dispose()

                    ' cnt is passed ByVal and continues from the main loop's count, so the bar
                    ' keeps advancing without changing the caller's value.
                    cnt = cnt + 1
                    ProgressBar1.Value = cnt
                    Application.DoEvents()

                End If

            Next
        Catch Exception_err As Exception

            Dim Err_msg As String = ""
            err("C SMS send create tracking SMS", Exception_err, Err_msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Builds a rich-text record with a bold heading and the send time, the message with its line
    ''' breaks restored, and the main grid's recipients. It saves the record under a new history id.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Sms(ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)

        ' print sms history text
        Try
            Dim Line_of_text As String
            Line_of_text = ""

            Sms_Tracking_Text.Text = ""

            ' go to the start of the document
            Sms_Tracking_Text.Selection.Start = 0

            Sms_Tracking_Text.Selection.FontName = "Arial"
            Sms_Tracking_Text.Selection.FontSize = 220
            Sms_Tracking_Text.Selection.Bold = True
            Line_of_text = Line_of_text + "SMS Message Sent to SMS Queue at: " & Current_Long_Date_Time() & Carriage_R
            Sms_Tracking_Text.Selection.Text = Line_of_text

            ' turn off bold
            Sms_Tracking_Text.Selection.Bold = False

            ' insert the rest of the data
            Line_of_text = ""

            Line_of_text = Line_of_text + Carriage_R

            Dim Processed_Sms As String

            Processed_Sms = Sms_Message_Memory

            ' Reverses the %0D%0A encoding applied in Shown.
            Processed_Sms = Replace(Processed_Sms, "%0D%0A", vbCrLf)

            Line_of_text += Processed_Sms + Carriage_R_D

            Sms_Tracking_Text.Selection.Text = Line_of_text

            ' turn off bold
            Sms_Tracking_Text.Selection.Bold = False
            Sms_Tracking_Text.Selection.FontSize = 220

            Line_of_text = "SMS Sent To -" + Carriage_R

            ' Only main-grid recipients are listed; tracking rows are not part of this memory.
            For i As Integer = 0 To UBound(Tracking_Name_Memory)

                If Len(Tracking_Name_Memory(i)) > 0 Then
                    Line_of_text = Line_of_text + Tracking_Name_Memory(i) + Carriage_R
                End If
            Next

            Line_of_text = Line_of_text + Carriage_R

            Sms_Tracking_Text.Selection.Text = Line_of_text

            ' write sms history record 
            Dim Delete_id As Integer
            Dim File_and_dir As String
            Dim History_id As Integer

            'KEEP ONLY LAST 200
            OpenSE("qry_sms_history")
            ' Keeps the history near 200 rows. For each index from 200 to MaxRowSE, the .sms file
            ' named by the row's history_id is deleted, and then the row.
            If MaxRowSE > 200 Then
                For a As Integer = 200 To MaxRowSE
                    Delete_id = ViewSE("history_id", a)

                    If Dir(Sms_History_Path & Trim(Str(Delete_id)) & ".sms") <> "" Then
                        Kill(Sms_History_Path & Trim(Str(Delete_id)) & ".sms")
                    End If

                    DeleteRowSE(a)
                Next
            End If

            ' The row and file are added only when an id is obtained; SaveSE still runs either
            ' way, keeping any deletions.
            Dim Got_id As Boolean = get_unique_id(History_id, 55)
            If Got_id = True Then
                AddRowSE()
                RowDataSE("history_id", History_id)
                RowDataSE("record", Now)
                UpdateRowSE()
            End If
            SaveSE()

            If Got_id = True Then
                File_and_dir = Sms_History_Path & Trim(Str(History_id)) & ".sms"
                ' The file is named by the row's id, so the trimming above can find it by that id
                ' later.
                Sms_Tracking_Text.Save(File_and_dir, TXTextControl.StreamType.RichTextFormat)
            End If


            ' end of save record


        Catch Exception_err As Exception

            Dim Err_msg As String = ""
            err("C SMS send create history", Exception_err, Err_msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the next free queue path. On the first call it reads the stored number, or starts
    ''' from 1, so the first file is 2. It then increments past numbers whose file already exists;
    ''' for example, stored 41 tries 00000042.Qsm, then 43 if that exists. It records the first and
    ''' last numbers used.
    ''' </summary>
    Private Function Find_file_Name() As String
        Dim Queue_File_Name As String

        ' find position in queue
        If First_time = 0 Then
            ' get the last number of sms
            If (IO.File.Exists(Sms_Data_Path & "Sms_position.dat")) Then
                Dim objReader As New System.IO.StreamReader(Sms_Data_Path & "Sms_position.dat")
                Sms_position = objReader.ReadLine()
                objReader.Close()
                objReader.Dispose()
            Else
                Sms_position = 1
            End If
            First_time = -1
        End If
        ' end of ' find position in queue

        Do
            Sms_position = Sms_position + 1
            ' Wraps to 1 after eight digits, so the padded name never grows past eight digits.
            If Sms_position > 99999999 Then
                Sms_position = 1
            End If

            Queue_File_Name = Sms_To_Send_Path + Sms_position.ToString(fmt) & ".Qsm"

        Loop While IO.File.Exists(Queue_File_Name)

        If first_time_created = 0 Then
            first_time_created = -1
            Lower_created_file_number = Sms_position
        End If
        Higher_created_file_number = Sms_position

        Return Queue_File_Name

    End Function

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

End Class
