Module Visitation_Report_Tree_Build
    ''' <summary>
    ''' Builds the visitation report tree from the visitation reports the program holds, keyed "R"
    ''' and the report number as the other areas' trees are: 401 and 402 the visitation teams with
    ''' their members' personal information (402 a page a team when asked).
    ''' </summary>
    Public Sub Build_Visitation_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As System.Windows.Forms.ImageList)
        Access_Form_Page = Format_Page ' the reports' format options, as the other areas' tree builders set it
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()
        Report_tree.Nodes.Add("F", "Visitation Teams")
        Report_tree.Nodes(0).Nodes.Add("R401", "Teams with Personal Information", 2, 3)
        Report_tree.Nodes(0).Nodes.Add("R402", "Teams with Personal Information 2", 2, 3)
        Report_tree.EndUpdate()
        Report_tree.ImageList = imagelist1
    End Sub
End Module
