''' <summary>
''' Fills a report-selection tree with three top-level folders, each holding subfolders and report
''' leaves, then attaches the image list. Folder nodes use the key "F", and report leaves use "R"
''' plus a number that matches a case in load_Library_Report. Every folder shares the same key, so
''' folders are reached by index. w_folder_no and w_catalogue_no count positions as nodes are
''' appended, and the nodes must be added in this order for those counts to stay right.
''' </summary>
Module Library_Report_Tree_Build
    Public Sub Build_Library_Report_tree(Report_tree As System.Windows.Forms.TreeView, imagelist1 As System.Windows.Forms.ImageList)

        Report_Names.Access_Form_Page = Format_Page

        ' Pauses repainting until EndUpdate below, so the clear and the many adds redraw only
        ' once.
        Report_tree.BeginUpdate()

        ' Clearing first lets the sub run again without duplicating nodes, and it makes the first
        ' root folder index 0.
        Report_tree.Nodes.Clear()
        'add a folder
        Report_tree.Nodes.Add("F", "Library Asset")

        'add a folder
        Dim w_folder_no As Integer = 0
        ' Index of the current subfolder within the current root folder; Nodes.Add appends, so the
        ' next folder added lands at this index.
        Dim w_catalogue_no As Integer = 0
        Report_tree.Nodes(w_folder_no).Nodes.Add("F", "Assets on Record")

        ' The last two arguments are the image index and the selected-image index in the tree's
        ' image list; these reports use 2 and 3.
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1001", "Catalogue", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1002", "Id, Title, Author, Status", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1003", "Id, Title, Asset Type, Added Date", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1004", "Id, Title, Category", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1005", "Id, Title, Added Date, Copy Type, Loan Period", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1006", "Id, Status, Title, Author, Asset Type, Copy Type, Loan Period", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1007", "Id, Status, Title, Comment", 2, 3)

        ' Moves to index 1, where the next subfolder is about to be appended.
        w_catalogue_no += 1

        Report_tree.Nodes(w_folder_no).Nodes.Add("F", "Assets Barcode")
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1013", "Barcode Report 1 - Catalogue with Barcode", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1014", "Barcode Report 2 - Two Columns (Barcode, Title, ID, Asset Type)", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1015", "Barcode Report 3 - Three Columns (Barcode, Title, ID, Asset Type)", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1016", "Barcode Report 4 - Four Columns (Barcode & ID)", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1017", "Barcode Report 5 - Using Name Tag Labels (Barcode, Title, ID)", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1018", "Barcode Report 6 - Using Name Tag Labels (Barcode, ID)", 2, 3)

        w_catalogue_no += 1

        ' These reports sit directly under the root folder, after its two subfolders, at indexes 2
        ' to 5.
        Report_tree.Nodes(w_folder_no).Nodes.Add("R1008", "Assets on Loan", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes.Add("R1009", "Assets Reserved for People", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes.Add("R1010", "Assets Loan History", 2, 3)

        Report_tree.Nodes(w_folder_no).Nodes.Add("R1011", "Primary Assets with Multiple Copies", 2, 3)

        ' The folder is added before w_folder_no is raised, so the raised value, 1, points at it;
        ' w_catalogue_no restarts at 0 for its children.
        Report_tree.Nodes.Add("F", "People Report")
        w_folder_no += 1
        w_catalogue_no = 0
        Report_tree.Nodes(w_folder_no).Nodes.Add("F", "Library Card")
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1021", "Library Card 1", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1022", "Library Card 2", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1023", "Library Card 3 - Using Name Tag Labels", 2, 3)
        w_catalogue_no += 1

        'add a folder
        Report_tree.Nodes(w_folder_no).Nodes.Add("F", "Person Barcode Report")
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1024", "Barcode Report 1 - One Column", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1025", "Barcode Report 2 - Two Column", 2, 3)
        Report_tree.Nodes(w_folder_no).Nodes(w_catalogue_no).Nodes.Add("R1026", "Barcode Report 3 - Three Column", 2, 3)
        w_catalogue_no += 1

        ' Added directly under People Report, after its two subfolders.
        Report_tree.Nodes(w_folder_no).Nodes.Add("R1019", "Individual Loans, Over Due, Reserved & History", 2, 3)

        'Statistics
        Report_tree.Nodes.Add("F", "Statistics Report")
        w_folder_no += 1
        ' Statistics reports use images 12 and 13 instead of 2 and 3.
        Report_tree.Nodes(w_folder_no).Nodes.Add("R1012", "Asset Statistics", 12, 13)

        Report_tree.Nodes(w_folder_no).Nodes.Add("R1020", "Individual Borrowing Statistics", 12, 13)
        Report_tree.EndUpdate()
        ' The image indexes given to the nodes are resolved against this list.
        Report_tree.ImageList = imagelist1

    End Sub
End Module
