''' <summary>
''' Opens the help file at root_path &amp; Help_file for a form, a button or an F1 key press, always
''' parenting the help window to Startup_Background; LoadHelp instead records a form's Tag as the
''' topic to load.
''' </summary>
Module Help_Setup
    Public Sub LoadHelp(form_me As Form)
        Dim H As Integer
        ' KeyPreview lets the form see keys such as F1 before its focused control does.
        form_me.KeyPreview = True
        If form_me.MaximizeBox Then form_me.Icon = Main_Menu.Icon
        H = Len(form_me.Tag)

        If H = 0 Then
            MsgBox("Help is yet to be setup on this Window", vbInformation, Pc)
            Exit Sub
        End If

        Help_ID_To_Load = form_me.Tag

    End Sub

    Public Sub load_specific_help(id As String)
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)

    End Sub


    Public Sub LoadHelpButton(id As String)
        ' CInt throws on a non-numeric id, and an id of "0" means no topic has been assigned.
        If CInt(id) = 0 Then
            MsgBox("Help id yet to be installed in this area", vbInformation, Pc)
            Exit Sub
        End If
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
    End Sub


    Public Sub LoadHelpKey(e As KeyEventArgs, id As String)
        If e.KeyCode = Keys.F1 Then
            If CInt(id) = 0 Then
                MsgBox("Help id yet to be installed in this area", vbInformation, Pc)
                Exit Sub
            End If
            Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
        End If
    End Sub

    Public Sub Load_Help_Contents()
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TableOfContents, "")
    End Sub

    Public Sub Load_Help_Index()
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.Index, "")
    End Sub


End Module
