' Turns the recipients ticked in two shared grids into individual queued SMS files, then logs the
' batch as a history entry. Load copies a return id and schedule values from the shared Pass
' variables. Shown then does all the work in one pass, writing one nine-line .Qsm file for each
' ticked row of the main grid and of the tracking grid, each under a fresh number from
' Find_file_Name. The last number used is saved to Sms_position.dat so later runs continue the
' sequence, and the global lowest and highest created numbers record the range this run produced.
' The form closes itself when done.
Imports System.Windows.Forms.Label
Imports TXTextControl
Imports System.Data.OleDb
Imports System.IO

Public Class Pickup_Plus_Bulk_SMS_Create
    ''' <summary>
    ''' Format for queue file numbers: eight zero-padded digits. The optional decimals never appear
    ''' because the position is a whole number, so 42 becomes 00000042.
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' Zero until Find_file_Name first loads the saved position from disk, then -1, so the file is
    ''' read only once per form.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Last queue number handed out; it is read from and written back to Sms_position.dat.
    ''' </summary>
    Dim Sms_position As Integer

    Dim Return_id As String

    Dim message_Variable As String

    Dim Schedule_Time As String
    Dim Schedule_Display As String
    Dim Schedule_Send As String
    Dim Schedule_Time_picker As String
    Dim Schedule_Date_picker As String

    ''' <summary>
    ''' Zero until the first name is produced, so Lower_created_file_number is set only for the
    ''' first file of this run.
    ''' </summary>
    Dim first_time_created As Integer

    Private Sub Email_Send_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the selector that picks the grid column layout, so the next opening starts at
        ' layout 0.
        Pickup_Adult_Send_option = 0
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Public Sub New()

        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cleared before any file is made so the range covers only this run; Find_file_Name fills
        ' them in.
        Lower_created_file_number = 0
        Higher_created_file_number = 0

        ' Values handed over by the opener through the shared Pass variables; each one is written
        ' unchanged into every queue file.
        Return_id = PassB
        Schedule_Display = PassC
        Schedule_Send = PassD
        Schedule_Time_picker = PassE
        Schedule_Date_picker = PassF


    End Sub


    Private Sub Email_Send_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim delay1 As Integer
        Dim searcher As Integer
        Dim Max_Count As Integer

        Dim file As String
        Dim Sms_Name As String
        Dim Sms_Mobile As String

        Dim Sms_Email_Memory() As String

        Dim Sms_surname As String
        Dim Sms_Firstname As String

        Dim Current_Message As String

        Dim Minimum_Sms_Option As Integer
        Dim Sms_Count As Integer

        Dim error_message As String

        Dim delay_ms As Integer

        Dim Sms_Checked As Integer

        Try


            Application.DoEvents()
            CursorBusy()

            ' Line breaks become URL-encoded CR LF before any file is written, so each message
            ' fits on one line of the queue file; the history entry later receives this encoded
            ' text too.
            Sms_Message_Memory = Replace(Sms_Message_Memory, vbCrLf, "%0D%0A")


            message_Variable = ""

            ' Deadline for the closing wait loop, one unit past the current timer() value.
            delay1 = timer() + 1


            ' Counts the ticked rows in both grids to size the progress bar; the tracking grid is
            ' tested against -1, the numeric form of True.
            For searcher = 0 To Datagridview_Global.RowCount - 1
                If (Datagridview_Global.Item(0, searcher).Value = True) Then
                    Max_Count = Max_Count + 1
                End If
            Next

            For searcher = 0 To Tracking_Datagridview_Global.Rows.Count - 1

                If Tracking_Datagridview_Global.Rows(searcher).Cells(0).Value = -1 Then
                    Max_Count = Max_Count + 1
                End If
            Next

            delay_ms = 100


            Current_Message = ""

            ' Both locals are still zero here, so the message is written as is.
            If Minimum_Sms_Option = 0 And Sms_Count = 0 Then
                Current_Message = Sms_Message_Memory
            Else
                message_Variable = Sms_Message_Memory
            End If

            ProgressBar1.Maximum = Max_Count

            Sms_Checked = 0
            ' One slot per grid row; slots of unticked rows stay empty and are skipped when the
            ' history is written.
            ReDim Sms_Email_Memory(Datagridview_Global.RowCount - 1)

            For searcher = 0 To Datagridview_Global.RowCount - 1


                If (Datagridview_Global.Item(0, searcher).Value = True) Then

                    file = Find_file_Name()

                    Sms_Name = ""
                    Sms_Mobile = ""
                    Sms_surname = ""
                    Sms_Firstname = ""


                    ' Picks the column layout of the shared grid. Layouts 0 and 1 read the mobile
                    ' from column 3 and layout 2 from column 2; surname and first name come from
                    ' columns 1/2, 5/4 or 4/3. Any other value leaves all fields blank.
                    Select Case Pickup_Adult_Send_option
                        Case 0

                            Sms_Mobile = Fix_Mobile_Number(Datagridview_Global.Item(3, searcher).Value.ToString)
                            Sms_surname = Datagridview_Global.Item(1, searcher).Value.ToString
                            Sms_Firstname = Datagridview_Global.Item(2, searcher).Value.ToString
                            Sms_Name = Sms_surname + " " + Sms_Firstname


                        Case 1
                            Sms_Mobile = Fix_Mobile_Number(Datagridview_Global.Item(3, searcher).Value.ToString)
                            Sms_surname = Datagridview_Global.Item(5, searcher).Value.ToString
                            Sms_Firstname = Datagridview_Global.Item(4, searcher).Value.ToString
                            Sms_Name = Sms_surname + " " + Sms_Firstname

                        Case 2
                            Sms_Mobile = Fix_Mobile_Number(Datagridview_Global.Item(2, searcher).Value.ToString)
                            Sms_surname = Datagridview_Global.Item(4, searcher).Value.ToString
                            Sms_Firstname = Datagridview_Global.Item(3, searcher).Value.ToString
                            Sms_Name = Sms_surname + " " + Sms_Firstname

                    End Select

                    Sms_Email_Memory(searcher) = Sms_Name + " (" + Sms_Mobile + ")"

                    ' The line order below is the queue file layout: return id, surname, first
                    ' name, schedule display, message, mobile, schedule send value, time, date.
                    Dim outputfile As New StreamWriter(file)

                    outputfile.WriteLine(Return_id)
                    outputfile.WriteLine(Sms_surname)
                    outputfile.WriteLine(Sms_Firstname)

                    outputfile.WriteLine(Schedule_Display)


                    outputfile.WriteLine(Current_Message)
                    outputfile.WriteLine(Sms_Mobile)
                    outputfile.WriteLine(Schedule_Send)

                    outputfile.WriteLine(Schedule_Time_picker)
                    outputfile.WriteLine(Schedule_Date_picker)


                    outputfile.Close()
                    outputfile.Dispose()

                    message_Variable = Sms_Message_Memory

                    Sms_Checked = Sms_Checked + 1

                    ' The bar shows files written so far; Create_tracking_sms continues from this
                    ' count.
                    ProgressBar1.Value = Sms_Checked
                    ProgressBar1.Refresh()

                    Application.DoEvents()

                End If
            Next

            ProgressBar1.Refresh()
            Application.DoEvents()


            ' Tracking copies continue the count, so the bar reaches Max_Count.
            Create_tracking_sms(Sms_Checked)

            ' Only main-grid names are passed, so the history lists those recipients.
            Create_HistoryRecord_of_Sms(Sms_Checked, Sms_Email_Memory)


            delay_ms = 200

            ' Saves the last number used so the next run's Find_file_Name starts after it.
            Dim outputfile1 As New StreamWriter(Sms_Data_Path + "Sms_position.dat")

            outputfile1.Write(Sms_position)
            outputfile1.Close()
            outputfile1.Dispose()


            ' Keeps the window responsive until timer() passes the deadline; the second test also
            ' ends the loop if timer() drops below the starting value. If the work took longer
            ' than the deadline, the loop ends at once.
            Do While delay1 >= timer() And timer() >= delay1 - 1
                Application.DoEvents()
            Loop

            Me.Close()

            CursorFree()
        Catch ex As Exception
            error_message = ""
            Error_Control.err("Pickup SMS send window shown", ex, error_message, 0)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one queue file per ticked tracking-grid row in the same nine-line layout, except that
    ''' the first name comes before the surname and the message is prefixed with (Tracking). cnt
    ''' starts at the number of main files so the progress bar continues; it is passed by value, so
    ''' the caller's count is unchanged.
    ''' </summary>
    Sub Create_tracking_sms(cnt As Integer)

        Dim Current_Message As String

        Dim Searcher As Integer
        Dim file As String

        Dim Sms_Mobile As String
        Dim Sms_Firstname As String
        Dim Sms_surname As String

        Dim error_message As String
        Current_Message = "(Tracking)" + Sms_Message_Memory

        Try

            For Searcher = 0 To Tracking_Datagridview_Global.RowCount - 1

                If (Tracking_Datagridview_Global.Item(0, Searcher).Value = True) Then

                    file = Find_file_Name()

                    Sms_Mobile = Fix_Mobile_Number(Tracking_Datagridview_Global.Rows(Searcher).Cells(3).Value.ToString)
                    Sms_Firstname = Tracking_Datagridview_Global.Rows(Searcher).Cells(2).Value.ToString
                    Sms_surname = Tracking_Datagridview_Global.Rows(Searcher).Cells(1).Value.ToString

                    Dim outputfile As New StreamWriter(file)

                    outputfile.WriteLine(Return_id)
                    outputfile.WriteLine(Sms_Firstname)
                    outputfile.WriteLine(Sms_surname)
                    outputfile.WriteLine(Schedule_Display)
                    outputfile.WriteLine(Current_Message)
                    outputfile.WriteLine(Sms_Mobile)
                    outputfile.WriteLine(Schedule_Send)

                    outputfile.WriteLine(Schedule_Time_picker)
                    outputfile.WriteLine(Schedule_Date_picker)

                    outputfile.Close()
                    outputfile.Dispose()


                    cnt = cnt + 1
                    ProgressBar1.Value = cnt
                    Application.DoEvents()


                End If

            Next

        Catch ex As Exception
            error_message = ""
            Error_Control.err("Pickup SMS send create tracking SMS", ex, error_message, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Builds a rich-text summary in Sms_Tracking_Text (a bold timestamp header, then the message,
    ''' then the recipient list), trims the history table, adds a row with a new id and saves the
    ''' text as that id plus .sms in the history folder.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Sms(cnt As Integer, tracking_name_memory As String())

        Dim History_Message As String

        Dim Searcher As Integer
        Dim history_id As Integer
        Dim new_history_id As Integer
        Dim Data_Path As String

        Dim error_message As String

        Try

            History_Message = ""

            Sms_Tracking_Text.Text = ""
            Sms_Tracking_Text.Selection.Start = 0

            Sms_Tracking_Text.Selection.FontName = "Arial"
            Sms_Tracking_Text.Selection.FontSize = 220
            Sms_Tracking_Text.Selection.Bold = True

            History_Message = History_Message + "SMS Message Sent to SMS Queue at: " & Current_Long_Date_Time() & Carriage_R

            Sms_Tracking_Text.Selection.Text = History_Message
            Sms_Tracking_Text.Selection.Bold = False

            History_Message = ""

            History_Message = History_Message + Carriage_R
            History_Message = History_Message + Sms_Message_Memory
            History_Message = History_Message + Carriage_R_D


            Sms_Tracking_Text.Selection.Text = History_Message

            Sms_Tracking_Text.Selection.Bold = False

            Sms_Tracking_Text.Selection.FontSize = 220

            History_Message = "SMS Sent To -" + Carriage_R


            For Searcher = 0 To UBound(tracking_name_memory)

                If Len(tracking_name_memory(Searcher)) > 0 Then

                    History_Message = History_Message + tracking_name_memory(Searcher) + Carriage_R

                End If

            Next

            History_Message = History_Message + Carriage_R
            Sms_Tracking_Text.Selection.Text = History_Message


            OpenSE("qry_sms_history")

            ' Caps the table: rows from index 200 up to MaxRowSE are deleted along with their .sms
            ' files.
            If MaxRowSE > 200 Then

                For Searcher = 200 To MaxRowSE

                    history_id = ViewSE("history_id", Searcher)

                    If (Dir(Sms_History_Path + Trim(Str(history_id)) + ".sms", FileAttribute.Normal) <> "") Then
                        Kill(Sms_History_Path + Trim(Str(history_id)) + ".sms")
                    End If
                    DeleteRowSE(Searcher)
                Next

            End If

            ' A row is added only when get_unique_id returns -1 and supplies a new id in
            ' new_history_id.
            If get_unique_id(new_history_id, 55) = -1 Then

                AddRowSE()

                RowDataSE("history_id", new_history_id)
                RowDataSE("record", Now())
                UpdateRowSE()
            End If

            ' A failed save goes to the outer handler, so the formatted text file below is not written.
            Try
                SaveSE()

            Catch ex As Exception
                Throw
            End Try


            ' The file name matches the history_id of the new row, which links the saved text to
            ' its record.
            Data_Path = Sms_History_Path + Trim(Str(new_history_id)) + ".sms"
            Sms_Tracking_Text.Save(Data_Path, StreamType.RichTextFormat)


        Catch ex As Exception
            error_message = ""
            Error_Control.err("Pickup SMS send create history", ex, error_message, 0)

        End Try


    End Sub

    ''' <summary>
    ''' Returns the next unused queue file path; it only checks names, and the caller creates the
    ''' file. Example: if Sms_position.dat holds 41, the first candidate is 00000042.Qsm, and if
    ''' that exists 00000043.Qsm is tried next. Without the .dat file, numbering starts at 2.
    ''' </summary>
    Private Function Find_file_Name() As String

        Dim Sms_File_Name As String

        Dim outputfile As StreamReader

        If First_time = 0 Then
            If File.Exists(Sms_Data_Path + "Sms_position.dat") Then
                outputfile = New StreamReader(Sms_Data_Path + "Sms_position.dat")

                ' The saved text is converted to Integer on assignment.
                Sms_position = outputfile.ReadLine
                outputfile.Close()
                outputfile.Dispose()
            Else
                Sms_position = 1
            End If

            First_time = -1
        End If


        Do

            Sms_position = Sms_position + 1

            ' Wraps after eight digits: 99999999 plus 1 gives 1, so names stay eight digits long.
            If Sms_position > 99999999 Then
                Sms_position = 1
            End If

            Sms_File_Name = Sms_To_Send_Path + Sms_position.ToString(fmt) + ".Qsm"

        Loop Until File.Exists(Sms_File_Name) = False

        If first_time_created = 0 Then
            first_time_created = -1
            Lower_created_file_number = Sms_position
        End If

        ' Updated on every call, so it always holds the latest number handed out.
        Higher_created_file_number = Sms_position

        Return Sms_File_Name

    End Function

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub


End Class
