' Records a voice message into a fixed temporary WAV in the local settings folder, lets the user
' play it back, and saves it under a description. Record deletes any earlier temporary file and
' starts the recorder with only Stop enabled; Stop ends recording and re-enables Play, Save and
' the other controls. Save needs a non-blank description and an existing temporary file; it copies
' the file to the first unused numbered name in Audio_Path and adds a row to tbl_audio_note. The
' mem_ fields and Audio_file are shared between Record and Save, and Save clears the mem_ fields.
Imports System.IO.File
Imports System.IO
Imports System.String
Imports System.Math

Public Class Editor_Audio_Record

    Private Audio_file As String
    Private mem_File_Recorded As String
    Dim mem_file_name As String
    Dim mem_description As String
    Dim resave_memory As Integer
    Dim mem_file As String
    Dim AudioRecorder As New Argus.Audio.Recording

    Private Sub Btn_Record_Click(sender As Object, e As EventArgs) Handles Btn_Record.Click
        Try

            '^^^^^^^^^^^^^^^^^^^ record a new name / create new file name ^^^^^^^^^^^^^^^^^^^^
            Dim mem_file_name_new As String = ""
            resave_memory = 0
            ' Only a blank mem_file_name lets the mem_ fields be reset from Audio_file. After a
            ' save clears them, the next Record copies the last saved path into mem_file_name, so
            ' later Records leave these fields unchanged.
            If Len(Strings.Trim(mem_file_name)) > 0 Then
                resave_memory = -1
            End If

            '^^^^^^^^^ If file was played then changed no further changes are lost ^^^^^^^^^^
            If resave_memory = 0 Then
                mem_file = mem_file_name_new
                mem_file_name = Audio_file
                mem_File_Recorded = Audio_file
            End If

            '^^^^^^^^^^^^^^^^^^^^ enable disable all control but stop button ^^^^^^^^^^^^^^^^

            Label4.Enabled = False
            ' Everything but Stop is disabled while recording, so Play and Save cannot touch the
            ' temporary file until Stop runs.
            Audio_Description.Enabled = False
            Button3.Enabled = False
            Btn_Play.Enabled = False
            btn_Stop.Enabled = True
            btn_close.Enabled = False
            Btn_Record.Enabled = False
            Btn_Save.Enabled = False

            ''save recording to the local settings folder ready for play and save
            If File.Exists(local_setting_path & "Temp_Audio.Wav") = True Then
                File.Delete(local_setting_path & "Temp_Audio.Wav")
            End If

            ' Each recording uses the same fixed name, so at most one unsaved recording exists at
            ' a time.
            AudioRecorder.Filename = local_setting_path & "Temp_Audio.Wav"

            AudioRecorder.StartRecording()


            '^^^^^^^^^^^^^^^^^^^^^ enable the progress bar ^^^^^^^^^^^^^^^^^
            ProgressBar1.Enabled = True
            ' Marquee style shows ongoing activity without a known end, because the recording
            ' length is open.
            ProgressBar1.Style = ProgressBarStyle.Marquee

            Label1.Enabled = True


        Catch ex As Exception
            err("Audio recorder record", ex, "", 0)
        End Try


    End Sub

    Private Sub btn_Stop_Click(sender As Object, e As EventArgs) Handles btn_Stop.Click
        Try


            '^^^^^^^^^^^^^^^^^^^ stop the recording ^^^^^^^^^^^^^^
            AudioRecorder.StopRecording()


            '^^^^^^^^^^^^^^^^^^^ stop progress bar ^^^^^^^^^^^^^^
            ProgressBar1.Enabled = False
            Label1.Enabled = False
            ProgressBar1.Style = ProgressBarStyle.Blocks

            '^^^^^^^^^^^ turn on / off button according to circumstances ^^^^^^^^^^^^^

            Panel2.Enabled = True
            btn_Stop.Enabled = False
            btn_close.Enabled = True
            Btn_Record.Enabled = True
            Btn_Play.Enabled = True
            Btn_Save.Enabled = True

            Label4.Enabled = True
            Audio_Description.Enabled = True
            Button3.Enabled = True

        Catch ex As Exception
            err("Audio recorder stopped", ex, "", 0)
        End Try

    End Sub

    Private Sub Editor_Audio_Record_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing in FormClosing releases the form and its controls, including the recorder
        ' field, each time the window closes.
        Dispose()
    End Sub

    Private Sub Editor_Audio_Record_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Audio_Description.Focus()
    End Sub

    Private Sub Editor_Audio_Record_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' One call runs before the controls are created and the other after, so both sides of
        ' InitializeComponent are covered.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub Editor_Audio_Record_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)


        Catch ex As Exception
            err("Audio recorder load event", ex, "", 0)
        End Try
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub File_Name_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub Btn_Play_Click(sender As Object, e As EventArgs) Handles Btn_Play.Click
        Try
            ' With no recording yet, Play does nothing and shows no message.
            If File.Exists(local_setting_path & "Temp_Audio.Wav") = False Then
                Exit Sub
            End If
            '^^^^^^^^^^^^^^^^^^^^^^^^ play the music file ^^^^^^^^^^^^^^^^^^^^

            Dim aPlayer As New System.Media.SoundPlayer
            aPlayer.SoundLocation = local_setting_path & "Temp_Audio.Wav"
            ' Load reads the WAV synchronously, and Play then starts playback asynchronously, so
            ' the form stays responsive.
            aPlayer.Load()
            aPlayer.Play()

        Catch ex As Exception
            err("Audio recorder play", ex, "", 0)
        End Try

    End Sub

    Private Sub WaveView1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Try
            Dim File_Name As String = ""
            ' A description that is empty or only spaces is rejected, because it is stored as the
            ' note's description.
            If Len(Strings.Trim(Audio_Description.Text)) = 0 Then
                MsgBox("Please enter an audio description for this new recording, you are allowed up to 40 characters to describe the message", vbInformation, Pc)
                Audio_Description.Focus()
                Exit Sub
            End If
            If File.Exists(local_setting_path & "Temp_Audio.Wav") = False Then
                MsgBox("Please record a message first before saving it", vbInformation, Pc)
                Exit Sub
            End If


            ' Names are probed from 1 upward and the first free one is taken; with 1.wav and 2.wav
            ' present, the new file becomes 3.wav. File_Name stays empty only when no free name is
            ' found.
            For x = 1 To 10000
                If File.Exists(Audio_Path & x & ".wav") = False Then
                    Audio_file = Audio_Path & x & ".wav"
                    File_Name = x & ".wav"
                    Exit For
                End If
            Next

            ' The temporary file is copied, not moved, so it stays in the local settings folder
            ' until the next Record deletes it.
            File.Copy(local_setting_path & "Temp_Audio.Wav", Audio_file)

            Btn_Save.Enabled = False
            Btn_Play.Enabled = False

            If Len(File_Name) > 0 Then
                ' The row is written in order: open the table, add a row, set both columns, update
                ' the row, then save the table.
                OpenGSE("tbl_audio_note")
                AddRowGSE()
                RowDataGSE("File_Name", File_Name)
                RowDataGSE("Description", Strings.Trim(Audio_Description.Text))
                UpdateRowGSE()
                SaveGSE()
                Panel2.Enabled = False
                MsgBox("Recording has been saved under the description " & Strings.Trim(Audio_Description.Text), vbInformation, Pc)
                pass1 = -1
                ' Clearing the description and the mem_ fields readies the form for the next
                ' recording.
                Audio_Description.Text = ""
                mem_file = ""
                mem_file_name = ""
                mem_File_Recorded = ""
                Cloud_Audio_Change_Change_Update()
            Else
                MsgBox("Currently no recordings exists to be saved", vbInformation, Pc)
            End If

        Catch ex As Exception
            err("Audio recorder save", ex, "", 0)
        End Try

    End Sub

    Private Sub Editor_Audio_Record_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Audio_Description.Focus()
    End Sub
End Class
