''' <summary>
''' Fills the report tree with two folder nodes, Monthly Analysis and Yearly Analysis, each holding
''' Total, Average and Variance entries, then adds three top-level report entries.
''' </summary>
Module Weekly_Report_Tree_Build
    Public Sub Build_Weekly_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As System.Windows.Forms.ImageList)
        Access_Form_Page = Format_Page
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()
        ' Both folders use key F, which TreeNodeCollection allows, so their children are added
        ' through the folder's index in Nodes rather than by key.
        Report_tree.Nodes.Add("F", "Monthly Analysis")
        Dim tree_location As Integer = 0
        ' Keys R700 to R708 carry the same numbers 700 to 708 that load_Weekly_Report chooses
        ' between; the two numbers are the normal and selected image indexes in imagelist1.
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R700", "Total", 12, 13)
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R701", "Average", 12, 13)
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R702", "Variance", 12, 13)


        Report_tree.Nodes.Add("F", "Yearly Analysis")
        tree_location = tree_location + 1
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R703", "Total", 12, 13)
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R704", "Average", 12, 13)
        Report_tree.Nodes.Item(tree_location).Nodes.Add("R705", "Variance", 12, 13)

        Report_tree.Nodes.Add("R706", "Record Analysis", 12, 13)

        Report_tree.Nodes.Add("R707", "Raw Data", 12, 13)

        Report_tree.Nodes.Add("R708", "Notes attached to records", 2, 3)

        Report_tree.EndUpdate()
        Report_tree.ImageList = imagelist1

    End Sub

End Module
