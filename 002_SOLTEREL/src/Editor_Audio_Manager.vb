''' <summary>
''' Lets the user choose which audio note is attached to a family file, play notes, detach the
''' current one, add new ones by recording or importing, and switch automatic playback on or off.
''' The attached file name arrives in PassA at load, and the outcome goes back through PassA and
''' pass1. pass1 = -1 with a file name means attach it, pass1 = -1 with an empty PassA means detach,
''' and pass1 = 0 means cancel. load_audio_notes fills the list from tbl_audio_note when the form
''' loads, and again after a recording or import succeeds. The loading flag keeps Load's own
''' checkbox change from being saved to Tbl_startup.
''' </summary>
Public Class Editor_Audio_Manager
    ''' <summary>
    ''' Holds -1 while Load runs and 0 afterwards. Audio_note_Active_CheckedChanged saves only when
    ''' this is not -1.
    ''' </summary>
    Dim loading As Integer
    Dim Audio_Note As String

    Private Sub Editor_Audio_Manager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Editor_Audio_Manager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' bring up the help file
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Editor_Audio_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Setting this before the checkbox is ticked keeps the startup setting from being
            ' rewritten. If Load throws before it is reset below, later checkbox changes are not
            ' saved either.
            loading = -1
            LoadHelp(Me)
            ' set audio note form
            Audio_Note = PassA

            ' set the play when opening form
            If Play_audio_note = -1 Then Audio_note_Active.Checked = True

            ' load the audio notes to the list
            load_audio_notes()
            loading = 0
        Catch ex As Exception
            err("Audio manager load", ex, "", 0)
        End Try
    End Sub

    Sub load_audio_notes()

        ' Stays 0 unless the attached note is found in the list, then becomes -1.
        Dim noauto As Integer
        Try
            Audio_Notes.Items.Clear()
            OpenGSV("tbl_audio_note")
            ' Each row adds its description and file_name to the list through ListBuild12.
            For I1 = 0 To MaxrowsGSV
                ' get the values

                Call ListBuild12(Audio_Notes, ViewGSV("description", I1),
                ViewGSV("file_name", I1))
            Next
            noauto = 0
            For I1 = 0 To Audio_Notes.Items.Count - 1

                ' find the note attached to the family
                If UCase(Audio_Note) = UCase(ListItemD12(Audio_Notes, I1)) Then
                    btn_remove.Enabled = True
                    Audio_Notes.SelectedIndex = I1
                    Current.Text = Audio_Notes.SelectedItem.ToString
                    Btn_Play.Enabled = True
                    noauto = -1 'not auto audio note

                    Exit For
                End If
            Next
            ' With no match, Play is disabled and the label says nothing is attached.
            If noauto = 0 Then
                Btn_Play.Enabled = False
                Current.Text = "Currently no Audio notes attached to family file"
            End If
        Catch ex As Exception
            err("Audio manager load records", ex, "", 0)
        End Try
    End Sub

    Private Sub Audio_note_Active_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio_note_Active.CheckedChanged
        If loading <> -1 Then
            Try
                ' Row 0's audio_prompt field stores -1 for on and 0 for off, and Play_audio_note
                ' is kept equal to it.
                OpenGSE("Tbl_startup")

                If Audio_note_Active.Checked = True Then
                    Play_audio_note = -1
                    EditGSE("audio_prompt", 0, -1)
                    SaveGSE()
                Else
                    Play_audio_note = 0
                    EditGSE("audio_prompt", 0, 0)
                    SaveGSE()
                End If
            Catch ex As Exception
                err("Audio manager active chosen", ex, "", 0)
            End Try
        End If
    End Sub

    Private Sub btn_Make_Recording_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Make_Recording.Click
        ' Cloud mode blocks recording before the dialog opens.
        If Cloud_Active = -1 Then
            MsgBox("While in Cloud mode you are unable to make new audio recordings this needs to be done on the church office computer", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' pass1 is cleared first, so the list reloads only if the recorder leaves -1 in it.
        pass1 = 0
        Editor_Audio_Record.ShowDialog()
        If pass1 = -1 Then
            load_audio_notes()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' bring up the help file
        LoadHelpButton(Tag)
    End Sub


    Private Sub Btn_Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Play.Click
        Try
            If Audio_Notes.SelectedIndex > -1 Then
                Dim Filename As String = ListItemD12(Audio_Notes, -1)
                ' play the selected audio note
                If System.IO.File.Exists(Audio_Path & Filename) = False Then
                    MsgBox("This audio file no longer exists with Pastoral Care data files as unable to be played", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' SoundPlayer handles WAV data. Load reads the file synchronously, so a bad file
                ' fails here inside the Try. Play then returns while the sound continues.
                Dim player As New Media.SoundPlayer
                player.SoundLocation = Audio_Path & Filename
                player.Load()
                player.Play()
            Else
                MsgBox("Please select an audio note to play", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception

            err("Audio manager play", ex, "", 0)
        End Try
    End Sub

    Private Sub Audio_Notes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Audio_Notes.DoubleClick
        ' Double-clicking uses the same checks as the Play button.
        Btn_Play.PerformClick()
    End Sub

    Private Sub Audio_Notes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Audio_Notes.GotFocus
        If Audio_Notes.SelectedIndex > -1 Then
            Btn_Play.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection leaves both buttons as they were. They are only enabled here, never
    ''' disabled.
    ''' </summary>
    Private Sub Audio_Notes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio_Notes.SelectedIndexChanged
        If Audio_Notes.SelectedIndex > -1 Then
            Btn_Play.Enabled = True
            btn_remove.Enabled = True
        End If
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' When Read_only_test returns 0, the form stays open and nothing is passed back.
        If Read_only_test() = 0 Then Exit Sub
        If Audio_Notes.SelectedIndex > -1 Then
            ' choose selected audio note
            PassA = ListItemD12(Audio_Notes, -1)
            pass1 = -1
            Me.Close()
        Else
            MsgBox("Please select a audio recording to add to the family file", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        If Read_only_test() = 0 Then Exit Sub
        ' An empty PassA together with pass1 = -1 tells the caller to detach the note.
        PassA = ""
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Current_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Current.Click

    End Sub

    Private Sub btn_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_import.Click
        If Cloud_Active = -1 Then
            MsgBox("While in Cloud mode you are unable to add new audio recordings this needs to be done on the church office computer", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' The list is reloaded only when the import reports success with -1.
        If Import_Audio_file() = -1 Then
            load_audio_notes()
        End If
    End Sub

    ' Button1
    ' Close form
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' set the cancel test
        pass1 = 0
        ' pass1 = 0 tells the caller that nothing changed.
        Me.Close()
    End Sub
End Class
