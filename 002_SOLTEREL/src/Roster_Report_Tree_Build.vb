''' <summary>
''' Fills a TreeView with the roster report menu: five report nodes at the root, plus three folder
''' nodes whose children are further reports. Report keys are "R" followed by a four-digit number,
''' and every folder shares the key "F". Folder children are reached by root position, so the order
''' of the Add calls matters. All additions happen between BeginUpdate and EndUpdate.
''' </summary>
Module Roster_Report_Tree_Build
    Public Sub Build_Roster_Report_tree(ByVal Report_tree As TreeView, ByVal imagelist1 As ImageList)
        Report_Names.Access_Form_Page = Format_Page
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()
        Dim Index_Level_2 As Integer = 0
        Report_tree.Nodes.Add("R1101", "Church Roster", 2, 3)
        Report_tree.Nodes.Add("R1102", "Personal Roster", 2, 3)
        ' Folders all share the key "F", so a key lookup cannot tell them apart and their children
        ' are added by index instead.
        Report_tree.Nodes.Add("F", "Roster Involvement")
        ' Index 2 because R1101 and R1102 sit at root positions 0 and 1; inserting a root node
        ' earlier shifts every folder index.
        Index_Level_2 = 2 'Roster involvement
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1103", "People Assigned to Duties", 2, 3)
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1104", "People NOT Assigned to Duties", 2, 3)
        ' The image pair 12/13 gives the statistics report its own unselected and selected icons,
        ' where the other reports use 2/3.
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1105", "Roster Involvement Statistics", 12, 13)
        ' ''*****************************************************************************************************
        Index_Level_2 = Index_Level_2 + 1 'Duty
        ' The increment above makes the index 3, which is exactly where this Add places the
        ' folder, so the two must stay in step.
        Report_tree.Nodes.Add("F", "Duty")
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1106", "Duty Ordered by Person", 2, 3)
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1112", "Duty Ordered by Person with Contact Details", 2, 3)
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1107", "Duty Ordered by Duty", 2, 3)
        ''****************************************************************************************************
        Index_Level_2 = Index_Level_2 + 1 'Teams
        Report_tree.Nodes.Add("F", "Teams")
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1108", "Teams Ordered by Person", 2, 3)
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1113", "Teams Ordered by Person with Contact Details", 2, 3)
        Report_tree.Nodes(Index_Level_2).Nodes.Add("R1109", "Teams Ordered by Team", 2, 3)
        ''****************************************************************************************************
        Report_tree.Nodes.Add("R1110", "Absence", 2, 3)
        Report_tree.Nodes.Add("R1111", "Association", 2, 3)


        ''****************************************************************************************************        
        Report_tree.EndUpdate()
        ' The image indexes passed to each Add resolve against this list.
        Report_tree.ImageList = imagelist1
    End Sub
End Module
