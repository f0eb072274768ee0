' Fills a TreeView with the classroom report menu: four top-level categories (Students, Pickups,
' Teachers, Class), each holding report leaves and folders of related reports, and for the first
' three a Letters folder listing custom letter files found on disk. Build_Class_Room_Report_tree
' does all the adding and calls one of the three *_Load_Custom_Letters routines per category,
' passing the category's top-level index and the child index its new Letters folder will take.
' Folders are reached by numeric position rather than by key, so the order in which nodes are
' added must stay exactly as written. Each leaf key is R plus a number that matches a Case value
' in load_Class_Room_Report.
Imports Custom_Report
Imports System.IO
Imports GrapeCity.ActiveReports
Module Class_Room_Report_Tree_Build

    ''' <summary>
    ''' Rebuilds the whole tree on each call. Ps holds the index of the current top-level category
    ''' and Sub_p the index of the folder being filled inside it. Both are plain positions, so they
    ''' are correct only because Nodes.Clear empties the tree first and every node is appended in a
    ''' fixed order.
    ''' </summary>
    Public Sub Build_Class_Room_Report_tree(ByVal Report_Tree As TreeView, ByVal imagelist1 As ImageList)
        Access_Form_Page = Format_Page

        Dim Sub_p As Integer

        ' BeginUpdate stops the control repainting while over a hundred nodes are added. The
        ' Finally block pairs it with EndUpdate, so drawing resumes even if an Add throws part way
        ' through.
        Report_Tree.BeginUpdate()
        Try
        Report_Tree.Nodes.Clear()
        Dim Ps As Integer = 0

        ' Keys repeat: "F" is used for all four categories, and folder keys such as "G", "O" and
        ' "Q" recur, so a lookup by key would find only the first match. That is why categories
        ' and folders are addressed by index. On leaf Adds, the two trailing numbers are the image
        ' index and the selected-image index into the ImageList attached at the end. Folder nodes
        ' pass neither and show the tree's default image.
        Report_Tree.Nodes.Add("F", "Students")
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1501", "Student Details", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1581", "Student \ Pickup", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1606", "Student Alerts", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1610", "Student Birth Date Analysis", 2, 3)

        ' Sub_p must equal this folder's position among the category's children. The four report
        ' leaves above take indices 0 to 3, so Attendance Records lands at 4. Inserting or
        ' removing a leaf before it shifts every later folder, and the fixed Sub_p values then
        ' point at the wrong node or past the end.
        Report_Tree.Nodes.Item(Ps).Nodes.Add("Q", "Attendance Records")
        Sub_p = 4
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1503", "Student Sign In / Out Records", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1576", "Student Attendance Status", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1578", "Student Attendance Statistics Display 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1579", "Student Attendance Statistics Display 2", 2, 3)

        ' Appended right after Attendance Records, so it sits at index 5; each later folder is one
        ' higher.
        Report_Tree.Nodes.Item(Ps).Nodes.Add("K", "Portraits")
        Sub_p = 5
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1502", "Student Portraits 1 (5 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1562", "Student Portraits 2 (4 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1572", "Student Portraits 3 (3 per row)", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("P", "Check Lists")
        Sub_p = 6
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1504", "Check List 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1505", "Check List 2", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1506", "Check List 3", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1507", "Check List 4", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1508", "Check List 5", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1509", "Check List 6", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1510", "Check List 7", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1511", "Check List 8", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1512", "Check List 9", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1513", "Check List 10", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1514", "Check List 11", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1515", "Check List 12", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1516", "Check List 13", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1517", "Check List 14", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1518", "Check List 15", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1519", "Check List 16", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1520", "Check List 17", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("N", "Student BarCode")
        Sub_p = 7
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1582", "BarCode 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1583", "BarCode 2", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1584", "BarCode 3", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1585", "BarCode 4", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1586", "BarCode 5", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1587", "BarCode 6", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1588", "BarCode 7", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1590", "BarCode 8 (Name Tag)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1591", "BarCode 9 (Name Tag & ID#)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1592", "BarCode 10 (Personal ID#)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1593", "BarCode Reader Test", 2, 3)

        ' Labels is the fifth folder after four leaves, so it takes index 8, and the Letters
        ' folder added next will take 9.
        Report_Tree.Nodes.Item(Ps).Nodes.Add("H", "Labels")
        Sub_p = 8
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1563", "Mailing Label", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1564", "Name Tag", 2, 3)

        ' Sub_p now names the index the Letters folder will occupy. The callee adds that folder
        ' itself and relies on this value equalling the category's current child count.
        Sub_p += 1
        ' A failure while listing letters is swallowed so the remaining categories still get
        ' built. For example, GetFiles throws when the letter directory does not exist. That
        ' happens after the Letters folder and its Full Display entry were added, so the folder is
        ' left holding only that entry.
        Try
            Student_Load_Custom_Letters(Report_Tree, Ps, Sub_p)
        Catch ex As Exception
        End Try

        ' Moves to the next top-level slot: Pickups becomes node 1 because exactly one category
        ' was added before it.
        Ps += 1
        Report_Tree.Nodes.Add("F", "Pickups")
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1521", "Pickup Details", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1607", "Pickup \ Student", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1523", "Pickup P.I.N.", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1580", "Pickup ID", 2, 3)

        ' Pickups has four leaves (indices 0 to 3), so its folders run Portraits 4, Check Lists 5,
        ' Pickup BarCode 6, Labels 7 and Letters 8.
        Report_Tree.Nodes.Item(Ps).Nodes.Add("L", "Portraits")
        Sub_p = 4
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1522", "Pickup Portraits 1 (5 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1565", "Pickup Portraits 2 (4 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1573", "Pickup Portraits 3 (3 per row)", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("G", "Check Lists")
        Sub_p = 5
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1524", "Check List 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1525", "Check List 2", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1526", "Check List 3", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1527", "Check List 4", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1528", "Check List 5", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1529", "Check List 6", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1530", "Check List 7", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1531", "Check List 8", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1532", "Check List 9", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1533", "Check List 10", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1534", "Check List 11", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1535", "Check List 12", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1536", "Check List 13", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1537", "Check List 14", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1538", "Check List 15", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1539", "Check List 16", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1540", "Check List 17", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("O", "Pickup BarCode")
        Sub_p = 6
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1594", "BarCode 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1595", "BarCode 2", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1596", "BarCode 3", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1597", "BarCode 4", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1598", "BarCode 5", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1599", "BarCode 6", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1600", "BarCode 7", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1602", "BarCode 8 (Name Tag)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1603", "BarCode 9 (Name Tag & ID#)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1604", "BarCode 10 (Personal ID#)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1605", "BarCode Reader Test", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("I", "Labels")
        Sub_p = 7
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1566", "Mailing Label", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1567", "Name Tag", 2, 3)
        Sub_p += 1
        Try
            Pickup_Load_Custom_Letters(Report_Tree, Ps, Sub_p)
        Catch ex As Exception
        End Try

        Ps += 1
        ' Teachers is top-level node 2 and has only two leaves, so its folders start at index 2:
        ' Portraits 2, Check Lists 3, Labels 4 and Letters 5.
        Report_Tree.Nodes.Add("F", "Teachers")
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1541", "Teacher Details", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1608", "Teacher / Student", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("M", "Portraits")
        Sub_p = 2
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1542", "Teacher Portraits 1 (5 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1568", "Teacher Portraits 2 (4 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1574", "Teacher Portraits 3 (3 per row)", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("G", "Check Lists")
        Sub_p = 3
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1543", "Check List 1", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1544", "Check List 2", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1545", "Check List 3", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1546", "Check List 4", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1547", "Check List 5", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1548", "Check List 6", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1549", "Check List 7", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1550", "Check List 8", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1551", "Check List 9", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1552", "Check List 10", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1553", "Check List 11", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1554", "Check List 12", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1555", "Check List 13", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1556", "Check List 14", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1557", "Check List 15", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1558", "Check List 16", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1559", "Check List 17", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("J", "Labels")
        Sub_p = 4
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1569", "Mailing Label", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1570", "Name Tag", 2, 3)
        Sub_p += 1
        Try
            Teacher_Load_Custom_Letters(Report_Tree, Ps, Sub_p)
        Catch ex As Exception
        End Try

        Ps += 1
        ' Class is top-level node 3 and gets no Letters folder; its three leaves put Portraits at
        ' index 3.
        Report_Tree.Nodes.Add("F", "Class")
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1560", "Class Details", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1577", "Class Attendance Statistics", 2, 3)
        Report_Tree.Nodes.Item(Ps).Nodes.Add("R1609", "Class Total Members", 2, 3)

        Report_Tree.Nodes.Item(Ps).Nodes.Add("O", "Portraits")
        Sub_p = 3
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1561", "Class Portraits 1 (5 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1571", "Class Portraits 2 (4 per row)", 2, 3)
        Report_Tree.Nodes(Ps).Nodes.Item(Sub_p).Nodes.Add("R1575", "Class Portraits 3 (3 per row)", 2, 3)

        Finally
            Report_Tree.EndUpdate()
        End Try
        ' Runs only if no exception escaped the block above. The image indices given to the nodes
        ' refer into this list.
        Report_Tree.ImageList = imagelist1
    End Sub
    ''' <summary>
    ''' Appends a Letters folder under category Ps, then a Full Display entry (key X5), then one
    ''' node per .CsL file in Custom_Letter_Path. Each file node is labelled with the file name
    ''' minus its last four characters; for example, "Welcome.CsL" becomes "Welcome". Student letter
    ''' nodes use key S and images 10/11, whereas the pickup and teacher versions use T and U. The
    ''' ByRef parameters are only read.
    ''' </summary>
    Public Sub Student_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef Ps As Integer, ByRef sub_p As Integer)
        Dim Letter_Name As String
        Dim p As String = Startup_Shutdown.Custom_Report_Path
        ' Add places the folder at the end of Nodes(Ps), which is index sub_p only if the caller
        ' passed the current child count. The next line looks the folder up by that index.
        Report_tree.Nodes(Ps).Nodes.Add("Q", "Letters")
        Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("X5", "Full Display", 4, 5)
        Dim dir As New DirectoryInfo(Custom_Letter_Path)
        ' GetFiles is evaluated outside the per-file Try. A missing or unreadable directory
        ' therefore ends the routine, and the exception reaches the caller's handler.
        For Each fi As FileInfo In dir.GetFiles("*.CsL")
            ' The per-file Try lets a failing entry be skipped while the remaining files are still
            ' listed.
            Try
                Letter_Name = Strings.Left(fi.Name, Len(fi.Name) - 4)
                Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("S", Letter_Name, 10, 11)
            Catch ex As Exception
            End Try
        Next fi
    End Sub
    ''' <summary>
    ''' Same steps as the student version, but under the Pickups category: Full Display is keyed X6
    ''' and letter nodes are keyed T.
    ''' </summary>
    Public Sub Pickup_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef Ps As Integer, ByRef sub_p As Integer)
        Dim Letter_Name As String
        Dim p As String = Startup_Shutdown.Custom_Report_Path
        Report_tree.Nodes(Ps).Nodes.Add("Q", "Letters")
        Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("X6", "Full Display", 4, 5)
        Dim dir As New DirectoryInfo(Custom_Letter_Path)
        For Each fi As FileInfo In dir.GetFiles("*.CsL")
            Try
                Letter_Name = Strings.Left(fi.Name, Len(fi.Name) - 4)
                Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("T", Letter_Name, 10, 11)
            Catch ex As Exception
            End Try
        Next fi
    End Sub
    ''' <summary>
    ''' Same steps for the Teachers category: Full Display is keyed X7 and letter nodes are keyed U.
    ''' </summary>
    Public Sub Teacher_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef Ps As Integer, ByRef sub_p As Integer)
        Dim Letter_Name As String
        Dim p As String = Startup_Shutdown.Custom_Report_Path
        Report_tree.Nodes(Ps).Nodes.Add("Q", "Letters")
        Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("X7", "Full Display", 4, 5)
        Dim dir As New DirectoryInfo(Custom_Letter_Path)
        For Each fi As FileInfo In dir.GetFiles("*.CsL")
            Try
                Letter_Name = Strings.Left(fi.Name, Len(fi.Name) - 4)
                Report_tree.Nodes(Ps).Nodes(sub_p).Nodes.Add("U", Letter_Name, 10, 11)
            Catch ex As Exception
            End Try
        Next fi
    End Sub

End Module
