Imports SOLTEREL

''' <summary>Entries made in Setup > Family File, given to a family in the Editor, then each legend of the main menu's Groups tab.</summary>
Module Legend_Steps
    Private entries As String(), leader As String()

    ''' <summary>Setup > Family File: each input line (section|entry) typed into its section's box, with Enter; then Close.</summary>
    Public Sub Setup(lines As String())
        entries = lines
        Main_Menu_Activate_Program(27)
    End Sub

    Public Function Answer(window As Form) As Boolean
        Dim details = TryCast(window, Group_Details)
        If details IsNot Nothing AndAlso leader IsNot Nothing Then ' the leader and his phone typed; Close saves them
            Dim f = leader
            leader = Nothing
            details.BeginInvoke(New MethodInvoker(Sub()
                                                      Type_In(details.Leader, f(2)) : Type_In(details.Phone1, f(3)) : Click_On(details.Btn_Close)
                                                  End Sub))
            Return True
        End If
        Dim setup = TryCast(window, Family_Setup)
        If setup Is Nothing OrElse entries Is Nothing Then Return False
        Dim lines = entries
        entries = Nothing
        setup.BeginInvoke(New MethodInvoker(
            Sub()
                Dim boxes As New Dictionary(Of String, TextBox) From {{"Status", setup.Status_in}, {"Ministry", setup.Ministry_in}, {"Medical", setup.Medical_in},
                    {"Relationships", setup.Relationship_In}, {"Occupation", setup.Occupation_in}, {"Individual Dates", setup.Date_in},
                    {"Flexi Fields", setup.flexi_in}, {"Family Groups", setup.fm_group_in}, {"Family Dates", setup.fm_date_in}, {"Individual Groups", setup.Group_in}}
                For Each line In lines
                    Dim f = line.Split("|"c)
                    If f(0) = "Group Details" Then ' the group chosen, its Group Details button
                        leader = f : Choose(setup.Item_list, setup.Item_list.FindStringExact("Individual Groups"))
                        Choose(setup.Groups, setup.Groups.FindStringExact(f(1))) : Click_On(setup.Btn_Group_Details) : Continue For
                    End If
                    If f(0) = "Predefined" Then ' the flexi field chosen, the description typed with Enter (Yes: a new field saved first); with none, the descriptions listed
                        Choose(setup.Item_list, setup.Item_list.FindStringExact("Flexi Fields")) : Choose(setup.Flexi, setup.Flexi.FindStringExact(f(1)))
                        If f.Length = 2 Then Say("PREDEFINED " & String.Join("|", setup.Flexi_Description.Items.Cast(Of Object))) : Continue For
                        Reply = "Yes" : Type_In(setup.flexi_description_in, f(2)) : Venue_Steps.Key(setup.flexi_description_in, Keys.Enter) : Reply = "No" : Continue For
                    End If
                    Choose(setup.Item_list, setup.Item_list.FindStringExact(f(0)))
                    Type_In(boxes(f(0)), f(1)) : Venue_Steps.Key(boxes(f(0)), Keys.Enter)
                Next
                Click_On(setup.Btn_Close)
            End Sub))
        Return True
    End Function

    ''' <summary>
    ''' Add a Family (surname|first adult|second name|date): the names typed, then the first one given the first entry of each
    ''' list in its Data Areas (a status, an active ministry, a medical group, a relationship, an occupation, the individual date
    ''' with its date typed, a flexi field) and the family its family group and family date; Save and Close. Prints the
    ''' individual dates and flexi fields saved (person:id); then each legend of the Groups tab with its members.
    ''' </summary>
    Public Sub Give(line As String)
        Dim f = line.Split("|"c)
        Dim editor = Family_Steps.Names_Typed(f(0), f(1), f(2))
        Choose(editor.Adult_list, 0)
        Area(editor, "Personal Details") : Choose(editor.Occupation, 1)
        Area(editor, "Status") : Add(editor.Available_Status, editor.btn_Status_add)
        Area(editor, "Ministry") : Add(editor.Available_Ministry, editor.btn_ministry_add)
        Area(editor, "Medical") : Add(editor.Available_Medical, editor.Btn_medical_add)
        Area(editor, "Relationship") : Add(editor.Available_Relationship, editor.Btn_Relationship_add)
        Area(editor, "Individual Dates") : Add(editor.Available_in_date_list, editor.Btn_in_date_add) : Type_Cell(editor, "In_date_list", f(3))
        Area(editor, "Flexi Fields") : Add(editor.Available_Flexi_list, editor.Btn_flexi_add)
        Area(editor, "Family Group") : Add(editor.Available_Family_group, editor.btn_family_group_add)
        Area(editor, "Family Date") : Add(editor.Available_family_date_list, editor.Btn_family_date_add) : Type_Cell(editor, "Family_date_list", f(3))
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        For Each saved In {({"individual_date", "in_date_id"}), ({"flexi", "flexi_id"})}
            OpenSV("SELECT * FROM [tbl_" & saved(0) & "] ORDER BY [" & saved(1) & "];")
            Say("SAVED " & saved(0) & " " & String.Join("|", Enumerable.Range(0, MaxRowSV + 1).Select(Function(i) ViewSV("Person_ID", i) & ":" & ViewSV(saved(1), i))))
        Next
        Click_On(menu.TabControl1, menu.TabPage6)
        For choice As Integer = 0 To menu.Group_Choice.Items.Count - 1
            Choose(menu.Group_Choice, choice)
            For group As Integer = 0 To menu.Group_List.Items.Count - 1
                Choose(menu.Group_List, group)
                Say("LEGEND " & menu.Group_Choice.Text & " " & menu.Group_List.Text & ": " & String.Join("|", menu.Group_people.Items.Cast(Of Object)) & " (" & menu.Group_Total.Text & ")")
            Next
        Next
    End Sub

    ''' <summary>Add a Family (surname|name|flexi field): the name typed, the flexi field given in its Data Areas and its value cell clicked; prints the Predefined Fields offered.</summary>
    Public Sub Offered(line As String)
        Dim f = line.Split("|"c)
        Dim editor = Family_Steps.Names_Typed(f(0), f(1))
        Choose(editor.Adult_list, 0)
        Area(editor, "Flexi Fields") : Add(editor.Available_Flexi_list, editor.Btn_flexi_add, editor.Available_Flexi_list.FindStringExact(f(2)))
        Dim grid = CType(editor.Controls.Find("Flexi_List", True)(0), DataGridView)
        grid.Focus() : grid.CurrentCell = grid.Rows(0).Cells(2) : Pump(2)
        Say("OFFERED " & String.Join("|", editor.Flexi_Predefined.Items.Cast(Of Object)))
    End Sub

    ''' <summary>The area's line clicked in the Editor's Data Areas.</summary>
    Public Sub Area(editor As Editor, name As String)
        Dim areas = CType(editor.Controls.Find("Grid_Master_Menu", True)(0), DataGridView)
        Dim row = areas.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = name)
        Dim why = Unusable(areas, areas.GetRowDisplayRectangle(row.Index, False))
        If why Is Nothing Then areas.CurrentCell = row.Cells(1) Else Say("UNUSABLE " & name & " " & why)
        Pump(2)
    End Sub

    ''' <summary>The list's entry (the first unless told) clicked (the list takes the focus), then its Add button.</summary>
    Public Sub Add(list As ListBox, add_button As Button, Optional entry As Integer = 0)
        If Unusable(list) Is Nothing Then list.Focus()
        Choose(list, entry)
        Click_On(add_button)
        Pump(2)
    End Sub

    ''' <summary>The value typed into the last row's third cell, then the row's first cell clicked.</summary>
    Public Sub Type_Cell(editor As Editor, name As String, text As String)
        Dim grid = CType(editor.Controls.Find(name, True)(0), DataGridView)
        Dim last = grid.Rows.Count - 1
        Dim why = Unusable(grid, grid.GetCellDisplayRectangle(2, last, False))
        If why IsNot Nothing Then Say("UNUSABLE " & grid.Name & " " & why) : Return
        grid.Focus()
        grid.CurrentCell = grid.Rows(last).Cells(2)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.CurrentCell = grid.Rows(last).Cells(0)
        Pump(2)
    End Sub
End Module
