Imports SOLTEREL

''' <summary>The steps of each job, after its area is open (job.txt's second line names the job, the lines after it its input).</summary>
Module Area_Steps
    Private scans As String()

    Public Sub Run(job As String())
        If job.Length < 2 Then Return
        Select Case job(1)
            Case "marriage" : Marriages(job.Skip(2).ToArray())
            Case "records" : Registry_Steps.Records()
            Case "report" : Registry_Steps.Report()
            Case "map" : Registry_Steps.Map()
            Case "choices" : Registry_Steps.Choices()
            Case "roll" : Roll_Steps.Roll(job.Skip(2).ToArray())
            Case "finance" : Roll_Steps.Finance(job.Skip(2).ToArray())
            Case "roster" : Roster_Steps.Build(job.Skip(2).ToArray())
            Case "email" : Roster_Steps.Email(job.Skip(2).ToArray())
            Case "reports" : Roster_Steps.Report(job.Skip(2).ToArray())
            Case "notes" : Roster_Steps.Notes(job.Skip(2).ToArray())
            Case "childsafe" : ChildSafe_Steps.Records(job.Skip(2).ToArray())
            Case "documents" : ChildSafe_Steps.Documents(job.Skip(2).ToArray())
            Case "teacher safe" : Safe_Steps.Teachers(job.Skip(2).ToArray())
            Case "safe reports" : Safe_Steps.Reports(job.Skip(2).ToArray())
            Case "lend" : scans = job.Skip(2).ToArray() : Load_Library() : Opened(Of Library)().ToolStripMenuItem1_Multiple_Borrow_Return.PerformClick()
            Case "export" : Export_Steps.Family_File(job(2))
            Case "smartphone" : Export_Steps.Smartphone(job(2))
            Case "smartphone template" : Export_Steps.Smartphone_Template(job(2))
            Case "directory" : Export_Steps.Directory(job(2))
            Case "tagged mailing" : Export_Steps.Tagged_Mailing(job(2), job.Skip(3).ToArray())
            Case "mailing" : Export_Steps.Mailing(job(2))
            Case "age mailing" : Export_Steps.Age_Mailing(job(2), job(3), job.Skip(4).ToArray())
            Case "weekly export" : Export_Steps.Weekly(job(2), job(3), job(4))
            Case "catalogue" : Library_Steps.Catalogue(job.Skip(2).ToArray())
            Case "search" : Library_Steps.Search(job.Skip(2).ToArray())
            Case "return" : scans = job.Skip(2).ToArray() : Load_Library() : Opened(Of Library)().ToolStripMenuItem1.PerformClick()
            Case "vision" : Setup_Steps.Vision_Reopen()
            Case "network" : Setup_Steps.Network_Reopen()
            Case "lock" : Setup_Steps.Lock_Family()
            Case "toolbar" : Setup_Steps.Toolbar()
            Case "global" : Say("CHURCHES " & String.Join("|", Church_Names) & " | " & Global.SOLTEREL.My.MyProject.Forms.MainMenu.Text) : Setup_Steps.Global_Reopen()
            Case "weekly" : Roll_Steps.Weekly(job.Skip(2).ToArray())
            Case "weekly notes" : Roll_Steps.Weekly_Notes(job.Skip(2).ToArray())
            Case "roll setup" : Roll_Steps.Setup_Job(job.Skip(2).ToArray())
            Case "roll again" : Roll_Steps.Roll_Again(job.Skip(2).ToArray())
            Case "roll open" : Roll_Steps.Roll_Open(job.Skip(2).ToArray())
            Case "finance again" : Roll_Steps.Finance_Again(job.Skip(2).ToArray())
            Case "roll report" : Roll_Steps.Roll_Report(job.Skip(2).ToArray())
            Case "finance analysis" : Roll_Steps.Finance_Analysis(job.Skip(2).ToArray())
            Case "finance report" : Roll_Steps.Finance_Report(job.Skip(2).ToArray())
            Case "dashboard finance" : Roll_Steps.Dashboard_Finance(job.Skip(2).ToArray())
            Case "create" : Report_Steps.File_Answer = job.ElementAtOrDefault(3) : Array.ForEach(job(2).Split("|"c), AddressOf Report_Steps.Create) ' one report after another
            Case "saved" : Report_Steps.View_Saved(job(2))
            Case "manual family" : Report_Steps.Manual_Family(job(2))
            Case "date tag" : Report_Steps.Date_Tag(job(2))
            Case "subject family" : Report_Steps.Subject_Family(job(2))
            Case "all information" : Report_Steps.Ticks = job(2).Split("|"c) : Report_Steps.Create("All Family Information")
            Case "manual" : Report_Steps.Ticks = job(2).Split("|"c) : Report_Steps.Create("Manual Report")
            Case "venues" : Venue_Steps.Input = job.Skip(2).ToArray() : Main_Menu_Activate_Program(47)
            Case "book" : Venue_Steps.Input = job.Skip(2).ToArray() : Venue_Steps.Area()
            Case "month" : Venue_Steps.Input = job.Skip(2).ToArray() : Opened(Of A_Venue_Booking)().Tool_Display.PerformClick()
            Case "vreport" : Venue_Steps.Input = job.Skip(2).ToArray() : Venue_Steps.Report()
            Case "classsetup" : Class_Steps.Input = job.Skip(2).ToArray() : Main_Menu_Activate_Program(52)
            Case "signin" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().ToolStripButton_Sign_In_Out.PerformClick()
            Case "signin on" : Class_Steps.Sign_Date = job(2) : Class_Steps.Input = job.Skip(3).ToArray() : Opened(Of Class_Room_Manager)().ToolStripButton_Sign_In_Out.PerformClick()
            Case "delete date" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().RemoveStudentsSignInOutRecordsToolStripMenuItem.PerformClick()
            Case "pins" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().PickupPINToolStripMenuItem.PerformClick()
            Case "participation" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().ManageClassByStudentClassToolStripMenuItem.PerformClick()
            Case "creport" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Report()
            Case "load" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Load()
            Case "teachers" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Teachers()
            Case "class teachers" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Class_Teachers()
            Case "pickupids" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().PickupProjectorIDToolStripMenuItem.PerformClick()
            Case "link" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().ToolStripMenuItem5.PerformClick()
            Case "class visitors" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Visits = True : Opened(Of Class_Room_Manager)().ToolStripMenuItem5.PerformClick()
            Case "families" : Class_Steps.Families(job.Skip(2).ToArray())
            Case "menu back" : Class_Steps.Menu_Back(CInt(job(0)))
            Case "church" : Setup_Steps.Load_Church()
            Case "bulk email" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().EmailPickupsToolStripMenuItem.PerformClick()
            Case "signin cancel" : Class_Steps.Sign_In_Cancelled()
            Case "move pickup" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().ManageParentsPortraitsToolStripMenuItem.PerformClick()
            Case "move student" : Class_Steps.Input = job.Skip(2).ToArray() : Opened(Of Class_Room_Manager)().ManageClassRoomPortraitsToolStripMenuItem.PerformClick()
            Case "board" : Board(job)
            Case "sms" : Sms(job)
            Case "group email" : Email_Steps.Letter = job.ElementAtOrDefault(2) : Email_Steps.Group("btn_group_email_Click")
            Case "group sms" : Email_Steps.Group("btn_group_sms_Click")
            Case "password" : Toolbar_Steps.Signed_In()
            Case "dashboard" : Toolbar_Steps.Dashboard_Figures()
            Case "help" : Toolbar_Steps.Help()
            Case "navigate" : Toolbar_Steps.Navigate_From_Registry()
            Case "print" : Report_Steps.Create(job(2))
            Case "people report" : Report_Steps.People_Report(job(2))
            Case "email manager" : Email_Steps.Manager(job)
            Case "letter email" : Report_Steps.Ticks = job.ElementAtOrDefault(4)?.Split("|"c) : Email_Steps.Manager_Letter(job(2), job.ElementAtOrDefault(3) & "")
            Case "prayer email" : Email_Steps.Prayer_Lines = job.Skip(2).ToArray() : Email_Steps.Manager_Letter("", "prayer dispatch")
            Case "quick email" : Email_Steps.Quick(job)
            Case "assets" : Asset_Steps.Manage(job.Skip(2).ToArray())
            Case "depreciate" : Asset_Steps2.Depreciate(job.Skip(2).ToArray())
            Case "holders" : Asset_Steps2.Holders(job.Skip(2).ToArray())
            Case "asset reports" : Asset_Steps2.Reports(job.Skip(2).ToArray())
            Case "stocktake" : Asset_Steps2.Stocktake(job.Skip(2).ToArray())
            Case "category" : Asset_Steps2.Category(job(2).Split("|"c))
            Case "asset compliance" : Asset_Steps2.Compliance(job.Skip(2).ToArray())
            Case "sms list" : Messages_Steps.Sms_List(job(2), job.ElementAtOrDefault(3) = "family")
            Case "sms list edit" : Messages_Steps.Edit_List(job(2))
            Case "sponsor" : Registry_Steps.Sponsor(job(2).Split("|"c))
            Case "registry sponsor find" : Registry_Steps.Registry_Sponsor_Find(job.Skip(2).ToArray())
            Case "signature" : Signature_Steps.Design(job)
            Case "letter" : Letter_Steps.Write(job.Skip(2).ToArray())
            Case "custom report", "custom directory" : Custom_Steps.Design(job(2))
            Case "custom new" : Custom_Steps.New_Unsaved()
            Case "custom receipts" : Custom_Steps.Receipts(job.Skip(2).ToArray())
            Case "sync" : Cloud_Steps.Sync()
            Case "synced" : Cloud_Steps.Synced()
            Case "cloud files" : Cloud_Steps.Files()
            Case "cloud asset alerts" : Cloud_Steps.Asset_Alerts()
            Case "charts" : Dashboard_Steps.Charts()
            Case "group charts" : Dashboard_Steps.Group_Charts()
            Case "weekly chart" : Dashboard_Steps.Weekly_Chart(job.Skip(2).ToArray())
            Case "weekly records" : Dashboard_Steps.Weekly_Records(job.Skip(2).ToArray())
            Case "venue email" : Dashboard_Steps.Venue_Email()
            Case "dashboard venue figures" : Dashboard_Steps.Dashboard_Venue_Figures()
            Case "family group people" : Dashboard_Steps.Family_Group_People(job.Skip(2).ToArray())
            Case "custom open", "custom export" : Custom_Open_Steps.Open()
            Case "upload" : Ftp_Steps.Upload()
            Case "update" : Ftp_Steps.Update()
            Case "library reports" : Library_Report_Steps.Run(job.Skip(2).ToArray())
            Case "loan reserve" : Library_Steps.Loan_And_Reserve(job.Skip(2).ToArray())
            Case "loans history" : Library_Steps.Loans_History(job.Skip(2).ToArray())
            Case "teams" : Roster_Steps.Teams(job.Skip(2).ToArray())
            Case "associations" : Roster_Steps.Associations()
            Case "auto build", "clearance, auto build"
                If job(1).StartsWith("clearance") Then Roster_Steps.Press(Opened(Of Rosters)().ToolStripMenuItem3_Clear_Roster_Duties) ' closed by its own button
                Roster_Steps.Build_Options = job.Skip(2).ToArray() : Roster_Steps.Press(Opened(Of Rosters)().ToolStripMenuItem_Auto_Build)
            Case "email roster" : Roster_Steps.Email_Roster(job.Skip(2).ToArray())
            Case "view", "view individual" : Roster_Steps.Individual = job(1) = "view individual" : Roster_Steps.Press(Opened(Of Rosters)().ToolStripMenuItem_View)
            Case "quick date" : Roster_Steps.Quick_Date_Report(job.Skip(2).ToArray())
            Case "involvement" : Roster_Steps.Involvement(job.Skip(2).ToArray())
            Case "statistics" : Roster_Steps.Statistics(job.Skip(2).ToArray())
            Case "dashboard roster" : Roster_Steps.Dashboard_Person(job.Skip(2).ToArray())
            Case "dashboard day" : Roster_Steps.Dashboard_Day(job.Skip(2).ToArray())
            Case "category filter" : Library_Steps.Category_Filter(job.Skip(2).ToArray())
            Case "loan date filter" : Library_Steps.Loan_Date_Filter(CInt(job(2)))
            Case "directory open" : Custom_Open_Steps.Open()
            Case "family" : Family_Steps.Add(job(2))
            Case "family contacts" : Family_Steps.Contacts(job.Skip(2).ToArray())
            Case "family members" : Family_Steps.Members(job(2))
            Case "family related" : Family_Steps.Related_People(job(2))
            Case "email list" : Email_Steps.Manager_List(job(2), job.ElementAtOrDefault(3) = "individual")
            Case "email list fixed" : Email_Steps.Fixed_List(job(2), job(3))
            Case "quick sms" : Messages_Steps.Quick(job(2), job(3))
            Case "sms tracking" : Messages_Steps.Tracking_Sms(job(3))
            Case "address sms" : Email_Steps.Address_Sms()
            Case "address email" : Email_Steps.Address_Email_Twice()
            Case "registry sms" : Messages_Steps.Registry_Sms(job(2).Split("|"c))
            Case "registry funeral sms" : Messages_Steps.Registry_Funeral_Sms(job(2).Split("|"c))
            Case "sms reminder" : Messages_Steps.Roster_Reminder(job(2))
            Case "visited" : Family_Steps.Visited(job(2))
            Case "legend setup" : Legend_Steps.Setup(job.Skip(2).ToArray())
            Case "legend give" : Legend_Steps.Give(job(2))
            Case "flexi offered" : Legend_Steps.Offered(job(2))
            Case "alert family" : Alert_Steps.Add_Family(job(2))
            Case "alert setup" : Alert_Steps.alerts = job.Skip(2).ToArray() : Main_Menu_Activate_Program(45)
            Case "alert names" : Alert_Steps.Names()
            Case "asset alerts setup" : Alert_Steps.Asset_Alerts(job.Skip(2).ToArray())
            Case "asset alerts" : Alert_Steps.Asset_Alert_Rows()
            Case "class list" : Class_Steps.Input = job.Skip(2).ToArray() : Class_Steps.Visits = True : Class_Steps.Lists = True : Opened(Of Class_Room_Manager)().ToolStripMenuItem5.PerformClick()
            Case "note" : Backup_Steps.Note(job(2))
            Case "email template" : Backup_Steps.Template(job)
            Case "delete template" : Backup_Steps.Delete_Template(job(2))
            Case "filters" : Filter_Steps.Open(job(2))
            Case "dashboard child safe" : Dashboard_Steps.Child_Safe_Lists(job.Skip(2).ToArray())
            Case "dashboard registry open" : Dashboard_Steps.Registry_Open(job.Skip(2).ToArray())
        End Select
    End Sub

    ''' <summary>Answers a dialog that a job's step opens; False closes it.</summary>
    Public Function Answer(window As Form) As Boolean
        If Setup_Steps.Answer(window) OrElse Report_Steps.Answer(window) Then Return True
        If Registry_Steps.Answer(window) Then Return True
        If Roll_Steps.Answer(window) Then Return True
        If Library_Steps.Answer(window) OrElse Export_Steps.Answer(window) Then Return True
        If Venue_Steps.Answer(window) OrElse Class_Steps.Answer(window) Then Return True
        If Working(window) Then Return True
        If Safe_Steps.Answer(window) Then Return True
        If Email_Steps.Answer(window) OrElse Messages_Steps.Answer(window) Then Return True
        If Signature_Steps.Answer(window) Then Return True
        If TypeOf window Is Library_Manage_BarCode_Loan OrElse TypeOf window Is Library_Manage_BarCode_Return Then
            window.BeginInvoke(New MethodInvoker(Sub() Scan(window)))
            Return True
        End If
        If ChildSafe_Steps.Answer(window) Then Return True
        If Roster_Steps.Answer(window) Then Return True
        If Toolbar_Steps.Answer(window) Then Return True
        If Asset_Steps.Answer(window) Then Return True
        If Asset_Steps2.Answer(window) Then Return True
        If Letter_Steps.Answer(window) Then Return True
        If Custom_Steps.Answer(window) Then Return True
        If Cloud_Steps.Answer(window) Then Return True
        If Dashboard_Steps.Answer(window) Then Return True
        If Custom_Open_Steps.Answer(window) Then Return True
        If Ftp_Steps.Answer(window) Then Return True
        If Library_Report_Steps.Answer(window) Then Return True
        If Family_Steps.Answer(window) Then Return True
        If Legend_Steps.Answer(window) Then Return True
        If Alert_Steps.Answer(window) Then Return True
        If Backup_Steps.Answer(window) Then Return True
        If Filter_Steps.Answer(window) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Registry: each input line a wedding (groom surname|given|bride surname|given|date|witness 1|witness 2) typed on
    ''' the Weddings tab (the groom's and bride's names on their tabs) and saved with New (the tab is then cleared for the
    ''' next); the last one saved with Save. Then Previous, and Find of the wedding of "Jones" opened. Only controls a user
    ''' can reach are worked (Use_Steps).
    ''' </summary>
    Private Sub Marriages(weddings As String())
        Dim form = Opened(Of Registry_Church)()
        Click_On(form.btn_Marriage)
        For i As Integer = 0 To weddings.Length - 1
            Dim w = weddings(i).Split("|"c)
            Click_On(form.Marriage_Tab, form.Tab_Groom)
            Type_In(form.Groom_Surname, w(0)) : Type_In(form.Groom_Given, w(1))
            Click_On(form.Marriage_Tab, form.Tab_Bride)
            Type_In(form.Bride_Surname, w(2)) : Type_In(form.Bride_Given, w(3))
            Type_In(form.Marriage_date, w(4))
            Type_In(form.Marriage_Witness1, w(5)) : Type_In(form.Marriage_Witness2, w(6))
            Click_On(If(i < weddings.Length - 1, form.Tool_New, form.ToolButton_Save))
            Pump(2)
            Say("SAVED " & i & " tab " & form.Registry_Main_Tab.SelectedIndex & " groom '" & form.Groom_Surname.Text & "'")
        Next
        Click_On(form.Tool_Previous)
        Pump(2)
        Say("PREVIOUS " & form.Groom_Surname.Text & " & " & form.Bride_Surname.Text & " " & form.Marriage_Witness1.Text)
        Registry_Steps.Wedding_Search = "jones"
        Click_On(form.Tool_Find)
        Pump(2)
        Say("FOUND " & form.Registry_Main_Tab.SelectedIndex & " " & form.Groom_Surname.Text & " & " & form.Bride_Surname.Text & " " & form.Marriage_Witness1.Text)
    End Sub

    ''' <summary>
    ''' Library: each scan (a bar code such as 12P or 7X) typed into the window's bar code entry, then Enter, as a scanner
    ''' types it; prints the person and asset lines the window shows after each, then closes it.
    ''' </summary>
    Private Sub Scan(window As Form)
        Dim entry As Control = window.Controls.Find("bar_entry", True).First() ' its KeyPress raised as a scanner's typing raises it
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim shown = Function(name As String) CType(window.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)?.GetValue(window), Control)?.Text
        For Each code In scans
            For Each c In code & vbCr
                press.Invoke(entry, {New KeyPressEventArgs(c)})
            Next
            Say("SCAN " & code & " | " & shown("last_person") & " | " & shown("last_asset"))
        Next
        window.Close()
    End Sub
End Module
