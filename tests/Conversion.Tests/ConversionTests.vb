' Tests of 001 SOLTEREL Conversion: each job run from its start form (MainMenu) with old-layout databases made here,
' the program's dialogs answered by DialogDriver, and the converted files read back through the Jet stand-in.
Imports Xunit
Imports SOLTEREL_Conversion

Public Class ConversionTests

    Private Const OldStartup As String = "CREATE TABLE TBL_Startup (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, Security YESNO, Encrpted_Notebook YESNO, Version TEXT)"

    ''' <summary>The current family and global databases: an edition 13 church and its global file, in the old layout
    ''' (no current columns, Position before it was Position1), converted into church 1 and the global folder.</summary>
    <Fact>
    Public Sub Convert_brings_PC13_family_and_global_databases_to_the_current_layout()
        Dim root As String = NewFolder()
        Dim old As String = IO.Path.Combine(root, "PC_13")
        Dim data As String = IO.Path.Combine(root, "Pastoral_Care_14_Data")
        MakeOldDatabase(IO.Path.Combine(old, "Church1", "PC13_family.pas"), OldStartup,
            "INSERT INTO TBL_Startup (Security, Encrpted_Notebook, Version) VALUES (False, False, '13')",
            "CREATE TABLE Tbl_surname (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, Surname_ID LONG, Surname TEXT)",
            "INSERT INTO Tbl_surname (Surname_ID, Surname) VALUES (7, 'Smith')",
            "CREATE TABLE Tbl_people (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, Person_ID LONG, Surname_ID LONG, Name TEXT, Position LONG)",
            "INSERT INTO Tbl_people (Person_ID, Surname_ID, Name, Position) VALUES (11, 7, 'Anne', 2)",
            "INSERT INTO Tbl_people (Person_ID, Surname_ID, Name, Position) VALUES (12, 7, 'Ben', 3)")
        MakeOldDatabase(IO.Path.Combine(old, "Global", "PC13_Global.pas"), OldStartup,
            "INSERT INTO TBL_Startup (Security, Encrpted_Notebook, Version) VALUES (False, False, '13')",
            "CREATE TABLE Tbl_Label_Master_List (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, ID LONG, Label_Name TEXT)",
            "INSERT INTO Tbl_Label_Master_List (ID, Label_Name) VALUES (1, 'Avery 16')")
        Install(root)
        ' The current databases stand there already, as the main program's first start copies them from master\.
        Dim master As String = IO.Path.Combine(Tests_Folder, "master")
        IO.File.Copy(IO.Path.Combine(master, "SOLTEREL_Family.Pas"), IO.Path.Combine(data, "Church1", "SOLTEREL_Family.Pas"))
        IO.File.Copy(IO.Path.Combine(master, "SOLTEREL_Global.Pas"), IO.Path.Combine(data, "Global", "SOLTEREL_Global.Pas"))

        Using driver As New DialogDriver
            Dim menu As MainMenu = StartMainMenu(data, driver)
            Assert.NotEqual(0, menu.Test_For_Edition(root & "\"))
            SetGlobal("Memory_of_From_Path", Shared_Value("From_path"))
            Control(menu, "btn_conversion").Enabled = True
            CType(Control(menu, "btn_conversion"), Button).PerformClick()
            Assert.Contains(driver.Messages, Function(m) m.Contains("successfully converted"))
            Assert.DoesNotContain(driver.Messages, Function(m) m.StartsWith("error dialog"))
        End Using

        Dim family As String = IO.Path.Combine(data, "Church1", "SOLTEREL_Family.Pas")
        Dim people As DataTable = Query(family, "SELECT Person_ID, Name, Position1, Preferred_Name FROM tbl_people ORDER BY Person_ID")
        Assert.Equal({"Anne|2", "Ben|3"}, people.Rows.Cast(Of DataRow).Select(Function(r) r("Name") & "|" & r("Position1")).ToArray())
        Assert.Equal("Smith", Query(family, "SELECT Surname FROM tbl_surname WHERE Surname_ID = 7").Rows(0)(0))
        Dim labels As DataTable = Query(IO.Path.Combine(data, "Global", "SOLTEREL_Global.Pas"), "SELECT Label_Name, Position1 FROM tbl_label_master_list")
        Assert.Equal("Avery 16", labels.Rows(0)("Label_Name"))
        Assert.True(IO.File.Exists(IO.Path.Combine(data, "Church1", "Loaded.dat")))
    End Sub

    ''' <summary>The data folder comes from local_data_drive.dat beside the program, also where the system folder is
    ''' unknown (Environment.SystemDirectory is "" under Mono).</summary>
    <Fact>
    Public Sub Data_folder_is_read_from_local_data_drive_dat()
        Dim root As String = NewFolder() & "/"
        IO.File.WriteAllText(root & "local_data_drive.dat", "/srv/church/" & vbLf)
        SetGlobal("root_path", root)
        GetType(MainMenu).Assembly.GetType("SOLTEREL_Conversion.Startup_Shutdown").GetMethod("find_local_drive").Invoke(Nothing, Nothing)
        Assert.Equal("/srv/church/", Shared_Value("local_data_drive"))
    End Sub

    ''' <summary>An edition 10 records file (one database for everything): the people are mirrored and each person and
    ''' family gets the detail rows the current layout expects.</summary>
    <Fact>
    Public Sub Convert_from_PC10_records_fills_the_tables_the_older_editions_lacked()
        Dim root As String = NewFolder()
        Dim data As String = IO.Path.Combine(root, "Pastoral_Care_14_Data")
        MakeOldDatabase(IO.Path.Combine(root, "Pastoral_Care_10_Data", "Church1", "PC10_records.pas"), OldStartup,
            "INSERT INTO TBL_Startup (Security, Encrpted_Notebook, Version) VALUES (False, False, '10')",
            "CREATE TABLE Tbl_surname (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, Surname_ID LONG, Surname TEXT)",
            "INSERT INTO Tbl_surname (Surname_ID, Surname) VALUES (5, 'Jones')",
            "CREATE TABLE Tbl_people (Dummy_Key INTEGER PRIMARY KEY AUTOINCREMENT, Person_ID LONG, Surname_ID LONG, Name TEXT)",
            "INSERT INTO Tbl_people (Person_ID, Surname_ID, Name) VALUES (21, 5, 'Cara')")
        Install(root)

        Using driver As New DialogDriver
            Dim menu As MainMenu = StartMainMenu(data, driver)
            Assert.NotEqual(0, menu.Test_For_Edition(root & "\"))
            Assert.Equal(10, Shared_Value("edition_converted"))
            SetGlobal("Memory_of_From_Path", Shared_Value("From_path"))
            Control(menu, "btn_conversion").Enabled = True
            CType(Control(menu, "btn_conversion"), Button).PerformClick()
            Assert.Contains(driver.Messages, Function(m) m.Contains("successfully converted") AndAlso m.Contains("not able to be converted"))
        End Using

        Dim family As String = IO.Path.Combine(data, "Church1", "SOLTEREL_Family.Pas")
        Assert.Equal(5, Query(family, "SELECT Surname_ID FROM tbl_people_mirror WHERE Person_ID = 21").Rows(0)(0))
        Assert.Equal(1, Query(family, "SELECT * FROM tbl_personal_details WHERE Person_ID = 21").Rows.Count)
        Assert.Equal(1, Query(family, "SELECT * FROM tbl_address WHERE Surname_ID = 5").Rows.Count)
    End Sub

    ''' <summary>Choosing the data by hand: a network copy (PC_12) is found with its edition; an empty folder is not
    ''' taken for one.</summary>
    <Fact>
    Public Sub Manual_choice_finds_the_edition_in_the_chosen_folder_and_refuses_an_empty_one()
        Dim root As String = NewFolder()
        MakeOldDatabase(IO.Path.Combine(root, "PC_12", "Church1", "PC12_family.pas"), OldStartup)
        Using driver As New DialogDriver
            Dim menu As MainMenu = StartMainMenu(IO.Path.Combine(root, "Pastoral_Care_14_Data"), driver)
            SetGlobal("previous_on_network", 0)
            Assert.NotEqual(0, menu.Test_For_Edition(root & "\"))
            Assert.Equal(12, Shared_Value("edition_converted"))
            Assert.Equal(root & "\PC_12", Shared_Value("From_path"))
            Assert.Equal(-1, Shared_Value("previous_on_network"))
            Assert.Equal(0, menu.Test_For_Edition(NewFolder() & "\"))
        End Using
    End Sub

    ''' <summary>The start's search (Edition_Search) on a machine with no earlier edition: the search dialog closes by
    ''' itself and the form reports that nothing was found, with Convert off.</summary>
    <Fact>
    Public Sub Edition_search_with_no_previous_edition_is_reported()
        Using driver As New DialogDriver
            Dim menu As MainMenu = StartMainMenu(IO.Path.Combine(NewFolder(), "Pastoral_Care_14_Data"), driver)
            Dim started As Date = Now
            Dim search As New Edition_Search
            search.ShowDialog()
            Assert.True((Now - started).TotalSeconds < 10)
            Assert.Equal("", Shared_Value("From_path"))
            Assert.StartsWith("Unable to find previous edition", Control(menu, "Path_Setting").Text)
            Assert.False(Control(menu, "btn_conversion").Enabled)
        End Using
    End Sub

    ''' <summary>A church position with no database in the chosen folder is reported, and nothing is converted.</summary>
    <Fact>
    Public Sub Converting_a_church_position_with_no_database_is_reported()
        Dim root As String = NewFolder()
        Dim data As String = IO.Path.Combine(root, "Pastoral_Care_14_Data")
        MakeOldDatabase(IO.Path.Combine(root, "PC_13", "Church1", "PC13_family.pas"), OldStartup)
        Install(root)
        Using driver As New DialogDriver With {.ChurchIndex = 1}
            Dim menu As MainMenu = StartMainMenu(data, driver)
            Assert.NotEqual(0, menu.Test_For_Edition(root & "\"))
            SetGlobal("Memory_of_From_Path", Shared_Value("From_path"))
            Control(menu, "btn_conversion").Enabled = True
            CType(Control(menu, "btn_conversion"), Button).PerformClick()
            Assert.Contains(driver.Messages, Function(m) m.StartsWith("No database exists"))
            Assert.False(IO.File.Exists(IO.Path.Combine(data, "Church2", "SOLTEREL_Family.Pas")))
        End Using
    End Sub

End Class
