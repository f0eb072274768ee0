''' <summary>
''' One test a job of the Directory, from its start: import and the address book, search, the family file, the
''' reports, the map and the hand-on to SMS and email, the notice and setup.
''' </summary>
Public Class DirectoryJobs

    <Fact>
    Public Sub Import_lists_the_families_in_the_address_book_with_the_memo_and_the_full_size_portrait()
        Ui.EnsureImported()
        Assert.Contains("The new Directory data has been installed", Ui.Messages)
        Ui.Run(Sub()
                   Dim m = Ui.MainMenu()
                   Assert.Equal({"Smith J & M", "Jones P"}, m.Address_Book.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                   m.Address_Book.SelectedIndex = 0
                   Assert.Equal("Phone: 5555 1234" & vbCrLf & "1 Church St" & vbCrLf & "Sampleton 3999" & vbCrLf & "VIC Australia" & vbCrLf, m.address1.Text)
                   Assert.Equal("Family Portrait 1", m.portrait_name_label.Text)
                   Assert.True(m.ToolStripButton_Notice.Enabled AndAlso m.ToolStripButton_reports.Enabled)
                   m.Details_Tab.SelectedIndex = 1
                   Assert.Equal("Welcome to the church directory", m.memo.Text.Trim())
                   m.Details_Tab.SelectedIndex = 0
                   Dim title = ""
                   Ui.WhenShown(Of Main_Menu_portrait)(Sub(p) title = p.Text)
                   Ui.Click(m.Family_Portrait)
                   Assert.EndsWith("(Smith J & M)", title)
               End Sub)
    End Sub

    <Fact>
    Public Sub Import_of_an_archive_without_the_detail_files_keeps_the_directory()
        Ui.EnsureImported()
        Dim folder = Path.Combine(Ui.DataDrive, "empty_export")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "SOLTEREL_DIRECTORY.DAT"), "Directory")
        Dim zip = folder & ".zip"
        If Not File.Exists(zip) Then IO.Compression.ZipFile.CreateFromDirectory(folder, zip)
        Ui.Run(Sub()
                   Assert.Equal(0, Ui.MainMenu().Test_Zip(zip))
                   Dim mark = Ui.Messages.Count
                   PassA = zip
                   SOLTEREL_Directory.My.MyProject.Forms.Import.ShowDialog()
                   Assert.StartsWith("The data imported was an incomplete Directory import file", Ui.Messages(mark))
                   Assert.True(File.Exists(Data_path & "Family_Details.dat"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Family_search_lists_and_picks_a_family_and_without_data_says_so()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   Dim s As New Family_Search
                   s.Show()
                   Assert.Equal(2, s.Address_Book.Items.Count)
                   s.Address_Book.SelectedIndex = 1
                   Assert.StartsWith("2 Hill Rd", s.address1.Text)
                   s.btn_address_open.PerformClick()
                   Assert.Equal({2, 1}, {pass1, pass2})

                   Dim details = Data_path & "Family_Details.dat"
                   File.Move(details, details & ".away")
                   Dim mark = Ui.Messages.Count
                   Try
                       s = New Family_Search
                       s.Show()
                       Ui.Pump()
                       Assert.Equal(0, s.Address_Book.Items.Count)
                       Assert.Contains(Ui.Messages.Skip(mark), Function(x) x.StartsWith("Currently no data exists within this Directory Program."))
                       s.Close()
                   Finally
                       File.Move(details & ".away", details)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Family_view_shows_members_details_portraits_and_steps_through_the_families()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   Dim m = Ui.MainMenu()
                   m.Address_Book.SelectedIndex = 0
                   m.btn_address_open.PerformClick()
                   Dim v = Application.OpenForms.OfType(Of Family_View).Single()
                   Assert.False(m.Visible)
                   Assert.Equal("Family View (Smith)", v.Text)
                   Assert.Equal({"John", "Mary"}, v.Adult_list.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                   Assert.Equal({"Tom"}, v.Child_list.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                   Assert.Equal("Email: john@example.org" & vbCrLf, v.Personal_details.Text)
                   Assert.StartsWith("Home Address-" & vbCrLf & vbCrLf & "1 Church St", v.Address.Text)
                   Assert.Equal("Family Portrait 1", v.portrait_name_label.Text)

                   Dim mark = Ui.Messages.Count
                   v.Tool_Next.PerformClick()
                   Assert.Equal("Family View (Jones)", v.Text)
                   Current_Blank_Photo = 1
                   v.Toggle_Portrait_image(0)
                   Assert.Equal("Silhouette 1", v.portrait_name_label.Text)
                   v.Portrait_up.PerformClick()
                   Assert.Equal("Silhouette 2", v.portrait_name_label.Text)
                   Assert.Equal("2", File.ReadAllText(Startup_Shutdown.path & "Blank_Position.dat"))
                   v.Tool_Next.PerformClick()
                   Ui.Pump()
                   Assert.Equal({"Unable to move this family file as no further records exist"}, Ui.Messages.Skip(mark))
                   Assert.Equal("Family View (Jones)", v.Text)
                   ' The map is of the family shown, not the one first opened.
                   File.WriteAllLines(Startup_Shutdown.path & "Mapping.dat", {"Australia", "VIC"})
                   Dim address = ""
                   Ui.WhenShown(Of Mapping_Control)(Sub(c) address = c.Current_address.Text)
                   v.Tool_Map.PerformClick()
                   Assert.StartsWith("Jones Peter" & vbCrLf & "2 Hill Rd", address)
                   v.Close()
                   Assert.True(m.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub View_reports_lists_the_exported_reports_and_shows_the_first()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   Dim r As New View_Reports
                   r.Show()
                   Ui.Pump()
                   Assert.Equal({"Birthdays"}, r.available_reports.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                   Assert.Equal("Birthdays", r.Viewer1.Document.Pages(0).Items(0).Text)
                   r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Map_shows_the_address_and_sms_and_email_open_their_windows_and_return_to_the_main_menu()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   File.WriteAllLines(Startup_Shutdown.path & "Mapping.dat", {"Australia", "VIC"})
                   Dim m = Ui.MainMenu()
                   m.Address_Book.SelectedIndex = 0
                   Dim address = ""
                   Dim mark = Ui.Messages.Count
                   Ui.WhenShown(Of Mapping_Control)(Sub(c)
                                                        address = c.Current_address.Text
                                                        c.Btn_Map.PerformClick() ' no browser here: a message says so
                                                    End Sub)
                   m.btn_address_map.PerformClick()
                   Assert.StartsWith("Smith John && Mary" & vbCrLf & "1 Church St" & vbCrLf & "Sampleton 3999" & vbCrLf & "VIC" & vbCrLf & "Australia", address)
                   Assert.Equal({"The map could not be opened in the web browser"}, Ui.Messages.Skip(mark))

                   m.btn_address_sms.PerformClick()
                   Dim sms = Application.OpenForms.OfType(Of SMS_Main_Menu).Single()
                   Assert.True(sms.Visible AndAlso Not m.Visible)
                   sms.Close()
                   Assert.True(m.Visible)
                   m.Address_Book.SelectedIndex = 1
                   m.btn_address_email.PerformClick()
                   Dim email = Application.OpenForms.OfType(Of Email_Main_Menu).Single()
                   Assert.True(email.Visible AndAlso Not m.Visible)
                   email.Close()
                   Assert.True(m.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Email_and_sms_of_a_family_open_with_its_addresses_and_mobiles()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   Dim m = Ui.MainMenu()
                   m.Address_Book.SelectedIndex = 0
                   m.btn_address_open.PerformClick()
                   Dim mark = Ui.Messages.Count
                   Application.OpenForms.OfType(Of Family_View).Single().ToolStripButton1.PerformClick()
                   Dim email = Application.OpenForms.OfType(Of Email_Main_Menu).Single()
                   Assert.Equal("Smith Family", email.Available_list.Text)
                   Assert.Equal({"Smith Family  smiths@example.org", "Smith John john@example.org"}, Rows(email.Group_List))
                   email.Close()
                   ' A new user visits Setup before SMS is set up, then sends an SMS to the family.
                   Dim s As New Setup
                   s.Show()
                   Ui.Pump()
                   s.Close()
                   m.btn_address_sms.PerformClick()
                   Ui.Pump(1500)
                   Dim sms = Application.OpenForms.OfType(Of SMS_Main_Menu).Single()
                   Assert.Equal("Smith Family", sms.Available_list.Text)
                   Assert.Equal({"Smith Family  0400 111 222", "Smith Mary 0412 333 444"}, Rows(sms.Group_List))
                   sms.Sms_Text.Text = "Choir at 7"
                   Ui.Pump(1500)
                   sms.Close()
                   Assert.DoesNotContain(Ui.Messages.Skip(mark), Function(x) x.StartsWith("Error in"))
               End Sub)
    End Sub

    ''' <summary>Each row of a list grid: surname, given name and address or number.</summary>
    Private Shared Function Rows(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {1, 2, 4}.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToArray()
    End Function

    <Fact>
    Public Sub Notice_shows_the_exported_notice_and_setup_keeps_the_map_country_and_address_format()
        Ui.EnsureImported()
        Ui.Run(Sub()
                   Dim n As New Notice
                   n.Show()
                   Assert.Contains("Sunday service at 10am", n.memo.Text)
                   n.Close()

                   Dim mark = Ui.Messages.Count
                   Dim s As New Setup
                   s.Show()
                   Ui.Pump()
                   Assert.StartsWith("The Pastoral Care SMS area is yet to be configured.", Ui.Messages(mark))
                   s.live_country.Text = "New Zealand"
                   s.live_State.Text = ""
                   s.Nz.Checked = True
                   s.Close()
                   Assert.Equal({"New Zealand", ""}, File.ReadAllLines(Startup_Shutdown.path & "Mapping.dat"))
                   Assert.True(File.Exists(Startup_Shutdown.path & "Format.dat"))
                   Assert.Equal(-1, format_address)
                   s = New Setup
                   s.Show()
                   Ui.Pump()
                   Assert.True(s.Nz.Checked)
                   s.Aussy.Checked = True
                   s.Close()
               End Sub)
    End Sub
End Class
