' Fills a TreeView with two top-level folder nodes, each keyed "F", holding report leaves keyed
' "R" plus a number. The numbers match the cases in load_Venue_Report, where 1310 and 1311 open
' the same report. Folder positions are tracked by index, so the tree must be cleared first.
Imports System.Windows.Forms
Module Venue_Reports_Tree_Build

    Public Sub Build_Venue_Report_tree(ByVal Report_tree As TreeView, ByVal imagelist1 As ImageList)

        Access_Form_Page = Format_Page

        ' Suspends repainting so the many adds draw once, at EndUpdate.
        Report_tree.BeginUpdate()

        ' Without clearing, a second call would append duplicate folders and break the index-based
        ' lookup.
        Report_tree.Nodes.Clear()

        ' Index of the folder last added; 0 for "Booking Calendar", 1 for "All Bookings".
        Dim count As Integer = 0

        ' create first row = first Data group of reports
        Report_tree.Nodes.Add("F", "Booking Calendar")


        ' Reports aginst this folder
        Report_tree.Nodes(count).Nodes.Add("R1301", "Brief Report Portrait Style 1", 2, 3)
        ' Arguments 2 and 3 are the unselected and selected image indices.
        Report_tree.Nodes(count).Nodes.Add("R1315", "Brief Report Portrait Style 2", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1302", "Brief Report Landscape Style 1", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1316", "Brief Report Landscape Style 2", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1317", "Brief Report Landscape Style 3", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1303", "Full Calendar Report", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1312", "Monthly Grid Review", 2, 3)
        ' Advances to 1 so Nodes(count) targets the next folder once added.
        count = count + 1


        ' new folder --->>> All Bookings
        Report_tree.Nodes.Add("F", "All Bookings")

        ' Reports aginst this folder
        Report_tree.Nodes(count).Nodes.Add("R1304", "Brief Report - Portrait", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1305", "Brief Report - Landscape", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1306", "Full Booking Report", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1307", "Fixed Date Bookings Only", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1308", "Pattern Date 1 Bookings Only", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1310", "Pattern Date 2 Bookings Only", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1309", "Expired Fixed Date Bookings", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1311", "Expired Pattern 2 Bookings", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1313", "Reminder Alert - Portrait", 2, 3)
        Report_tree.Nodes(count).Nodes.Add("R1314", "Reminder Alert - Landscape", 2, 3)

        Report_tree.EndUpdate()
        Report_tree.ImageList = imagelist1

    End Sub

End Module
