''' <summary>
''' Help for the Cloud Host's windows: the F1 key and Help buttons open the topic in the window's Tag
''' from the program's help file (Help_file beside the program).
''' </summary>
Module Help_Setup
    Public Sub LoadHelp(form_me As Form)
        form_me.KeyPreview = True
        If form_me.MaximizeBox Then form_me.Icon = Startup_Background.Icon
        If Len(form_me.Tag) = 0 Then
            MsgBox("Help is yet to be setup on this Window", vbInformation, Pc)
            Exit Sub
        End If
        Help_ID_To_Load = form_me.Tag
    End Sub

    Public Sub LoadHelpButton(id As String)
        If Val(id) = 0 Then
            MsgBox("Help id yet to be installed in this area", vbInformation, Pc)
            Exit Sub
        End If
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
    End Sub

    Public Sub LoadHelpKey(e As KeyEventArgs, id As String)
        If e.KeyCode = Keys.F1 Then LoadHelpButton(id)
    End Sub
End Module
