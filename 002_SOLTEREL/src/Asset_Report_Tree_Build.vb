' Fills a report TreeView with the asset reports: seven standalone reports at the top level, then
' three folders for column layouts, check lists and statistics. Report nodes carry R-prefixed
' codes as keys, while every folder node shares the key F.
Imports GrapeCity.ActiveReports

Module Asset_Report_Tree_Build

    ''' <summary>
    ''' Also sets the shared Access_Form_Page to Format_Page, and clears the tree first, so each
    ''' call replaces the nodes rather than appending.
    ''' </summary>
    Public Sub Build_Asset_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As ImageList)

        Access_Form_Page = Format_Page

        Dim I As Integer

        Report_tree.BeginUpdate()

        Report_tree.Nodes.Clear()

        '*****************************************************************************************

        Report_tree.Nodes.Add("R1401", "Full Asset Report", 2, 3)
        Report_tree.Nodes.Add("R1414", "Asset Compliance", 2, 3)
        Report_tree.Nodes.Add("R1415", "Asset Value", 2, 3)
        Report_tree.Nodes.Add("R1417", "Stocktake", 2, 3)
        Report_tree.Nodes.Add("R1416", "Asset Tag Labels", 2, 3)
        Report_tree.Nodes.Add("R1406", "Asset Notes", 2, 3)
        Report_tree.Nodes.Add("R1418", "Asset Images", 2, 3)


        '******************************************************************************
        '*****************************************************************************************

        I = 7
        ' Folders are reached by position because all three share the key F. Index 7 follows the
        ' seven top-level reports, so adding or removing one above changes this start.
        Report_tree.Nodes.Add("F", "Column Reports")
        Report_tree.Nodes(I).Nodes.Add("R1402", "3 Column Report (Portrait)", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1403", "4 Column Report (Portrait)", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1404", "4 Column Report (Landscape)", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1405", "5 Column Report (Landscape)", 2, 3)

        '******************************************************************************

        I = I + 1
        Report_tree.Nodes.Add("F", "Check Lists")

        Report_tree.Nodes(I).Nodes.Add("R1407", "Check List Format 1", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1408", "Check List Format 2", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1409", "Check List Format 3", 2, 3)
        Report_tree.Nodes(I).Nodes.Add("R1410", "Check List Format 4", 2, 3)

        '******************************************************************************
        '*****************************************************************************************

        I = I + 1
        Report_tree.Nodes.Add("F", "Statistics")

        ' Statistics entries use image pair 12/13 instead of 2/3; the first index shows when the
        ' node is unselected, the second when it is selected.
        Report_tree.Nodes(I).Nodes.Add("R1411", "Category Analysis", 12, 13)
        Report_tree.Nodes(I).Nodes.Add("R1412", "Status Analysis", 12, 13)
        Report_tree.Nodes(I).Nodes.Add("R1413", " Location Analysis", 12, 13)

        '******************************************************************************

        Report_tree.EndUpdate()

        ' The image indices above refer into this list, so the Statistics icons need it to hold at
        ' least 14 images.
        Report_tree.ImageList = imagelist1

    End Sub

End Module
