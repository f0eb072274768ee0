''' <summary>
''' Form that lists cloud host log entries and recorded conflicts, loading both from files in
''' Drop_Box_Guest_Info_Folder once the form is shown. A position file gives the number of one log
''' record. Fixed-length records are read from that record back to record 1, then from the last
''' record down to the one after it, so that record is listed first. Each log row is coloured by its
''' message text. Conflict.dat lines are then split on commas into the second grid.
''' </summary>
Public Class Cloud_Log_Available
    Private Sub Cloud_Log_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Cloud_Log_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Common_Scaling.Change_To_Arial_10_Font(Conflict_list)
        Common_Scaling.Change_To_Arial_10_Font(Cloud_Log)


    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Cloud_Log_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loading runs on Shown rather than Load, and DoEvents below lets the form paint before
        ' the files are read.
        load_log_Records()

    End Sub
    Public Sub load_log_Records()
        Dim log_start As Integer
        Dim log_end As Integer
        Dim NoR As Integer

        Try
            Application.DoEvents()

            ' Without the position file no log rows are read, but the conflict file is still
            ' checked.
            If System.IO.File.Exists(Drop_Box_Guest_Info_Folder & "Cloud_Host_Log_Pos.dat") Then
                Dim filename As String = Drop_Box_Guest_Info_Folder & "Cloud_Host_Log_Pos.dat"
                Dim file_reader As New IO.StreamReader(filename)
                ' Only the first line is used; non-numeric text makes CInt throw, which the Catch
                ' handles.
                log_start = CInt(file_reader.ReadLine)

                file_reader.Close()
                file_reader.Dispose()

                Dim log_record2 As New log_info
                log_record2.Log_Date = ""
                log_record2.Log_Message = ""

                ' The record length 330 matches log_info: a 30-character date plus a 300-character
                ' message.
                FileOpen(1, Drop_Box_Guest_Info_Folder & "Cloud_Host_log.dat", OpenMode.Random, OpenAccess.Read, OpenShare.Default, 330)


                ' Record count, e.g. a 3300-byte file gives 10.
                log_end = CInt(LOF(1) / 330)

                NoR = 0
                ' With log_start 4 this reads records 4, 3, 2, 1, which become the first rows.
                For LastRecord = log_start To 1 Step -1
                    NoR += 1
                    FileGet(1, log_record2, LastRecord)
                    ' Records with a blank date are skipped.
                    If Len(Trim(log_record2.Log_Date)) > 0 Then
                        Cloud_Log.Rows.Add(Trim(log_record2.Log_Date), Trim(log_record2.Log_Message))
                        ' "Cloud Update" messages are white if they also say "No Update Required"
                        ' and lemon otherwise; all other messages are light blue.
                        If InStr(log_record2.Log_Message, "Cloud Update") > 0 Then
                            If InStr(log_record2.Log_Message, "No Update Required") > 0 Then
                                Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                            Else
                                Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                            End If
                        Else
                            Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightBlue
                        End If
                    End If

                Next LastRecord

                ' NoR ends equal to log_start, so with 10 records and start 4 this reads 10 down
                ' to 5, after record 1.
                If NoR <> log_end Then
                    For LastRecord = log_end To log_start + 1 Step -1
                        FileGet(1, log_record2, LastRecord)
                        If Len(Trim(Trim(log_record2.Log_Date))) > 0 Then
                            Cloud_Log.Rows.Add(Trim(log_record2.Log_Date), Trim(log_record2.Log_Message))
                            If InStr(log_record2.Log_Message, "Cloud Update") > 0 Then
                                If InStr(log_record2.Log_Message, "No Update Required") > 0 Then
                                    Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.White
                                Else
                                    Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                                End If
                            Else
                                Cloud_Log.Rows(Cloud_Log.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightBlue
                            End If

                        End If
                    Next
                End If

                FileClose(1)

                ' The first row holds the record at log_start.
                If Cloud_Log.Rows.Count > 0 Then
                    Cloud_Log.Rows(0).Selected = True
                End If

            End If
            If System.IO.File.Exists(Drop_Box_Guest_Info_Folder & "Conflict.dat") Then
                Dim filename As String = Drop_Box_Guest_Info_Folder & "Conflict.dat"
                Using SR As New IO.StreamReader(filename)
                    Dim sLine As String
                    While SR.Peek <> -1
                        sLine = SR.ReadLine()
                        Dim PartsOfLine() As String = Split(sLine, ",")
                        ' The second field is shown first; a line without a comma throws, leaving
                        ' earlier rows in place.
                        Conflict_list.Rows.Add(PartsOfLine(1), PartsOfLine(0))

                    End While
                End Using

            End If

        Catch ex As Exception
            ' Releases file number 1 if reading failed while it was open.
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' Fixed string widths keep every record at 330 characters for FileGet.
    ''' </summary>
    Public Structure log_info
        <VBFixedString(30)> Public Log_Date As String
        <VBFixedString(300)> Public Log_Message As String
    End Structure
End Class
