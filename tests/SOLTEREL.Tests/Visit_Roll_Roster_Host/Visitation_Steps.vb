Imports SOLTEREL

''' <summary>The visitation teams, targets and reports, and the Visitation settings, worked as a user works them.</summary>
Module Visitation_Steps

    ''' <summary>The start's own windows, where a loaded machine shows them after the host's start wait: closed as at the start.</summary>
    Private Sub Late_Start_Windows()
        For Each name In {"Getting_Help", "Getting_started"}
            Answers(name) = Sub(f) f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Visitation Management: on Team Management, Add before anyone is chosen (the code says so), then Ann and John added to
    ''' the first team (Ann a second time: the code refuses); targets set for both families; the report "Teams with Personal Information" run and its pages printed.
    ''' </summary>
    Sub Teams(menu As MainMenu)
        Late_Start_Windows()
        Dim pv As Pastoral_Visitation = CType(Open_Area(menu.menu_List0, "Visitation Management"), Pastoral_Visitation)
        pv.Item_list.SelectedIndex = 1
        pv.Visit_Team.SelectedIndex = 0
        Press(pv.btn_visit_add)
        pv.ToolStripButton_Load.PerformClick()
        Wait(500)
        For Each who In {"Ann", "John", "Ann"}
            pv.people.SelectedIndex = pv.people.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().EndsWith(who))
            Press(pv.btn_visit_add)
        Next
        Console.WriteLine("MEMBERS " & String.Join("|", pv.Team_Members.Items.Cast(Of Object)))

        Answers("Visitation_Load_Setup") = Sub(f) CType(f, Visitation_Load_Setup).Btn_ok.PerformClick()
        pv.Item_list.SelectedIndex = 0
        pv.ToolStripButton_Load.PerformClick()
        Dim people As DataGridView = Grid(pv, "Visit_people")
        For row As Integer = 0 To people.Rows.Count - 1
            people.CurrentCell = people.Rows(row).Cells(0)
            people.Rows(row).Selected = True
            Dim target As String = CStr(row + 2)
            Answers("Visitation_Target") = Sub(f)
                                               Dim t = CType(f, Visitation_Target)
                                               t.Visit_Target.Text = target
                                               Press(t.btn_Ok)
                                           End Sub
            Press(pv.btn_Target)
            Wait(500)
        Next
        Console.WriteLine("TARGETS " & String.Join("|", people.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & r.Cells(1).Value)))

        pv.Item_list.SelectedIndex = 2
        pv.Report_tree.SelectedNode = pv.Report_tree.Nodes.Find("R401", True)(0)
        Answers("Pre_Flight_Team_Members") = Sub(f)
                                                     Dim p = CType(f, Pre_Flight_Team_Members)
                                                     For i As Integer = 0 To p.Visit_Team.Items.Count - 1
                                                         p.Visit_Team.SetItemChecked(i, True)
                                                     Next
                                                     Press(p.Btn_ok)
                                                 End Sub
        Answers("Report_Viewer") = Sub(f) Read_Pages(CType(f, Report_Viewer))
        pv.ToolStripButton_Process.PerformClick()
    End Sub

    ''' <summary>Prints each page of the report the viewer shows once it has run, then closes the viewer.</summary>
    Private Sub Read_Pages(viewer As Report_Viewer)
        Dim ran As New Timer With {.Interval = 300} ' polled, so that the viewer's own run (in its Shown) is not held up
        Dim printed As Boolean = False
        AddHandler ran.Tick, Sub()
                                 If Not viewer.Visible Then ran.Stop() : Return
                                 If Not Ready(viewer) Then Return ' until its Shown, which runs the report, has run to its end
                                 If printed Then viewer.Close() : Return ' until the viewer lets itself close
                                 printed = True
                                 Dim n As Integer = 0
                                 For Each page In viewer.Viewer1.Document.Pages
                                     n += 1
                                     Console.WriteLine("PAGE " & n & " " & page.GetText().Replace(vbLf, "|"))
                                 Next
                                 viewer.Close()
                             End Sub
        ran.Start()
    End Sub

    ''' <summary>Visitation settings: a team typed, Sort asked of one team (the code says it needs more), a second team, Sort, Close.</summary>
    Sub Settings(menu As MainMenu)
        Late_Start_Windows()
        Answers("Pastoral_Visitation_Setup") = Sub(f)
                                                       Dim s = CType(f, Pastoral_Visitation_Setup)
                                                       For Each team In {"Elders", "", "Deacons"}
                                                           If team = "" Then Press(s.Btn_sorted) : Continue For
                                                           s.Visit_Team_in.Text = team
                                                           GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.Visit_Team_in, {New KeyEventArgs(Keys.Enter)})
                                                       Next
                                                       Press(s.Btn_sorted)
                                                       Console.WriteLine("SETUP " & String.Join("|", s.Visit_Team.Items.Cast(Of Object)))
                                                       Press(s.Btn_Close)
                                                   End Sub
        Open_Area(menu.menu_List3, "Visitation")
        Wait(1000)
    End Sub
End Module
