Module Roll_Report_Tree_Build
    ''' <summary>
    ''' Builds the roll's report tree from the roll reports the program holds, keyed "R" and the
    ''' report number as the other areas' trees are (Roll reads the number back from the key):
    ''' 801/802 the attendance record for one date and for a period (the two the roll sorts), 803
    ''' the totals, 804 the last attendance, 805 the look back analysis.
    ''' </summary>
    Public Sub Build_Roll_Report_tree(ByVal Report_tree As System.Windows.Forms.TreeView, ByVal imagelist1 As System.Windows.Forms.ImageList)
        Access_Form_Page = Format_Page ' the reports' format and sort options, as the other areas' tree builders set them
        Access_Form_Sort = Format_Sort
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()
        Report_tree.Nodes.Add("F", "Attendance Records")
        Report_tree.Nodes(0).Nodes.Add("R801", "Attendance on a Date", 2, 3)
        Report_tree.Nodes(0).Nodes.Add("R802", "Attendance over a Period", 2, 3)
        Report_tree.Nodes.Add("F", "Analysis")
        Report_tree.Nodes(1).Nodes.Add("R803", "Total Attendance / Absence", 2, 3)
        Report_tree.Nodes(1).Nodes.Add("R804", "Last Attendance", 2, 3)
        Report_tree.Nodes(1).Nodes.Add("R805", "Look Back Analysis", 2, 3)
        Report_tree.EndUpdate()
        Report_tree.ImageList = imagelist1
    End Sub
End Module
