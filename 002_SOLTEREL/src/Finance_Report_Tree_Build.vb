' Fills the finance report tree with two fixed folders of report nodes keyed R601 to R607 and a
' third folder holding "Full Display" plus one node per .CFR file in Custom_Report_Path. A
' top-level R608 node follows. Folders are reached by their index in parent, so the order of the
' Add calls decides where each child lands. BeginUpdate and EndUpdate bracket the rebuild in
' Try/Finally so that drawing resumes even if adding fails.
Imports System.IO

Module Finance_Report_Tree_Build
    Public Sub Build_Finance_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As ImageList)

        Access_Form_Page = Format_Page
        Report_tree.BeginUpdate()
        Try
        Report_tree.Nodes.Clear()

        ' Index of the folder being filled: 0 for Analysis, 1 for Check Lists, 2 for Custom
        ' Receipts.
        Dim parent As Integer = 0
        Report_tree.Nodes.Add("F", "Analysis")

        Report_tree.Nodes.Item(parent).Nodes.Add("R601", "Total Analysis", 12, 13)
        Report_tree.Nodes.Item(parent).Nodes.Add("R602", "P.I.N. Analysis", 12, 13)
        Report_tree.Nodes.Item(parent).Nodes.Add("R603", "People Analysis", 12, 13)

        parent = parent + 1
        Report_tree.Nodes.Add("F", "Check Lists")

        Report_tree.Nodes.Item(parent).Nodes.Add("R604", "P.I.N. Check List 1", 2, 3)
        Report_tree.Nodes.Item(parent).Nodes.Add("R605", "P.I.N. Check List 2", 2, 3)
        Report_tree.Nodes.Item(parent).Nodes.Add("R606", "Names Check List 1", 2, 3)
        Report_tree.Nodes.Item(parent).Nodes.Add("R607", "Names Check List 2", 2, 3)

        parent = parent + 1
        Report_tree.Nodes.Add("F", "Custom Receipts")
        Dim subparent As Integer = 0

        Load_Custom_Finance(Report_tree, parent, subparent)

        ' Added to the root, after the three folders, not inside any of them.
        Report_tree.Nodes.Add("R608", "Notes attached to records", 2, 3)



        Finally
            Report_tree.EndUpdate()
        End Try
        Report_tree.ImageList = imagelist1
    End Sub

    ''' <summary>
    ''' Puts a "Full Display" node keyed X6 first, then a node for each .CFR file, all under the
    ''' folder at index ps.
    ''' </summary>
    Sub Load_Custom_Finance(ByRef Report_tree As System.Windows.Forms.TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim filename22x As String
        Dim brochure As System.IO.FileInfo

        Dim filePath As String = Custom_Report_Path

        Report_tree.Nodes.Item(ps).Nodes.Add("X6", "Full Display", 4, 5)
        Dim brochureDirectory As New DirectoryInfo(Custom_Report_Path)
        Dim FileList As FileInfo() = brochureDirectory.GetFiles("*.CFR")

        For Each brochure In FileList
            ' A failure on one file is swallowed so the remaining files are still listed.
            Try
                ' Drops the four-character extension: "Weekly.CFR" gives "Weekly". Every file node
                ' shares the key "A", so only the text tells them apart.
                filename22x = Left1(brochure.Name, Len(brochure.Name) - 4)

                Report_tree.Nodes.Item(ps).Nodes.Add("A", filename22x, 2, 3)

            Catch e As Exception
            End Try
        Next
    End Sub

End Module
