Imports SOLTEREL

''' <summary>
''' Sign-in under security, the main menu's Help, Dashboard and printing a report; Toolbox >
''' Navigate. The job's name is job.txt's second line, its input the lines after it.
''' </summary>
Module Toolbar_Steps
    Private ReadOnly Property Job As String()
        Get
            Return CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        End Get
    End Property

    ''' <summary>The start's password window: each input line typed as a password and entered, until one is taken.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Navigate Then ' the button that the next input line names
            Dim choice = window.Controls.Find(Job(2 + navigated), True).First()
            navigated += 1
            window.BeginInvoke(New MethodInvoker(Sub() Click_On(choice)))
            Return True
        End If
        If Job.ElementAtOrDefault(1) = "dashboard" Then Return TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Dashboard_Analysing_Records ' they close themselves when done
        If Job.ElementAtOrDefault(1) <> "password" OrElse TypeOf window IsNot Password_Access Then Return False
        Dim access = CType(window, Password_Access)
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 For Each typed In Job.Skip(2)
                                                     If access.IsDisposed Then Exit For
                                                     Say("PASSWORD " & typed)
                                                     access.passwrd.Text = typed
                                                     access.btn_Enter.PerformClick()
                                                 Next
                                             End Sub))
        Return True
    End Function

    Private navigated As Integer

    ''' <summary>The Registry's Toolbox > Navigate, then that of the Rosters it opens; after each, the windows open (hidden ones marked).</summary>
    Public Sub Navigate_From_Registry()
        Dim windows = Sub() Say("WINDOWS " & String.Join("|", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & If(f.Visible, "", " hidden"))))
        Dim registry = Opened(Of Registry_Church)()
        Click_On(registry.ToolStripDropDownButton_Toolbox, registry.ToolStripMenuItem_Navigate)
        Pump(10)
        windows()
        Roster_Steps.Press(Opened(Of Rosters)().ToolStripMenuItem_Navigate) ' as the Roster steps press its toolbar, which its tabs touch by a few pixels
        Pump(10)
        windows()
    End Sub

    ''' <summary>After signing in (the entry opened first was job line 1): opens main-menu entry 2, the family search.</summary>
    Public Sub Signed_In()
        Say("LEVELS security " & security_level(0) & " add " & security_level(1) & " files " & security_level(2))
        Main_Menu_Activate_Program(2)
        Pump(5)
    End Sub

    ''' <summary>Dashboard: prints the church figures' rows (name|value|value) as its first page shows them.</summary>
    Public Sub Dashboard_Figures()
        Dim board = Opened(Of Dashboard)()
        Pump(5)
        For Each row As DataGridViewRow In board.Church_Info.Rows
            Say("FIGURE " & String.Join("|", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue))))
        Next
    End Sub

    ''' <summary>Help: the toolbar's Help button (its topic number shown first, as Display_Help_ID.Dat asks), then Getting Started.</summary>
    Public Sub Help()
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Say("HELP " & menu.Tag & " " & root_path & Help_file)
        menu.Btn_Help_File.PerformClick()
        Pump(3)
        menu.Getting_Started_Menu.PerformClick()
        Pump(3)
        menu.Cloud_Syn_Now.PerformClick()
        Pump(3)
    End Sub
End Module
