Imports SOLTEREL

''' <summary>Add a Family worked in the Editor as a new user does, then the family in the main menu's address book.</summary>
Module Family_Steps
    Private suburb As String()
    Private visit As String()
    Private related As String()

    ''' <summary>
    ''' The input line (surname|adult|child|street|suburb|postcode[|adult's business phone[|personal email|business email]]): the pre fill closed by its own button, the surname and the
    ''' names typed (the second one a child), the business phone and emails typed on the adult's Personal Details, the street typed on the Address page and its suburb added with "…" and chosen,
    ''' Save and Close; then the family chosen in the address book, its details printed and its Map opened.
    ''' </summary>
    Public Sub Add(line As String)
        Dim f = line.Split("|"c)
        suburb = {f(4), f(5)}
        Dim editor = Names_Typed(f(0), f(1), f(2))
        If f.Length > 6 Then Choose(editor.Adult_list, 0) : Legend_Steps.Area(editor, "Personal Details") : Type_In(editor.Business_phone, f(6))
        If f.Length > 8 Then Type_In(editor.Personal_Email, f(7)) : Type_In(editor.Business_Email, f(8))
        Legend_Steps.Area(editor, "Address")
        Type_In(editor.Residential_street, f(3))
        Click_On(editor.Residential_suburb_add)
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, menu.Address_Book.FindString(f(0)))
        Say("DETAILS " & menu.address1.Text.Replace(vbCr, "|").Replace(vbLf, ""))
        Click_On(menu.btn_address_map) ' its Mapping Setup and window answered as Registry_Steps answers them
    End Sub

    ''' <summary>
    ''' Each input line (surname|adult|child|family email|family mobile|adult's email) a family added by Add a
    ''' Family: the names typed, the adult chosen and their email typed on the Personal Details page, the family email and
    ''' mobile on the Address page, Save and Close.
    ''' </summary>
    Public Sub Contacts(lines As String())
        For Each line In lines
            Dim f = line.Split("|"c)
            Messages_Steps.Menu_Entry(1) : Pump(10)
            Dim editor = Names_Typed(f(0), f(1), f(2))
            Choose(editor.Adult_list, 0)
            Legend_Steps.Area(editor, "Personal Details")
            Type_In(editor.Personal_Email, f(5))
            If f.Length > 6 Then Type_In(editor.Mobile_Phone, f(6)) ' the adult's own mobile
            Legend_Steps.Area(editor, "Address")
            Type_In(editor.Family_email, f(3)) : Type_In(editor.Family_Mobile, f(4))
            editor.Tool_Save.PerformClick() : Pump(5) ' as in Add: the line under the toolbar touches its buttons
            editor.Tool_Close.PerformClick() : Pump(10)
        Next
    End Sub

    ''' <summary>The input line (surname|adult|adult|child...) a family added by Add a Family, its second name as an adult (Yes), Save and Close.</summary>
    Public Sub Members(line As String)
        Reply = "Yes"
        Dim f = line.Split("|"c)
        Dim editor = Names_Typed(f(0), f.Skip(1).ToArray())
        Reply = "No"
        editor.Tool_Save.PerformClick() : Pump(5) ' as in Add: the line under the toolbar touches its buttons
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    ''' <summary>
    ''' Add a Family (surname|name|relationship|person...): the name typed, the relationship given in its Data
    ''' Areas, and with it chosen, Add / Delete Relationship's people added (below); Save and Close. Then the family opened
    ''' again from the address book, its person's relationship chosen, and the people related printed.
    ''' </summary>
    Public Sub Related_People(line As String)
        Dim f = line.Split("|"c)
        related = f.Skip(3).ToArray()
        Dim editor = Names_Typed(f(0), f(1))
        For turn As Integer = 1 To 2
            editor.WindowState = FormWindowState.Maximized : Pump(3) ' by its title bar: at the main menu's size the relationship's lists lie outside their page
            Choose(editor.Adult_list, 0)
            Legend_Steps.Area(editor, "Relationship")
            If turn = 1 Then Legend_Steps.Add(editor.Available_Relationship, editor.Btn_Relationship_add, editor.Available_Relationship.FindStringExact(f(2)))
            editor.Relationship_list.Focus() : Choose(editor.Relationship_list, 0)
            If turn = 2 Then Exit For
            Click_On(editor.Btn_Add_relationship) : Pump(3)
            editor.Tool_Save.PerformClick() : Pump(5) ' as in Add: the line under the toolbar touches its buttons
            editor.Tool_Close.PerformClick() : Pump(10)
            Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
            Choose(menu.Address_Book, menu.Address_Book.FindString(f(0)))
            Click_On(menu.btn_address_open) : Pump(10)
            editor = Opened(Of Editor)()
        Next
        Say("RELATED " & editor.Relationship_list.Text & ": " & String.Join("|", editor.Relationship_To.Items.Cast(Of Object)))
    End Sub

    ''' <summary>Add a Family's Editor once its pre fill has closed, with the surname and the names typed on the Family Members page it opens on.</summary>
    Public Function Names_Typed(surname As String, ParamArray names As String()) As Editor
        Dim editor = Opened(Of Editor)()
        Do While Application.OpenForms.OfType(Of Editor_Pre_fill).Any(Function(p) p.Visible)
            Pump(2)
        Loop
        Type_In(editor.Surname, surname)
        For Each name In names
            Type_In(editor.Enter_Name, name) : Venue_Steps.Key(editor.Enter_Name, Keys.Enter) : Pump(3)
        Next
        Return editor
    End Function

    ''' <summary>
    ''' The input line (team|visitor|family): the team typed in Setup > Visitation (answered below); in
    ''' Visitation Management, maximised, the visitor added to the team on Team Management, the families loaded on Visitation
    ''' Requests, a request for the family to the visitor, and the visit completed with a note (below); then the family's
    ''' file opened from the address book and closed by its Close straight away. With no family (team|visitor),
    ''' Reports' "Teams with Personal Information" run instead, every team ticked (below), its pages printed (Report_Steps).
    ''' </summary>
    Public Sub Visited(line As String)
        visit = line.Split("|"c)
        Main_Menu_Activate_Program(19)
        Main_Menu_Activate_Program(18) : Pump(10)
        Dim manager = Opened(Of Pastoral_Visitation)()
        manager.WindowState = FormWindowState.Maximized : Pump(3) ' by its title bar: at the main menu's size its lists lie outside it
        Choose(manager.Item_list, 1) : Choose(manager.Visit_Team, 0)
        manager.ToolStripButton_Load.PerformClick() : Pump(5) ' clicked where the page list, which lies over its left part, leaves it
        Choose(manager.people, manager.people.FindString(visit(1)))
        Click_On(manager.btn_visit_add)
        If visit.Length = 2 Then Choose(manager.Item_list, 2) : manager.Report_tree.SelectedNode = manager.Report_tree.Nodes.Find("R401", True)(0) : Click_On(manager.ToolStripButton_Process) : Return
        Choose(manager.Item_list, 0)
        manager.ToolStripButton_Load.PerformClick() : Pump(5)
        Dim families = CType(manager.Controls.Find("Visit_people", True)(0), DataGridView)
        Click_Row(families, families.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).StartsWith(visit(2))).Index)
        Choose(manager.visit_team2, 0)
        Click_Row(CType(manager.Controls.Find("Team_member", True)(0), DataGridView), 0)
        Click_On(manager.btn_Request) : Pump(3)
        Click_On(manager.btn_Complete) : Pump(3)
        If visit.Length > 3 Then Click_On(manager.btn_Request) : Pump(3) : Click_On(manager.Btn_View) : Pump(10) ' requested again, and that request edited (Visit_Answer)
        manager.ToolStripButton_Close.PerformClick() : Pump(10)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, menu.Address_Book.FindString(visit(2)))
        Click_On(menu.btn_address_open) : Pump(10)
        Dim editor = Opened(Of Editor)()
        Say("FILE " & editor.Surname.Text)
        editor.Tool_Close.PerformClick() : Pump(10) ' as in Add: the line under the toolbar touches its buttons
        Say("CLOSED " & editor.IsDisposed & " menu " & (menu.Visible AndAlso menu.Enabled))
    End Sub

    ''' <summary>A grid's row clicked (its first shown cell).</summary>
    Public Sub Click_Row(grid As DataGridView, row As Integer)
        Dim why = Unusable(grid, grid.GetRowDisplayRectangle(row, False))
        If why Is Nothing Then grid.CurrentCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible) Else Say("UNUSABLE " & grid.Name & " " & why)
    End Sub

    Public Function Answer(window As Form) As Boolean
        If visit IsNot Nothing Then Return Visit_Answer(window)
        If TypeOf window Is Editor_Relationship_Add_Delete AndAlso related IsNot Nothing Then ' each person chosen in Available People and added; Close
            Dim people = CType(window, Editor_Relationship_Add_Delete)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     For Each person In related
                                                         Choose(people.Available_Members, people.Available_Members.FindStringExact(person)) : Click_On(people.btn_add)
                                                     Next
                                                     Click_On(people.Button2)
                                                 End Sub))
            Return True
        End If
        If Not TypeOf window Is Editor_Suburb_Add Then Return False
        Dim add = CType(window, Editor_Suburb_Add)
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Type_In(add.suburb_in, suburb(0)) : Type_In(add.postcode_in, suburb(1))
                                                 Class_Steps.Press(add.btn_Ok)
                                             End Sub))
        Return True
    End Function

    ''' <summary>The visit's dialogs: the team typed (Enter) and Setup closed; the families loaded (Continue); the visit completed with a note (the family file's update ticked as it comes) and the window closed.</summary>
    Private Function Visit_Answer(window As Form) As Boolean
        If TypeOf window Is Pastoral_Visitation_Setup Then
            Dim setup = CType(window, Pastoral_Visitation_Setup)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Type_In(setup.Visit_Team_in, visit(0)) : Venue_Steps.Key(setup.Visit_Team_in, Keys.Enter)
                                                     Click_On(setup.Btn_Close)
                                                 End Sub))
        ElseIf TypeOf window Is Pre_Flight_Team_Members Then
            window.BeginInvoke(New MethodInvoker(Sub() Class_Steps.Press(CType(window, Pre_Flight_Team_Members).Btn_ok)))
        ElseIf TypeOf window Is Visitation_Load_Setup Then
            window.BeginInvoke(New MethodInvoker(Sub() Class_Steps.Press(CType(window, Visitation_Load_Setup).Btn_ok))) ' its Continue, on the part the dialog's edge leaves
        ElseIf TypeOf window Is Pastoral_Visitation_complete2 Then
            Dim complete = CType(window, Pastoral_Visitation_complete2)
            When_Active(window, Sub() ' once shown and active, as a user types
                                    Type_In(complete.Post_Visit_Note, "Visited, all well")
                                    Click_On(complete.btn_Complete) : Pump(3)
                                    Click_On(complete.btn_Cancel)
                                End Sub)
        ElseIf TypeOf window Is Pastoral_Visitation_Current Then
            Dim current = CType(window, Pastoral_Visitation_Current)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Click_On(current.Button1) ' Edit Request, held until the edit closes
                                                     Click_On(current.btn_close)
                                                 End Sub))
        ElseIf TypeOf window Is Pastoral_Visitation_Edit Then
            Dim edit = CType(window, Pastoral_Visitation_Edit)
            When_Active(window, Sub() ' email ticked, the note typed, Update Request (its email setup cancelled), Close
                                    Click_On(edit.Send_email) : Type_In(edit.Pre_Visit_Note, "Call first")
                                    Click_On(edit.btn_Request) : Pump(3)
                                    Click_On(edit.Btn_Close)
                                End Sub)
        ElseIf TypeOf window Is Visitation_Email_setup Then
            window.BeginInvoke(New MethodInvoker(Sub() Class_Steps.Press(CType(window, Visitation_Email_setup).Button2))) ' its Cancel, on the part the dialog's edge leaves
        Else
            Return False
        End If
        Return True
    End Function
End Module
