''' <summary>
''' Fills the list controls of two forms with fixed catalogues of captions, each wrapped in
''' Common_ListItem.ItemData together with an integer ID. Setup_Main_Menu loads the four MainMenu
''' menu lists and a database-choice list, then selects the first row of each menu list.
''' Security_Access_Setup loads the six Level lists on Security_setup. Both procedures only append
''' to the controls of the form instances, so a second call would show every entry twice. Each
''' procedure numbers its entries on its own, so the same caption can carry different IDs on the two
''' forms.
''' </summary>
Module MainMenu_Security_Setup

    ''' <summary>
    ''' Adds 52 entries across the four menu lists. The IDs run from 1 to 55, leaving 40, 50 and 54
    ''' unused, and each ID is used once across all four lists, so an ID alone identifies an entry
    ''' whichever list it came from. Position and ID differ: Visitation Management is the third
    ''' entry added (index 2) but carries ID 18.
    ''' </summary>
    Sub Setup_Main_Menu()
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Add a Family", 1))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Search For a Family", 2))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Visitation Management", 18))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Roll", 3))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Financial Records", 4))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Weekly Statistics", 5))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Rosters", 6))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Child Safe", 7))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Library Manager", 8))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Registry", 39))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Venue Booking", 44))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Classroom Manager", 51))
        MainMenu.menu_List0.Items.Add(New Common_ListItem.ItemData("Asset Manager", 49))
        ' This list takes plain strings rather than ItemData, so its two rows have no ID and can
        ' be told apart only by their text or position. The selection reset at the end of this
        ' procedure does not touch this list.
        MainMenu.DB_Listbox.Items.Add("Load a New Church Database")
        MainMenu.DB_Listbox.Items.Add("Load Training Database")

        ' The second menu list starts at index 0 with Create Reports, ID 9. The IDs here carry on
        ' the shared numbering rather than restarting, for example Portrait Manager is 55, the
        ' highest menu ID.
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Create Reports", 9))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Dashboard", 41))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("SMS Manager", 10))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Email Manager", 11))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Tagging", 15))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("School Year Manager", 16))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Group History Manager", 20))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("People To Group Relationship", 14))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Group To Group Relationship", 12))
        MainMenu.menu_List1.Items.Add(New Common_ListItem.ItemData("Portrait Manager", 55))

        ' The third menu list mixes designers, saved-report viewing, backup and restore, export
        ' and alert entries. Backup Data (24) and Restore Data (25) are the only two consecutive
        ' IDs placed next to each other in this list.
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Custom Directory Designer", 17))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Custom Report Designer", 22))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Custom Letter Writer", 23))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Email Signature Designer", 48))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("View Saved Reports", 13))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Backup Data", 24))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Restore Data", 25))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("File Clearance", 26))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Export", 21))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Smartphone", 43))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Date Alerts", 45))
        MainMenu.menu_List2.Items.Add(New Common_ListItem.ItemData("Upload Data to Pastoral Care", 46))

        ' The fourth menu list repeats many captions from menu_List0 under different IDs. For
        ' example, Child Safe is 7 in menu_List0 and 31 here, and Registry is 39 there and 42
        ' here. The same caption in two lists is therefore a separate entry.
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Global Settings", 33))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Family File", 27))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Visitation", 19))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Roll - Finance - Weekly Statistics", 29))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Rosters", 30))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Child Safe", 31))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Library Manager", 32))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Registry", 42))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Venue Booking", 47))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Classroom Manager", 52))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Asset Manager", 53))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Security", 34))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Vision", 35))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Multi User License", 36))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Network Configuration", 37))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Network Locked Files", 38))
        MainMenu.menu_List3.Items.Add(New Common_ListItem.ItemData("Cloud Guest Configuration", 28))

        ' Index 0 is valid only once a list holds at least one row, so these four lines must stay
        ' after the Adds above. Each list then opens with its first entry selected, for example
        ' Add a Family (ID 1) in menu_List0.
        MainMenu.menu_List0.SelectedIndex = 0
        MainMenu.menu_List1.SelectedIndex = 0
        MainMenu.menu_List2.SelectedIndex = 0
        MainMenu.menu_List3.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Loads 77 permission entries into Level1 through Level6. The IDs run from 1 to 82, leaving 6,
    ''' 15, 65, 72 and 78 unused, and each ID appears only once across the six lists. This numbering
    ''' is separate from the menu's: Visitation Management is 18 on the main menu and 10 here.
    ''' Unlike Setup_Main_Menu, no SelectedIndex is set, so the Level lists start with nothing
    ''' selected.
    ''' </summary>
    Sub Security_Access_Setup()

        ' Several features appear here as pairs of entries, where the main menu has one. Examples
        ' are Read/Write Family Files (2) against Read Only Family Files (31), Full Financial
        ' Access (5) against P.I.N. Financial Only (4), and the full and read-only Registry and
        ' Venue Book entries.
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Add a Family", 1))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Read/Write Family Files", 2))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Read Only Family Files", 31))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Notebook-Family Notes", 24))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("NoteBook-Visitation Notes", 26))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("NoteBook-Personal Notes", 29))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Birth Date Access", 25)) ' To edit birth dates in a separate security level
        ' Level1 keeps roughly the order of menu_List0, but with its own IDs. Roll is the one
        ' entry whose ID, 3, matches between the two forms.
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Visitation Management", 10))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Roll", 3))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Full Financial Access", 5))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("P.I.N. Financial Only", 4))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Weekly Statistics", 62))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Rosters", 36))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Child Safe", 41))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Library Manager", 44))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Registry - Full Access", 70))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Registry - Read Only", 74))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Venue Book - Full Access", 71))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Venue Book - Read Only", 75))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Classroom Manager", 76))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Classroom Manager Delete", 82))
        Security_setup.Level1.Items.Add(New Common_ListItem.ItemData("Asset Manager", 77))


        ' Level2 follows the captions of menu_List1, though Portrait Manager sits earlier here
        ' than on the menu. The People to Group and Group to Group entries are 8 and 63 here,
        ' against 14 and 12 on the main menu.
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Create Reports", 7))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Dashboard", 68))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("SMS Manager", 45))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Email Manager", 30))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Tagging", 9))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Portrait Manager", 81))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("School Year Manager", 34))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Group History Manager", 35))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("People to Group", 8))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("Group to Group", 63))

        ' Level3 holds the designer, backup, restore, file clearance, export, smartphone and alert
        ' permissions. The three designer entries use shortened captions, such as Custom Report
        ' for the menu's Custom Report Designer.
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Custom Directory", 64))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Custom Report", 14))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Custom Letter", 11))
        Security_setup.Level2.Items.Add(New Common_ListItem.ItemData("View Saved Reports", 13))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Backup Data", 16))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Restore Data", 17))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("File Clearance", 18))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Export", 12))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Smartphone", 67))
        Security_setup.Level3.Items.Add(New Common_ListItem.ItemData("Alerts", 73))

        ' Level4 holds settings-style permissions matching many captions of menu_List3, again with
        ' different numbers. Global Settings is 20 here against 33 on the menu, and Venue Booking
        ' is 21 here against 47.
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Global Settings", 20))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Family File", 19))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Visitation", 27))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Roll/Finance/Weekly", 28))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Roster", 37))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Child Safe", 42))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Library Manager", 43))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Registry", 69))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Venue Booking", 21))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Class Sign In / Out", 79))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Asset Manager", 80))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Vision", 22))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Network Configuration", 23))
        Security_setup.Level4.Items.Add(New Common_ListItem.ItemData("Network Locked Files", 33))

        ' Level5 entries name family-file sections such as Status, Medical and Flexi Fields. Most
        ' of these captions have no entry in Setup_Main_Menu. The caption Visitation occurs three
        ' times in this document with three IDs: 19 on the main menu, 27 in Level4 and 40 here.
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Status", 49))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Individual Group", 50))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Ministry", 51))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Medical", 53))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Relationship", 54))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Individual Dates", 56))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Flexi Fields", 57))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("SMS Lists", 58))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Email List", 59))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Family Other Contacts", 32))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Family Group", 60))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Family Events", 39))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Family Dates", 61))
        Security_setup.Level5.Items.Add(New Common_ListItem.ItemData("Visitation", 40))

        ' Level6 mixes cloud log, QuickDate and visit request entries with four main-menu tab
        ' entries. The tab entries are the last four adds, and their IDs (55, 48, 46, 52) are not
        ' in ascending order.
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Cloud Log Information", 66))
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("QuickDate", 38))
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Visit Request", 47))
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Main Menu Groups Tab", 55))  ' Main Menu Tab Indicators
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Main Menu Visit Tab", 48))
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Main Menu SMS Tab", 46))
        Security_setup.Level6.Items.Add(New Common_ListItem.ItemData("Main Menu Email Tab", 52))

    End Sub
End Module
