''' <summary>
''' Builds a two-level tree of tutorial topics and, when one is picked, passes its numeric key to
''' Launch_Tutor. The Load handler adds one root node per topic group, named with a letter, and
''' under it child nodes named with numbers. AfterSelect reads the selected node's name with Val. A
''' letter root gives 0, which disables Play, and a numbered child enables Play and stores that
''' number in Tutor_to_Run. The Play button and a double-click both launch that stored number. On
''' the first Shown event, the two values in Tutor_Location choose which node starts selected, and
''' both are then reset to zero.
''' </summary>
Public Class Web_Tutor
    ''' <summary>
    ''' Key of the child node most recently selected, as a number. It is set only in AfterSelect and
    ''' read only by Btn_Play_Click. Selecting a root node leaves it unchanged, so Play being
    ''' disabled is what stops an old value from being launched.
    ''' </summary>
    Dim Tutor_to_Run As Integer
    ''' <summary>
    ''' Starts at the Integer default of 0 and becomes -1 on the first Shown event, so the start-up
    ''' selection in Web_Tutor_Shown runs once per form instance.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Web_Tutor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes, so this instance cannot be shown again and a new
        ' Web_Tutor has to be created to reopen it.
        Dispose()
    End Sub
    Private Sub Web_Tutor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Position of the current root node in Report_tree.Nodes. Each group's children are added
        ' through Nodes(I_TEMP), so it must be incremented right after each root is added.
        ' Otherwise the children would land under the previous group.
        Dim I_TEMP As Integer

        ' BeginUpdate defers repainting while about a hundred nodes are added, and the matching
        ' EndUpdate comes after the last child. Clear empties the tree before it is rebuilt.
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()
        '*******************
        ' Add Root Node
        '*******************
        Report_tree.Nodes.Add("A", "Getting Started")
        ' The first root was just added at index 0. Later roots are reached by counting up from
        ' here, not by their key.
        I_Temp = 0
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("1", "Step 1 - The Main Menu", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("2", "Step 2 - Setting Up the Family File Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("3", "Step 3 - Adding a Family", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("4", "Step 4 - Navigating the Family File", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("5", "Step 5 - Using Tagging", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        ' Root keys are letters so that Val returns 0 for them in AfterSelect, which keeps Play
        ' disabled when a group heading is selected.
        Report_tree.Nodes.Add("B", "Reports")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("6", "Step 1 - Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("7", "Step 2 - Using Filters", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("8", "Step 3 - Sort", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("9", "Step 4 - Formatting Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        ' Keys run on across groups rather than restarting, so "Step 1 - Cloud Introduction" under
        ' this root is tutor 10. That is the sum of the 5 Getting Started and 4 Reports children
        ' before it, plus one.
        Report_tree.Nodes.Add("C", "Cloud")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("10", "Step 1 - Cloud Introduction", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("11", "Step 2 - Setting Up Host", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("12", "Step 3 - Sharing Dropbox", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("13", "Step 4 - Cloud Guest Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("14", "Step 5 - Running Cloud", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("15", "Step 6 - Dropbox Tips", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("D", "Visitation")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("16", "Step 1 - Visitation Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("17", "Step 2 - Visitation Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("18", "Step 3 - Visitation Request 1", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("19", "Step 4 - Visitation Requests 2", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("20", "Step 5 - Visitation Complete", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("21", "Step 6 - Visitation Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("E", "Roll")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("22", "Step 1 - Roll Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("23", "Step 2 - Roll Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("24", "Step 3 - Add Attendance", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("25", "Step 4 - Add/Edit Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("26", "Step 5 - Roll Reports", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("27", "Step 6 - Roll Statistics Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("F", "Finance")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("28", "Step 1 - Financial Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("29", "Step 2 - Financial Pin Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("30", "Step 3 - Financial Project Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("31", "Step 4 - Editing Financial Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("32", "Step 5 - Individual Financial Analysis", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("G", "Weekly Statistics")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("33", "Step 1 - Weekly Statistics Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("34", "Step 2 - Weekly Statistics Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("35", "Step 3 - Adding Weekly Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("36", "Step 4 - Editing Weekly Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("37", "Step 5 - Weekly Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("H", "Rosters")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("38", "Step 1 - Rosters Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("39", "Step 2 - Understanding Events & Duties", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("40", "Step 3 - Setting Up Rosters", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("41", "Step 4 - Adding People to Duties", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("42", "Step 5 - Building Roster Dates", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("43", "Step 6 - Adding People to the Roster (method 1)", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("44", "Step 7 - Adding People to the Roster (method 2)", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("45", "Step 8 - Adding people using the Auto Build", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("46", "Step 9 - Using Rules", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("47", "Step 10 - Recording Absences", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("48", "Step 11 - Association Rules", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("49", "Step 12 - Roster Reports", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("50", "Step 13 - Email and SMS Roster Reminders", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("51", "Step 14 - Clearing Roster Data", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("I", "Child Safe")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("52", "Step 1 - Child Safe Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("53", "Step 2 - Child Safe Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("54", "Step 3 - Security Settings", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("55", "Step 4 - Adding Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("56", "Step 5 - Child Safe Reports", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("57", "Step 6 - Child Safe Alerts", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("J", "Library Manager")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("58", "Step 1 - Setting Up Library", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("59", "Step 2 - Adding Library Assets", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("60", "Step 3 - Borrowing Assets", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("61", "Step 4 - Loan Assets", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("62", "Step 5 - Returning Assets (1)", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("63", "Step 6 - Returning Assets (2)", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("64", "Step 7 - Library Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("K", "Registry")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("65", "Step 1 - Registry Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("66", "Step 2 - Registry Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("67", "Step 3 - Adding Commitments", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("68", "Step 4 - Adding Wedding Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("69", "Step 5 - Adding funeral Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("70", "Step 6 - Finding Records", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("71", "Step 7 - Registry Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("L", "Venue Booking")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("72", "Step 1 - Venue Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("73", "Step 2 - Venue Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("74", "Step 3 - Monthly Display", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("75", "Step 4 - Making a Booking", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("76", "Step 5 - Editing a Booking", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("77", "Step 6 - Availability", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("78", "Step 7 - Using Filters", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("79", "Step 8 - Venue Manager", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("80", "Step 9 - Venue Manager Tool bar", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("81", "Step 10 - Venue Manager Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        ' Several roots from here on share the key "L". Roots are still reached only by position
        ' through I_TEMP, so this is root index 12 and its children attach correctly.
        Report_tree.Nodes.Add("L", "Classroom Manager")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("200", "Step 1 - Classroom Manager Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("201", "Step 2 - Classroom Manager Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("202", "Step 3 - Create a Student", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("203", "Step 4 - Create a Pickup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("204", "Step 5 - Create a Teacher", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("205", "Step 6 - Manage Data", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("206", "Step 7 - Delete Data", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("207", "Step 8 - Viewing Data", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("208", "Step 9 - Sending SMS / Email", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("209", "Step 10 - Sign In / Out", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("210", "Step 11 - Reports", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("L", "Asset Manager")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("220", "Step 1 - Asset Manager Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("221", "Step 2 - Asset Manager Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("222", "Step 3 - Add New Asset", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("223", "Step 4 - Edit Asset", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("224", "Step 5 - Asset Reports", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("225", "Step 6 - Asset Statistics", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("226", "Step 7 - Tagging Assets", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("227", "Step 8 - Add New Stocktake", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("228", "Step 9 - View a Stocktake", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("229", "Step 10 - Asset Alerts", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("L", "The Explore Tab")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("82", "Step 1 - Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("83", "Step 2 - Reports", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("84", "Step 3 - Dashboard", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("85", "Step 4 - SMS", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("86", "Step 5 - Email", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("87", "Step 6 - Email Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("88", "Step 7 - Tagging", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("89", "Step 8 - School Year Manager", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("90", "Step 9 - Group History", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("91", "Step 10 - People to Group", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("92", "Step 11 - Group to Group", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("93", "Step 12 - View Saved Reports", 14, 15)
        ' Step 13 of this group has key 113 even though its neighbours are 82 to 93. Launch_Tutor
        ' receives 113 when it is played, not 94.
        Report_tree.Nodes(I_TEMP).Nodes.Add("113", "Step 13 - Portrait Manager", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("L", "The Utilities Tab")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("94", "Step 1 - Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("95", "Step 2 - Custom Directories", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("96", "Step 3 - Custom Report", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("97", "Step 4 - Custom Letter", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("98", "Step 5 - Email Signature", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("99", "Step 6 - Backup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("100", "Step 7 - Restore", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("101", "Step 8 - Clearance", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("102", "Step 9 - Export", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("103", "Step 10 - Smartphone", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("104", "Step 11 - Alerts", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("105", "Step 12 - Upload to Pastoral Care", 14, 15)
        '*******************
        ' Add Root Node
        '*******************
        I_TEMP += 1
        Report_tree.Nodes.Add("L", "The Setup Tab")
        '*******************
        ' Build List of Tutorials
        '*******************
        Report_tree.Nodes(I_TEMP).Nodes.Add("106", "Step 1 - Overview", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("107", "Step 2 - Global Settings", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("108", "Step 3 - Security", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("109", "Step 4 - Vision", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("110", "Step 5 - Network Setup", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("111", "Step 6 - Network Locks", 14, 15)
        Report_tree.Nodes(I_TEMP).Nodes.Add("112", "Step 7 - Cloud Configuration", 14, 15)
        ' Ends the deferred update started at the top, so the tree repaints once with all 17 roots
        ' and their children.
        Report_tree.EndUpdate()

        ' The image list is attached after the nodes exist. The image indices given to each child
        ' take effect once the list is assigned.
        Report_tree.ImageList = ImageList1
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Close raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub Report_tree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect

        ' Val reads the leading number in the node name. For example, "12" gives 12, while a root
        ' name such as "A" gives 0. A child selection therefore enables Play and a root selection
        ' disables it.
        If Val(e.Node.Name) > 0 Then
            Btn_Play.Enabled = True
            ' Val returns a Double, so CInt converts it to the Integer passed to Launch_Tutor. For
            ' example, selecting "Step 3 - Sharing Dropbox" stores 12.
            Tutor_to_Run = CInt(Val(e.Node.Name))
        Else
            ' Tutor_to_Run keeps its previous value here. It is only guarded by Play being
            ' disabled.
            Btn_Play.Enabled = False
        End If

    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        ' A double-click routes through the Play button instead of calling Launch_Tutor directly.
        ' Because PerformClick raises Click only when the button can be selected, double-clicking
        ' a root node while Play is disabled launches nothing.
        Btn_Play.PerformClick()

    End Sub

    Private Sub Btn_Play_Click(sender As Object, e As EventArgs) Handles Btn_Play.Click
        ' Uses the number stored by the last AfterSelect on a child node, not the node under the
        ' mouse.
        Launch_Tutor(Tutor_to_Run)


    End Sub

    Private Sub Web_Tutor_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'Move the Treeview to the tutor that we are going to be playing
        If loaded <> -1 Then
            ' Marks the start-up selection as done, so a later Shown event on this instance skips
            ' it.
            loaded = -1


            ' Tutor_Location(0) is read as a one-based root position, with 0 meaning none was set,
            ' and Tutor_Location(1) as a zero-based child position. For example, values of 3 and 2
            ' select Nodes(2).Nodes(2), "Step 3 - Sharing Dropbox", whose key is 12. Either value
            ' outside the tree's range makes the indexer throw.
            If Tutor_Location(0) > 0 Then
                ' Setting SelectedNode raises AfterSelect, which enables Play and sets
                ' Tutor_to_Run, so the preselected tutor can be played at once.
                Report_tree.SelectedNode = Report_tree.Nodes(Tutor_Location(0) - 1).Nodes(Tutor_Location(1))
            Else
                ' With no location set, the first child of the first root is selected. AfterSelect
                ' then stores tutor 1.
                Report_tree.SelectedNode = Report_tree.Nodes(0).Nodes(0)
            End If


            ' Both positions are cleared after use, so a form opened later without a new location
            ' falls back to the first tutor.
            Tutor_Location(0) = 0
            Tutor_Location(1) = 0

        End If
    End Sub
End Class
