' Fills the report tree with six root entries whose keys, R900 to R905, carry the same numbers
' that the report switches in this document select on. The tree is cleared first so that repeated
' calls don't duplicate nodes. Image indexes 2 and 3 (12 and 13 for statistics) are the normal and
' selected images, looked up in the supplied image list.
Imports System.Windows.Forms

Module CarePlus_Report_Tree_Build

    Public Sub Build_CarePlus_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As System.Windows.Forms.ImageList)

        Access_Form_Page = Format_Page
        Access_Form_Sort = Format_Sort


        Dim CarePlus_node As TreeNode

        Report_tree.BeginUpdate()

        Report_tree.Nodes.Clear()

        CarePlus_node = Report_tree.Nodes.Add("R900", "Build Child Safe Report", 2, 3)
        CarePlus_node = Report_tree.Nodes.Add("R901", "Build Child Safe Column Report", 2, 3)
        CarePlus_node = Report_tree.Nodes.Add("R905", "Expiring Events Report", 2, 3)
        CarePlus_node = Report_tree.Nodes.Add("R902", "Run Standard Pastoral Care Report", 2, 3)
        CarePlus_node = Report_tree.Nodes.Add("R903", "Export Child Safe Data", 2, 3)
        CarePlus_node = Report_tree.Nodes.Add("R904", "Child Safe Statistics", 12, 13)


        Report_tree.EndUpdate()

        Report_tree.ImageList = imagelist1
    End Sub

End Module
