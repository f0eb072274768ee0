' Lets the user choose two display options that persist as marker files under local_setting_path,
' and open help topics by numeric ID. Load sets the radio buttons from whether each marker file
' exists. Once the form is shown, checking one radio of a pair writes that file and checking the
' other deletes it. The loaded flag stops those writes and deletes while Load is still restoring
' the saved state.
Imports System.IO

Public Class Help_Display
    ''' <summary>
    ''' Stays 0 through Load and becomes -1 in Shown, so the CheckedChanged handlers skip file
    ''' changes caused by Load setting Checked.
    ''' </summary>
    Dim loaded As Integer
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
 
    End Sub

    Private Sub Help_Display_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
     End Sub

    Private Sub Help_Display_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Only whether the file exists matters; its timestamp content is never read here.
        If File.Exists(local_setting_path & "Display_Help_ID.Dat") = True Then
            RadioButton2.Checked = True
        End If

        If File.Exists(local_setting_path & "Visitation_Display.Dat") = True Then
            RadioButton3.Checked = True
        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If Len(Trim(Help_id_In.Text)) = 0 Then
            MsgBox("Please enter Help ID first", vbInformation, Pc)
            Exit Sub
        End If


        ' HelpNavigator.TopicId opens the topic whose numeric ID is the trimmed text, with
        ' Startup_Background as the help's parent.
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, Trim(Help_id_In.Text))


    End Sub

    Private Sub Help_id_In_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Help_id_In.KeyDown
        ' Key code 13 is Enter, which goes through Button2 so the empty-ID check still runs.
        If e.KeyCode = 13 Then
            Button2.PerformClick()
        End If
    End Sub

    Private Sub Help_id_In_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Help_id_In.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Help_id_In_TextChanged(sender As System.Object, e As System.EventArgs) Handles Help_id_In.TextChanged

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If loaded <> 0 Then

            ' Creates or overwrites the marker file; Load checks only that it exists.
            Dim local As New StreamWriter(local_setting_path & "Display_Help_ID.Dat")
            local.WriteLine(Now())
            local.Close()
            local.Dispose()
        End If
        End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        If File.Exists(local_setting_path & "Display_Help_ID.Dat") = True Then
            File.Delete(local_setting_path & "Display_Help_ID.Dat")
        End If

    End Sub

    Private Sub Help_Display_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub Btn_Move_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Move.Click
        ' Val returns 0 for empty or non-numeric text, so "" becomes 1 and "41" becomes 42 before
        ' that topic is shown.
        Help_id_In.Text = Val(Help_id_In.Text) + 1
        Button2.PerformClick()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Nothing stops the ID going below 1: "1" becomes 0, and "" becomes -1, which is still
        ' passed on as a topic ID.
        Help_id_In.Text = Val(Help_id_In.Text) - 1
        Button2.PerformClick()

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        If File.Exists(local_setting_path & "Visitation_Display.Dat") = True Then
            File.Delete(local_setting_path & "Visitation_Display.Dat")
        End If
    End Sub


    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If loaded <> 0 Then

            Dim local As New StreamWriter(local_setting_path & "Visitation_Display.Dat")
            local.WriteLine(Now())
            local.Close()
            local.Dispose()

        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' ShowDialog blocks until that form closes, so the message appears only afterward.
        Analysing_and_Fix_Issues.ShowDialog()
        MsgBox("Analyses Complete!", vbInformation, Pc)
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Only sets the shared flag; nothing on this form reads it.
        Show_Cloud_time = True
    End Sub
End Class
