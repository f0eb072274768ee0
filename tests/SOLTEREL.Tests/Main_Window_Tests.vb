Imports SOLTEREL

''' <summary>
''' The main window's address book and groups panel. Runs in Start_Host on 002 started from its own start
''' (Start_Tests.Start_Program) and prints what each button hands on.
''' </summary>
Public Class Main_Window_Tests

    <Fact>
    Public Sub The_address_book_finds_filters_and_hands_the_chosen_family_on()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Main_Window_Tests).FullName & " Address_Book_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("FOUND sm: Smith John & Mary", output)
        Assert.Contains("FILTER Active Families: Brown Ann", output)
        Assert.Contains("FILTER Privacy Request by Family: Smith John & Mary", output)
        Assert.Contains("MESSAGE Please select the family you wish to send an email to.", output) ' nothing chosen
        Assert.Contains("MESSAGE Please select the family you wish to send a SMS message to.", output)
        Assert.Contains("MAP 2: Brown Ann 5 Lake Rd", output)
        Assert.Contains("EMAIL Email for the 'Brown Ann' family: Personal Email Brown Ann ann@church.test", output)
        Assert.Contains("SMS SMS for the 'Brown Ann' family: Family Mobile Brown Family  0400999888|Personal Mobile Brown Ann 0400111222", output)
        Assert.Contains("REPORT Brown Ann 2", output)
        Assert.Contains("EDIT new family file 1 ''", output) ' Edit starts the Editor on a new family file
        Assert.Contains("OPENED Brown|Ann", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The Smiths asked for privacy (condition 1); Ann Brown is active, with an email address and a mobile, and a family mobile. Email and SMS with no family chosen, then each button on Ann's family.</summary>
    Public Shared Sub Address_Book_Job(menu As MainMenu)
        Families_Tests.Query("UPDATE [tbl_surname] SET [Condition] = 1 WHERE [Surname_ID] = 1")
        Families_Tests.Query("UPDATE [tbl_address] SET [res_street] = '5 Lake Rd', [family_Mobile] = '0400999888' WHERE [surname_id] = 2")
        Families_Tests.Query("UPDATE [tbl_personal_details] SET [Personal_Email] = 'ann@church.test', [Mobile_Phone] = '0400111222', [Surname_id] = 2 WHERE [Person_ID] = 3")
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                If Map_Answer(dialog) OrElse Send_Answer(dialog) Then Return True
                If dialog.GetType().Name = "MessageBoxForm" Then Return False
                If Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return True ' its own message first
                If Not Groups_Tests.First_Time(dialog) Then Return True
                Select Case dialog.GetType().Name
                    Case "Pastoral_Visitation_Request" : Console.WriteLine("REPORT " & PassA & " " & pass1)
                    Case Else : Return False
                End Select
                dialog.BeginInvoke(New MethodInvoker(AddressOf dialog.Close))
                Return True
            End Function
        menu.Fast_Find.Text = "sm"
        Console.WriteLine("FOUND sm: " & menu.Address_Book.Text)
        For Each choice In {"Active Families", "Privacy Request by Family", "All Families"}
            menu.Address_book_Filter1.SelectedIndex = menu.Address_book_Filter1.FindStringExact(choice)
            Families_Tests.Pump(300)
            Console.WriteLine("FILTER " & choice & ": " & String.Join("|", menu.Address_Book.Items.Cast(Of Object)))
        Next
        For Each button In {"btn_address_email_Click", "btn_address_sms_Click"}
            menu.Address_Book.SelectedIndex = -1 ' the main menu, activated again after a message, reloads its list when its filter changed
            Families_Tests.Handler(menu, button).Invoke(menu, {menu, EventArgs.Empty})
            Families_Tests.Pump(500)
        Next
        For Each button In {"btn_address_map_Click", "btn_address_email_Click", "btn_address_sms_Click", "btn_address_report_Click", "btn_address_edit_Click", "btn_address_open_Click"}
            menu.Address_Book.SelectedIndex = menu.Address_Book.FindStringExact("Brown Ann")
            Families_Tests.Handler(menu, button).Invoke(menu, {menu, EventArgs.Empty})
            Families_Tests.Pump(1000)
            If button <> "btn_address_edit_Click" Then Continue For
            Dim added As Editor = Application.OpenForms.OfType(Of Editor)().Single()
            Console.WriteLine("EDIT new family file " & pass1 & " '" & added.Surname.Text & "'")
            added.Tool_Close.PerformClick()
            Families_Tests.Pump(500)
        Next
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().Last()
        Console.WriteLine("OPENED " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)))
    End Sub

    <Fact>
    Public Sub The_main_windows_groups_panel_lists_a_groups_people_and_hands_the_chosen_one_on()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Main_Window_Tests).FullName & " Groups_Panel_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("GROUPS Choir|Youth", output)
        Assert.Contains("MESSAGE Please select which group you would like to send email to first.", output)
        Assert.Contains("PEOPLE Brown Ann|Smith Mary Total = 2", output)
        Assert.Contains("MAP 1:  12 Hill St", output) ' Mary's family
        Assert.Contains("EDIT Choir: Brown Ann|Smith Mary", output)
        Assert.Contains("OPENED Smith|John,Mary", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The main window's groups panel: Individual Group, Choir (Mary, Ann); email with no group chosen; Mary's family mapped, the group edited, Mary's family opened.</summary>
    Public Shared Sub Groups_Panel_Job(menu As MainMenu)
        Families_Tests.Query("UPDATE [tbl_address] SET [res_street] = '12 Hill St' WHERE [surname_id] = 1")
        For Each setup In {"1, 'Choir'", "2, 'Youth'"}
            Families_Tests.Query("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (" & setup & ")")
        Next
        For Each member In {"1, 2, 1", "1, 3, 2", "2, 1, 1"}
            Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID], [surname_id]) VALUES (" & member & ")")
        Next
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                If Map_Answer(dialog) Then Return True
                If Not Groups_Tests.First_Time(dialog) Then Return True
                If TypeOf dialog Is Group_Edit Then
                    Console.WriteLine("EDIT " & Group_List_Description & ": " & String.Join("|", CType(dialog, Group_Edit).Members.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p)))
                Else
                    Return False
                End If
                dialog.BeginInvoke(New MethodInvoker(AddressOf dialog.Close))
                Return True
            End Function
        menu.Group_Choice.SelectedIndex = menu.Group_Choice.FindStringExact("Individual Group")
        Families_Tests.Pump(300)
        Console.WriteLine("GROUPS " & String.Join("|", menu.Group_List.Items.Cast(Of Object)))
        Families_Tests.Handler(menu, "btn_group_email_Click").Invoke(menu, {menu, EventArgs.Empty}) ' no group chosen
        Families_Tests.Pump(500)
        menu.Group_List.SelectedIndex = 0
        Families_Tests.Pump(300)
        Console.WriteLine("PEOPLE " & String.Join("|", menu.Group_people.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p)) & " " & menu.Group_Total.Text)
        menu.Group_people.SelectedIndex = menu.Group_people.FindStringExact("Smith Mary")
        For Each button In {"btn_group_map_Click", "btn_group_edit_Click", "btn_group_open_Click"}
            Families_Tests.Handler(menu, button).Invoke(menu, {menu, EventArgs.Empty})
            Families_Tests.Pump(1000)
        Next
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        Console.WriteLine("OPENED " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)))
    End Sub


    ''' <summary>The family's email and SMS windows, once their Shown is over (Mono raises it while it shows the window): their list printed, then closed.</summary>
    Private Shared Function Send_Answer(dialog As Form) As Boolean
        Dim email = TryCast(dialog, B_Flexible_Email_Control), sms = TryCast(dialog, B_Flexible_Sms_Control)
        If email Is Nothing AndAlso sms Is Nothing Then Return False
        If Not CBool(GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)) Then Return True
        If Not Groups_Tests.First_Time(dialog) Then Return True
        dialog.BeginInvoke(New MethodInvoker(
            Sub()
                Dim list = CType(dialog.Controls.Find(If(email IsNot Nothing, "Email_List", "Sms_List"), True)(0), DataGridView)
                Console.WriteLine(If(email IsNot Nothing, "EMAIL ", "SMS ") & dialog.Text & ": " & String.Join("|", list.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Skip(1).Take(4).Select(Function(c) c.Value)))))
                dialog.Close()
            End Sub))
        Return True
    End Function

    ''' <summary>
    ''' The map: the first time, Mapping Setup asks for the church's country (answered as a user does); Mapping_Control, once
    ''' shown, prints the family (pass2) and the address it shows, and is closed.
    ''' </summary>
    Private Shared Function Map_Answer(dialog As Form) As Boolean
        Dim setup = TryCast(dialog, Mapping_Setup)
        If setup IsNot Nothing Then
            If Groups_Tests.First_Time(setup) Then
                setup.live_country.Text = "Australia"
                setup.live_State.Text = "WA"
                setup.BeginInvoke(New MethodInvoker(Sub()
                                                        setup.Btn_OK.PerformClick()
                                                        If Not setup.IsDisposed Then setup.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                                    End Sub))
            End If
            Return True
        End If
        Dim map = TryCast(dialog, Mapping_Control)
        If map Is Nothing Then Return False
        If Application.OpenForms.OfType(Of Mapping_Setup).Any() OrElse Not map.Current_address.Text.Contains(vbCr) Then Return True ' its Shown has not put the address lines in yet
        If Not Groups_Tests.First_Time(map) Then Return True
        Console.WriteLine("MAP " & pass2 & ": " & Replace(map.Current_address.Text, vbCr, " ").Replace(vbLf, ""))
        map.BeginInvoke(New MethodInvoker(Sub()
                                              map.Btn_Close.PerformClick()
                                              If Not map.IsDisposed Then map.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                          End Sub))
        Return True
    End Function
End Class
