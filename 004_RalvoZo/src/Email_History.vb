''' <summary>
''' Shows the history of sent Email messages as a list of send dates, and lets the user view, print
''' or delete each one or open the SMS log. The dates live in a random-access file of 30-character
''' records used as a ring of slots, and a separate position file names the newest slot. Each list
''' item carries its slot number, which also names that message's .eml file in History_path.
''' Selecting an item loads that file into the text control. Deleting blanks the slot's date and
''' removes the .eml file, so later loads skip it.
''' </summary>
Public Class Email_History

    Private Sub Email_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()
    End Sub

    Sub New()
        ' The auto scale mode is set before the designer builds the controls, and the rescale runs
        ' after them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Structure Sms_log_Date
        <VBFixedString(30)> Public Date_Done As String
    End Structure
    ''' <summary>
    ''' Zero until the first Shown event and -1 after it, so the empty-history message appears only
    ''' once.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Email_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Sms_Logdate As Sms_log_Date
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim temp_rec_a As String
        Dim temp_rec_b As String
        Dim Exit_now As Integer
        '
        Try
            temp_rec_a = ""

            ' Without the position file nothing is listed, and the Shown handler then reports that
            ' no records exist.
            If System.IO.File.Exists(History_path & "Email_History_pos.dat") = True Then
                Dim FileReader As New System.IO.StreamReader(History_path & "Email_History_pos.dat")
                ' The first line is converted to the number of the newest slot; a non-numeric line
                ' raises an error that the Catch handles.
                I = FileReader.ReadLine
                FileReader.Close()
                FileReader.Dispose()
            Else
                Exit Sub
            End If


            Sms_Logdate.Date_Done = Now
            FileOpen(1, History_path & "Email_History_Date.dat", OpenMode.Random, OpenAccess.Read, , Len(Sms_Logdate))
            ' J is the record count, the file length divided by the 30-byte record size; K counts
            ' the slots visited so the scan stops after J of them.
            J = CInt(LOF(1) / 30)
            K = 0
            ' Walks from the newest slot back to slot 1, then wraps to slot 200 and goes down to
            ' I+1. With I = 50 and J = 60, slots 50 to 1 are read, then slots 200 down to 191.
            For R = I To 1 Step -1
                FileGet(1, Sms_Logdate, R)
                temp_rec_b = Sms_Logdate.Date_Done
                ' Slots that are deleted or never written hold only spaces or null characters and
                ' are skipped, but they still count toward K.
                If Len(Trim(Replace(temp_rec_b, Chr(0), ""))) > 0 Then
                    temp_rec_a = Convert_Short_Date_Time(temp_rec_b)
                    ' The slot number R is stored with the item, and ListItemD later reads it back
                    ' to find the .eml file.
                    ListBuild(Email_list, temp_rec_a, R)
                End If
                K = K + 1
                If K = J Then
                    ' Marks that all J records were visited, so the wrap-around loop is skipped.
                    Exit_now = -1
                    Exit For
                End If
            Next R

            If Exit_now = 0 Then
                For R = 200 To I + 1 Step -1
                    FileGet(1, Sms_Logdate, R)
                    temp_rec_b = Sms_Logdate.Date_Done
                    If Len(Trim(Replace(temp_rec_b, Chr(0), ""))) > 0 Then
                        temp_rec_a = Convert_Short_Date_Time(temp_rec_b)
                        ListBuild(Email_list, temp_rec_a, R)
                    End If
                    K = K + 1
                    If K = J Then
                        Exit For
                    End If
                Next R
            End If
            FileClose(1)
            ' Selecting the first item raises SelectedIndexChanged, which loads that message.
            If Email_list.Items.Count > 0 Then Email_list.SelectedIndex = 0

        Catch ex As Exception
            ' Releases file number 1 in case the failure happened while it was open.
            FileClose(1)
            err("SMS History Load sub", ex)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_list.SelectedIndexChanged
        Dim temp_rec_a As String
        Try
            Dim Email_text_file As String
            Dim Email_View_path As String
            Dim temp_subject As String
            '
            temp_rec_a = ""
            Email_Text.Text = ""
            If Email_list.SelectedIndex > -1 Then
                temp_subject = ""
                '
                Email_text_file = History_path & Trim(Str(ListItemD(Email_list, Email_list.SelectedIndex))) & ".eml"
                '
                Email_View_path = Email_Retrieve_View_Path
                ' A missing .eml file leaves the text box empty and the subject unchanged.
                If System.IO.File.Exists(Email_text_file) = True Then
                    '
                    Load_In_Email(Email_Text, Email_text_file, temp_subject, Email_View_path)
                    '

                    subject.Text = temp_subject
                    '
                End If
            End If
        Catch ex As Exception
            err("Email History load email", ex)
        End Try
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim record_pos As Integer
        Try
            If Email_list.SelectedIndex > -1 Then
                record_pos = ListItemD(Email_list, Email_list.SelectedIndex)
            Else
                MsgBox("Please select an item to delete first", 64, pc)
                Exit Sub
            End If
            ' Slot 0 is never a record number, so nothing is written.
            If record_pos = 0 Then Exit Sub
            If MsgBox("Are you sure you wish to remove this history record of a Email message", vbQuestion + vbYesNo, pc) = MsgBoxResult.No Then Exit Sub

            Dim Sms_Logdate As Sms_log_Date
            Sms_Logdate.Date_Done = Now

            FileOpen(1, History_path & "Email_History_Date.dat", OpenMode.Random, OpenAccess.Write, , Len(Sms_Logdate))
            ' An empty string pads the fixed field with spaces, which the load loop treats as an
            ' empty slot.
            Sms_Logdate.Date_Done = ""
            FilePut(1, Sms_Logdate, record_pos)
            FileClose(1)


            If System.IO.File.Exists(History_path & Trim(Str(record_pos)) & ".eml") = True Then System.IO.File.Delete(History_path & Trim(Str(record_pos)) & ".eml")
            Email_list.Items.Remove(Email_list.SelectedItem)

            Email_Text.Text = ""
            ' Reselecting the first item reloads its message through SelectedIndexChanged.
            If Email_list.Items.Count > 0 Then Email_list.SelectedIndex = 0

        Catch ex As Exception
            err("Email History Delete", ex)
        End Try
    End Sub

    Private Sub Email_History_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Email_Text.Refresh()


    End Sub

    Private Sub Email_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = 0 Then
            loaded = -1
            If Email_list.Items.Count = 0 Then
                MsgBox("Currently no records exist of Email messages being sent from this program", MsgBoxStyle.Information, pc)
            End If
        End If
    End Sub

    Private Sub Btn_print_Click(sender As Object, e As EventArgs) Handles Btn_print.Click
        Try
            Common_All.CursorBusy()
            Email_Text.Print("Pastoral Care Document")
            Common_All.CursorFree()

        Catch ex As Exception
            err("Email History Delete", ex)
        End Try
    End Sub


    Private Sub btn_log_Click(sender As Object, e As EventArgs) Handles btn_log.Click
        Sms_Log.ShowDialog()
    End Sub

    Private Sub Email_Text_Click_1(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    Private Sub Email_Text_ImageMoved(sender As Object, e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageMoved
        Email_Text.Refresh()
    End Sub
End Class
