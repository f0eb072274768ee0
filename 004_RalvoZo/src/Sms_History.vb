' Shows the history of sent SMS messages. On load it reads a position from Sms_History_pos.dat,
' then walks the random-access Sms_History_Date.dat of 30-character date records as a circular
' log. Each non-empty record becomes a list item that carries its record number. Selecting an item
' loads the matching "<record>.sms" file as RTF. Delete blanks that date record and removes the
' .sms file.
Imports System.IO

Public Class Sms_History
    ''' <summary>
    ''' Stays 0 until the first Shown event, then is set to -1 so the empty-history message appears
    ''' only once.
    ''' </summary>
    Private loaded As Integer

    Structure Sms_log_Date
        ''' <summary>
        ''' The fixed 30-character width makes every record the same size, so Len(Sms_log) is the
        ''' record length given to FileOpen, and LOF divided by 30 gives the record count.
        ''' </summary>
        <VBFixedString(30)>
        Dim Date_Done As String
    End Structure
    Private Sub Email_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()

    End Sub
    Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Date_E As String
        Dim X, R, cnt As Integer
        Dim Sms_log As Sms_log_Date
        Dim t1 As String, Fpos As Integer
        Dim temp As Integer
        Try

            Date_E = ""
            ' Without the position file nothing is loaded, the list stays empty, and the Shown
            ' handler reports no records.
            If File.Exists(Startup_Shutdown.History_path + "Sms_History_pos.dat") Then
                Dim reader3 As New StreamReader(Startup_Shutdown.History_path + "Sms_History_pos.dat")
                X = reader3.ReadLine
                reader3.Close()
                reader3.Dispose()
            Else
                Exit Sub
            End If

            Sms_log.Date_Done = Now()


            FileOpen(1, Startup_Shutdown.History_path + "Sms_History_Date.dat", OpenMode.Random, OpenAccess.Read,,
                      Len(Sms_log))


            ' R is the number of records in the file, rounded by CInt; for example, a 6000-byte
            ' file gives 200.
            R = CInt(LOF(1) / 30)

            cnt = 0
            ' The first pass runs from the stored position X down to record 1; if X is 0 this loop
            ' does not run.
            For Fpos = X To 1 Step -1

                FileGet(1, Sms_log, Fpos)
                t1 = Trim(Replace(Sms_log.Date_Done, vbNullChar, ""))
                If Len(t1) > 0 Then
                    Date_E = Convert_Short_Date_Time(t1)
                    Call List_Controls.ListBuild(Sms_list, Date_E, Fpos)
                End If

                cnt += 1
                ' Once all R records have been visited, temp is set to -1, which skips the
                ' wrap-around pass.
                If cnt = R Then
                    temp = -1
                    Exit For
                End If
            Next Fpos
            If temp = 0 Then
                ' The wrap-around pass reads from record 200 down to X+1. With X=5 and R=200, the
                ' first pass reads records 5 to 1 (cnt=5), and this pass reads 200 down to 6 until
                ' cnt reaches 200.
                For Fpos = 200 To X + 1 Step -1
                    FileGet(1, Sms_log, Fpos)
                    t1 = Trim(Replace(Sms_log.Date_Done, vbNullChar, ""))
                    If Len(t1) > 0 Then
                        Date_E = Convert_Short_Date_Time(t1)
                        Call List_Controls.ListBuild(Sms_list, Date_E, Fpos)
                    End If
                    cnt += 1
                    If cnt = R Then Exit For
                Next Fpos
            End If
            FileClose(1)


            If Sms_list.Items.Count > 0 Then Sms_list.SelectedIndex = 0
        Catch ex As Exception
            ' Channel 1 is closed on error so that a later FileOpen on number 1 does not fail
            ' because it is still open.
            FileClose(1)
            Dim str As String = ""
            Call Error_Control.err("SMS History Load sub", ex, str, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sms_list.SelectedIndexChanged
        Dim Pointer As Integer
        Dim Document_Path As String
        Try
            Sms_Text.Text = ""
            If Sms_list.SelectedIndex > -1 Then
                Pointer = Sms_list.SelectedIndex
                ' The list item's data value is the record number, which also names the .sms file.
                Document_Path = Startup_Shutdown.History_path & ListItemD(Sms_list, Pointer) & ".sms"
                If File.Exists(Document_Path) Then
                    Sms_Text.Load(Document_Path, TXTextControl.StreamType.RichTextFormat)
                End If
            End If
        Catch ex As Exception
            Dim str As String = ""
            Call Error_Control.err("SMS History load", ex, str, 0)
        End Try
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Sms_Text.Click

    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Pointer As Integer
        Dim Document_Path As String
        Dim Email_log As Sms_log_Date

        Try
            If Sms_list.SelectedIndex > -1 Then
                ' Pointer holds the record number stored with the item, not its index in the list.
                Pointer = ListItemD(Sms_list, Sms_list.SelectedIndex)
            Else
                MsgBox("Please select an item to delete first", 64, Pc)
                Exit Sub
            End If

            If Pointer = 0 Then Exit Sub

            If MsgBox("Are you sure you wish to remove this history record of a SMS message", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = vbNo Then Exit Sub
            Email_log.Date_Done = Now()

            FileOpen(1, Startup_Shutdown.History_path + "Sms_History_Date.dat", OpenMode.Random, OpenAccess.Write,,
                     Len(Email_log))

            ' Writing an empty date blanks the record, and the load loop skips empty records, so
            ' the entry will not appear again.
            Email_log.Date_Done = ""
            FilePut(1, Email_log, Pointer)
            FileClose(1)
            ' Str puts a leading space before positive numbers; Trim removes it so the name
            ' matches "<n>.sms".
            Document_Path = Startup_Shutdown.History_path + Trim(Str(Pointer)) + ".sms"
            If File.Exists(Document_Path) Then
                File.Delete(Document_Path)
            End If
            Sms_list.Items.Remove(Sms_list.SelectedItem)
            Sms_Text.Text = ""
            If Sms_list.Items.Count > 0 Then Sms_list.SelectedIndex = 0
        Catch ex As Exception
            Dim str As String = ""
            Call Error_Control.err("SMS History Delete", ex, str, 0)
        End Try
    End Sub

    Private Sub Email_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = 0 Then
            loaded = -1
            If Sms_list.Items.Count = 0 Then MsgBox("Currently no records exist of SMS messages being sent from Communicator", MsgBoxStyle.Information, Pc)
        End If

    End Sub

    Private Sub Btn_print_Click(sender As Object, e As EventArgs) Handles Btn_print.Click
        Try
            CursorBusy()
            Sms_Text.Print("Communicator Document")
        Catch ex As Exception
            Dim str As String = ""
            Call Error_Control.err("SMS History Delete", ex, str, 0)
        Finally
            ' Finally restores the cursor even if printing throws.
            CursorFree()
        End Try
    End Sub

    Private Sub btn_log_Click(sender As Object, e As EventArgs) Handles btn_log.Click
        Sms_Log.ShowDialog()
    End Sub
End Class
