Imports SOLTEREL
Imports System.Reflection

''' <summary>
''' Families and people. Each job runs in Start_Host on 002 started from its own start
''' (Start_Tests.Start_Program), through the main-menu entry a user chooses, and prints what it reads back.
''' </summary>
Public Class Families_Tests

    <Fact>
    Public Sub Add_a_Family_through_the_Editor_saves_it_and_it_reopens_with_its_members_and_details()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Families_Tests).FullName & " Add_Family", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("MESSAGE Before continuing you need to enter a 'Surname'", output) ' the empty surname the code checks for
        Assert.Contains("SAVED Green|12 Hill St|555 1234|green@church.test|Peter,Jane|Tim", output)
        Assert.Contains("REOPENED Green|12 Hill St|555 1234|green@church.test|Peter,Jane|Tim|Moved from Perth", output)
        Assert.Equal("ADDRESS Brown Ann|Green Peter & Jane|Smith John & Mary", Line(output, "ADDRESS")) ' the family once, by its adults: its child Tim was listed as a family of his own
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job "Add a Family": the main menu's first entry opens a new family file in the Editor.</summary>
    Public Shared Sub Add_Family(menu As MainMenu)
        Start_Host.Start_Host.Job_Answer = AddressOf Yes_To_Adult
        Choose(menu, menu.menu_List0, "Add a Family")
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        Type_Name(editor, "Peter") ' no surname yet
        Type_Name(editor, "Jane") ' asked: as an adult (Yes)
        Type_Name(editor, "Tim")
        editor.Tool_Save.PerformClick() ' refused: the surname is empty
        editor.Surname.Text = "Green"
        editor.Residential_street.Text = "12 Hill St"
        editor.Family_Phone.Text = "555 1234"
        editor.Family_email.Text = "green@church.test"
        editor.File_Memo.Text = "Moved from Perth"
        editor.Tool_Save.PerformClick()
        Pump(500)
        Dim id As Integer = CInt(Query("SELECT [Surname_ID] FROM [tbl_surname] WHERE [Surname] = 'Green'")(0)(0))
        Console.WriteLine("SAVED " & Family_Line(id))
        editor.Tool_Close.PerformClick()
        Pump(1000)
        Console.WriteLine("ADDRESS " & String.Join("|", menu.Address_Book.Items.Cast(Of Object)))
        ' Reopened as the program opens a family it found (pass1 2, pass2 its id).
        pass1 = 2
        pass2 = id
        Dim again As New Editor
        again.Show()
        Pump(1000)
        Console.WriteLine("REOPENED " & again.Surname.Text & "|" & again.Residential_street.Text & "|" & again.Family_Phone.Text & "|" &
                          again.Family_email.Text & "|" & String.Join(",", again.Adult_list.Items.Cast(Of Object)) & "|" &
                          String.Join(",", again.Child_list.Items.Cast(Of Object)) & "|" & again.File_Memo.Text)
    End Sub

    <Fact>
    Public Sub Add_a_Family_through_its_pre_fill_Add_and_the_Editors_Save_saves_the_family()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Families_Tests).FullName & " Pre_Fill_Family")
        Assert.Contains("EDITOR True Brown|3 Oak Rd|Tom,Sue", output) ' the Editor under the pre fill takes clicks again, filled from it
        Assert.Contains("SAVED Brown|3 Oak Rd|555 4321|brown@church.test|Tom,Sue|", output)
        Assert.Contains("JANE 0400 222|jane@church.test|0400 222|jane@church.test", output) ' shown when chosen after the Save, and saved
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job "Add a Family" through its pre fill: the surname, two adults (the name box not clicked into) and address typed there, Add, then the Editor's Save;
    ''' then the next family through New Record via PreFill, the second adult's mobile and email typed in the pre fill, Add, Save, and she is chosen in the Editor.</summary>
    Public Shared Sub Pre_Fill_Family(menu As MainMenu)
        Start_Host.Start_Host.Job_Answer = Pre_Fill("Brown", {"Tom", "Sue"},
            Sub(prefill)
                prefill.Residential_street.Text = "3 Oak Rd"
                prefill.Family_Phone.Text = "555 4321"
                prefill.Family_email.Text = "brown@church.test"
            End Sub)
        Choose(menu, menu.menu_List0, "Add a Family")
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        Console.WriteLine("EDITOR " & editor.Enabled & " " & editor.Surname.Text & "|" & editor.Residential_street.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)))
        editor.Tool_Save.PerformClick()
        Pump(500)
        Console.WriteLine("SAVED " & Family_Line(CInt(Query("SELECT [Surname_ID] FROM [tbl_surname] WHERE [Surname] = 'Brown'")(0)(0))))
        Start_Host.Start_Host.Job_Answer = Pre_Fill("Green", {"Peter", "Jane"},
            Sub(prefill)
                prefill.Adult_list.SelectedIndex = 1 ' Jane chosen
                prefill.Mobile_Phone.Text = "0400 222"
                prefill.Personal_Email.Text = "jane@church.test"
            End Sub)
        editor.New_Pre_fill.PerformClick()
        Pump(1500)
        Start_Host.Start_Host.Job_Answer = Nothing
        editor.Tool_Save.PerformClick()
        Pump(500)
        editor.Adult_list.SelectedIndex = 1
        Pump(300)
        Console.WriteLine("JANE " & editor.Mobile_Phone.Text & "|" & editor.Personal_Email.Text & "|" &
                          String.Join("|", Query("SELECT d.[Mobile_phone], d.[Personal_email] FROM [tbl_people] AS p INNER JOIN [tbl_personal_details] AS d ON p.[Person_ID] = d.[Person_ID] WHERE p.[Name] = 'Jane'")(0)))
    End Sub

    ''' <summary>Answers the pre fill once: its surname and given names typed (each with Enter), then the rest, then Add.</summary>
    Private Shared Function Pre_Fill(surname As String, names As String(), rest As Action(Of Editor_Pre_fill)) As Func(Of Form, Boolean)
        Dim filled As Boolean = False
        Return Function(window As Form) As Boolean
                   If Yes_To_Adult(window) Then Return True
                   Dim prefill = TryCast(window, Editor_Pre_fill)
                   If prefill Is Nothing Then Return False
                   If Not filled Then
                       filled = True
                       prefill.BeginInvoke(New MethodInvoker(
                           Sub()
                               prefill.Surname.Text = surname
                               For Each name In names
                                   Type_Name(prefill, name)
                               Next
                               rest(prefill)
                               prefill.btn_prefill.PerformClick()
                           End Sub))
                   End If
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub A_family_added_in_the_Editor_shows_its_suburb_in_the_address_book_and_its_map()
        Using run As New Areas_Run()
            Dim output As String = run.Run(1, "family", "Green|Peter|Tim|27 Wattle Street|Parramatta|2150")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("DETAILS Peter|Tim|27 Wattle Street|Parramatta 2150|", output)
            Assert.Equal("MAP Green Peter|27 Wattle Street|Parramatta 2150|NSW|Australia", Line(output, "MAP")) ' the family as listed, by its adult; "Parramatta", left by Add Suburb
            Assert.DoesNotContain("MESSAGE A suburb needs to be entered", output)
        End Using
    End Sub

    <Fact>
    Public Sub A_child_of_a_family_added_in_the_Editor_is_linked_to_a_class_and_listed_with_its_surname()
        Using run As New Areas_Run()
            run.Run(1, "family", "Green|Peter|Tim|27 Wattle Street|Parramatta|2150")
            run.Run(0, "classsetup", "Sunday School|Juniors|1234")
            Dim output As String = run.Run(51, "link", "Tim|Juniors|Peter")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LINKED Green Tim", output)
        End Using
    End Sub

    <Fact>
    Public Sub Search_For_a_Family_finds_by_given_name_opens_edits_saves_and_navigates()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Families_Tests).FullName & " Search_Family", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("MESSAGE Please select a family file to open first", output) ' Open with no family chosen
        Assert.Contains("FOUND Smith", output)
        Assert.Contains("OPENED Smith|John,Mary", output)
        Assert.Contains("SAVED 555 9876", output)
        Assert.Contains("MESSAGE Unable to Move Forward as this is the last family file", output)
        Assert.Contains("PREVIOUS Brown|Ann", output)
        Assert.Contains("NEXT Smith|John,Mary|555 9876", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job "Search For a Family": the search window finds Mary and opens her family in the Editor.</summary>
    Public Shared Sub Search_Family(menu As MainMenu)
        Dim searched As Boolean = False
        Start_Host.Start_Host.Job_Answer =
            Function(window As Form) As Boolean
                Dim search = TryCast(window, Editor_Search)
                If search Is Nothing Then Return False
                If Not searched Then
                    searched = True
                    search.BeginInvoke(New MethodInvoker(
                        Sub()
                            search.Available_Members.SelectedIndex = -1
                            search.btn_address_open.PerformClick() ' nothing chosen yet
                            search.Find.Text = "mary"
                            search.btn_search.PerformClick()
                            Console.WriteLine("FOUND " & search.Available_Members.Text)
                            search.btn_address_open.PerformClick()
                        End Sub))
                Else
                    search.BeginInvoke(New MethodInvoker(AddressOf search.Close)) ' the search found nothing to open
                End If
                Return True
            End Function
        Choose(menu, menu.menu_List0, "Search For a Family")
        Start_Host.Start_Host.Job_Answer = Nothing
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        Console.WriteLine("OPENED " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)))
        editor.Family_Phone.Text = "555 9876"
        editor.Tool_Save.PerformClick()
        Pump(500)
        Console.WriteLine("SAVED " & Query("SELECT [phone] FROM [tbl_address] WHERE [surname_id] = 1")(0)(0).ToString())
        editor.Tool_Next.PerformClick() ' Smith is the last family
        Pump(500)
        editor.Tool_Previous.PerformClick()
        Pump(1000)
        Console.WriteLine("PREVIOUS " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)))
        editor.Tool_Next.PerformClick()
        Pump(1000)
        Console.WriteLine("NEXT " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)) & "|" & editor.Family_Phone.Text)
    End Sub

    <Fact>
    Public Sub Editing_the_first_of_two_adults_and_saving_keeps_both()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Families_Tests).FullName & " Edit_First_Adult")
        Assert.Contains("PEOPLE Olaf:0400 111|Greta:", output) ' Greta kept too
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>Add a Family: Olaf and Greta saved, then Olaf chosen, his mobile typed and the family saved again.</summary>
    Public Shared Sub Edit_First_Adult(menu As MainMenu)
        Start_Host.Start_Host.Job_Answer = AddressOf Yes_To_Adult
        Choose(menu, menu.menu_List0, "Add a Family")
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        editor.Surname.Text = "Lindqvist"
        Type_Name(editor, "Olaf")
        Type_Name(editor, "Greta")
        editor.Tool_Save.PerformClick()
        Pump(500)
        editor.Adult_list.SelectedIndex = 0
        Pump(300)
        editor.Mobile_Phone.Text = "0400 111"
        editor.Tool_Save.PerformClick()
        Pump(500)
        Console.WriteLine("PEOPLE " & String.Join("|", Query("SELECT p.[Name], d.[Mobile_phone] FROM [tbl_people] AS p LEFT JOIN [tbl_personal_details] AS d ON p.[Person_ID] = d.[Person_ID] ORDER BY p.[Position1]").Select(Function(r) r(0) & ":" & r(1))))
    End Sub

    ''' <summary>The saved family read back from the database: surname, street, phone, email, adults, children.</summary>
    Private Shared Function Family_Line(id As Integer) As String
        Dim family = Query("SELECT [res_street], [phone], [family_email] FROM [tbl_address] WHERE [surname_id] = " & id)(0)
        Dim people = Query("SELECT [Name], [Position1] FROM [tbl_people] WHERE [Surname_ID] = " & id & " ORDER BY [Position1]")
        Return Query("SELECT [Surname] FROM [tbl_surname] WHERE [Surname_ID] = " & id)(0)(0) & "|" & String.Join("|", family) & "|" & String.Join(",", people.Where(Function(p) CInt(p(1)) <= 2).Select(Function(p) p(0))) &
            "|" & String.Join(",", people.Where(Function(p) CInt(p(1)) > 2).Select(Function(p) p(0)))
    End Function

    ''' <summary>Answers Yes to the Editor's question whether a second name is an adult (the host answers the rest).</summary>
    Private Shared Function Yes_To_Adult(window As Form) As Boolean
        If window.GetType().Name <> "MessageBoxForm" Then Return False
        Dim text = CStr(window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(window))
        If text Is Nothing OrElse Not text.EndsWith("as an Adult") Then Return False
        Dim yes As Button = window.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes")
        window.BeginInvoke(New MethodInvoker(AddressOf yes.PerformClick))
        Return True
    End Function

    ''' <summary>Types a given name into the name box of the Editor or its pre fill and presses Enter.</summary>
    Friend Shared Sub Type_Name(window As Form, name As String)
        Dim box = CType(window.Controls.Find("Enter_Name", True)(0), TextBox)
        box.Text = name
        Handler(window, "Enter_Name_KeyDown").Invoke(window, {box, New KeyEventArgs(Keys.Enter)})
        Pump(300)
    End Sub

    ''' <summary>Chooses an entry of a main-menu list and double-clicks it, as a user starts a job.</summary>
    Friend Shared Sub Choose(menu As MainMenu, list As ListBox, entry As String)
        list.SelectedIndex = list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = entry)
        Handler(menu, "menu_List0_DoubleClick").Invoke(menu, {list, EventArgs.Empty})
        Pump(1500)
    End Sub

    Friend Shared Function Handler(form As Object, name As String) As MethodInfo
        Return form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
    End Function

    Friend Shared Sub Pump(ms As Integer)
        For i As Integer = 1 To ms \ 50
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>Rows of a query on the family database the program has open.</summary>
    Friend Shared Function Query(sql As String) As List(Of Object())
        Dim rows As New List(Of Object())
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Church_Path & Family_DB)
            con.Open()
            Using reader = New OleDb.OleDbCommand(sql, con).ExecuteReader()
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    Friend Shared Function Line(output As String, head As String) As String
        Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault(Function(l) l.StartsWith(head & " "))
    End Function
End Class
