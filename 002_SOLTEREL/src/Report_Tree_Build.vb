''' <summary>
''' Fills a TreeView with the catalogue of reports a user can pick from: a few fixed report entries
''' at the top level, a Standard Reports folder of subfolders, a Custom folder listing report,
''' template and letter files found on disk, and an Analysis folder. Build_Report_tree drives the
''' work, clearing the tree and reaching each folder by its numeric position. It passes the Custom
''' folder's position and a running subfolder counter to the five Load_Custom_* subs. Each loader
''' appends one subfolder, a Full Display entry, then one entry per matching file with its extension
''' cut off. All folder nodes share the key F, so the position counters, not keys, locate them and
''' must stay in step with every folder added.
''' </summary>
Module Report_Tree_build
    ''' <summary>
    ''' Rebuilds the whole tree from scratch on every call, so it can be called again after custom
    ''' files change; nodes are reached only by index, so each top-level and subfolder position
    ''' below depends on how many nodes were added before it.
    ''' </summary>
    Public Sub Build_Report_tree(ByVal Report_tree As TreeView, ByVal imagelist1 As ImageList)
        ' These two global copies happen before any tree work, so they take effect even if the
        ' tree build later throws.
        Access_Form_Page = Format_Page
        Access_Form_Sort = Format_Sort

        ' BeginUpdate stops repainting while well over a hundred nodes are added; the Finally
        ' below calls EndUpdate so painting resumes even if an Add or a custom folder listing
        ' throws.
        Report_tree.BeginUpdate()
        Try

        ' Clearing first is what makes a rebuild possible: without it the new nodes would follow
        ' the old ones and every positional index below would point at the previous build's nodes.
        Report_tree.Nodes.Clear()
        Dim Parnt As Integer
        Dim i As Integer
        ' This Nodes.Add overload takes key, text, image index and selected image index; ordinary
        ' report entries use the pair 2 and 3.
        Report_tree.Nodes.Add("R1", "Names Report", 2, 3)
        ' i records the position the Standard Reports folder will take. With Exchange_reports at
        ' -1 the roots are R1 at 0, R145 at 1, R146 at 2, R113 at 3, R94 at 4, so the folder lands
        ' at 5; otherwise R1, R113 and R94 take 0 to 2 and the folder lands at 3.
        If Exchange_reports = -1 Then
            Report_tree.Nodes.Add("R145", "Names Report - Children on same line as Adults", 2, 3)
            Report_tree.Nodes.Add("R146", "Names Report - with Phone & Email", 2, 3)
            i = 5
        Else
            i = 3
        End If

        Report_tree.Nodes.Add("R113", "Manual Report", 2, 3)
        Report_tree.Nodes.Add("R94", "All Family Information", 2, 3)
        ' Folder nodes get no image arguments, so they show the TreeView's default image. Every
        ' folder uses key F, which TreeNodeCollection accepts as a duplicate, but a lookup by that
        ' key would only find the first one.
        Report_tree.Nodes.Add("F", "Standard Reports")
        ' Parnt must equal the index of the folder just added; adding or removing a top-level
        ' entry above it means changing both values of i.
        Parnt = i
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Church Directories")
        ' sub_parnt is the position of the current subfolder inside Standard Reports. It must be
        ' incremented once for each subfolder, before that subfolder's first child is added,
        ' giving Church Directories 0 through Miscellaneous 10.
        Dim sub_parnt As Integer = 0

        ' Directory-style entries use the image pair 6 and 7, unlike the 2 and 3 of other reports.
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R49", "Church Directory 1", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R50", "Church Directory 2", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R51", "Church Directory 3", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R52", "Church Directory 4", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R53", "Church Directory 5", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R54", "Church Directory 6", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R55", "Church Directory 7", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R56", "Church Directory 8", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R57", "Church Directory 9", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R58", "Church Directory 10", 6, 7)
        sub_parnt = sub_parnt + 1

        Report_tree.Nodes(Parnt).Nodes.Add("F", "Portrait Church Directories")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R62", "Portrait Directory 1", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R63", "Portrait Directory 2", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R64", "Portrait Directory 3", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R65", "Portrait Directory 4", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R66", "Portrait Directory 5", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R67", "Portrait Directory 6", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R68", "Portrait Directory 7", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R69", "Portrait Directory 8", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R70", "Portrait Directory 9", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R71", "Portrait Directory 10", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R141", "Portrait Directory 11", 6, 7)


        ' These extra entries go at the end of the Portrait folder, so they shift no other index
        ' whether or not the flag is set.
        If Exchange_reports = -1 Then
            Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R142", "Portrait Directory 12", 6, 7)
            Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R144", "Portrait Directory 13", 6, 7)
        End If

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Booklet Church Directories")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R59", "Booklet Directory 1", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R60", "Booklet Directory 2", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R61", "Booklet Directory 3", 6, 7)


        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R72", "Portrait Booklet Directory 4", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R73", "Portrait Booklet Directory 5", 6, 7)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R74", "Portrait Booklet Directory 6", 6, 7)

        ' Same flag as above; this entry is last in the Booklet folder, so the following subfolder
        ' positions are unaffected.
        If Exchange_reports = -1 Then
            Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R143", "Portrait Booklet Directory 7", 6, 7)
        End If

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Family Data Reports")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R75", "Birth Date", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R76", "Occupation", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R77", "Status", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R78", "Individual Group", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R79", "Ministry", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R80", "Medical", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R81", "Relationship", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R82", "Individual Date", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R83", "Flexi Field", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R84", "SMS List", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R85", "Email List", 2, 3)
        ' Display order follows the order of Add calls, not key numbers, so R87 appears before
        ' R86.
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R87", "Family Other Contacts", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R86", "Family Groups", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R88", "Family Events", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R89", "Family Dates", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R90", "Family Visitation", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R114", "Family File Memo", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R115", "Family NoteBook Documents (RTF Format)", 2, 3)

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Group Members")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R95", "Status", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R96", "Individual Group", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R97", "Ministry", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R98", "Medical", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R99", "Relationship", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R100", "Individual Date", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R101", "Flexi Field", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R102", "SMS", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R103", "Email", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R104", "Family Groups", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R105", "Family Dates", 2, 3)

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Individual Group Reports")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R106", "Group Members with Leader 1", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R107", "Group Members with Leader 2", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R108", "Group Members with All Details", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R109", "Group Members with Personal Details 1", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R110", "Group Members with Personal Details 2", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R111", "History Report Ordered by People", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R112", "History Report Ordered by Group", 2, 3)

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Check Lists")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R2", "Check List 1", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R3", "Check List 2", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R4", "Check List 3", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R5", "Check List 4", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R6", "Check List 5", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R7", "Check List 6", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R8", "Check List 7", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R9", "Check List 8", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R10", "Check List 9", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R11", "Check List 10", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R12", "Check List 11", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R13", "Check List 12", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R14", "Check List 13", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R15", "Check List 14", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R16", "Check List 15", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R17", "Check List 16", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R18", "Check List 17", 2, 3)

        ' Here the folder is added before the counter moves on; either order works as long as the
        ' increment comes before the first child Add, and Barcode ends up at position 7.
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Barcode")
        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R19", "Barcode 1", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R20", "Barcode 2", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R21", "Barcode 3", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R22", "Barcode 4", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R23", "Barcode 5", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R24", "Barcode 6", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R25", "Barcode 7", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R26", "Barcode 8", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R27", "Barcode 9 (Name Tag)", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R28", "Barcode 10 (Name Tag & ID#)", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R29", "Barcode 11 (Personal ID#)", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R30", "Barcode Reader Test", 2, 3)

        Report_tree.Nodes(Parnt).Nodes.Add("F", "Duty of Care")
        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R31", "Duty of Care 1", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R32", "Duty of Care 2", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R33", "Duty of Care 3", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R34", "Duty of Care 4", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R35", "Duty of Care 5", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R36", "Duty of Care 6", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R37", "Duty of Care 7", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R38", "Duty of Care 8", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R39", "Duty of Care 9", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R40", "Duty of Care 10", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R41", "Duty of Care 11", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R42", "Duty of Care 12", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R43", "Duty of Care 13", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R44", "Duty of Care 14", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R45", "Duty of Care 15", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R46", "Duty of Care 16", 2, 3)

        Report_tree.Nodes(Parnt).Nodes.Add("F", "Labels")
        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R47", "Mailing Label", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R48", "Name Tag Label", 2, 3)

        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Miscellaneous")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R91", "Family Edited & Created", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R92", "Individual Preferred Name", 2, 3)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("R93", "School Year", 2, 3)


        ' Custom is appended after Standard Reports, so its index is Parnt + 1: 6 with
        ' Exchange_reports at -1, otherwise 4. sub_parnt restarts at 0 for its subfolders.
        Report_tree.Nodes.Add("F", "Custom")
        Parnt = Parnt + 1
        sub_parnt = 0
        ' Each loader adds its subfolder at the end of the Custom folder and fills it at
        ' sub_parnt, so the counter must advance between calls: Directories 0, Directory Templates
        ' 1, Reports 2, Report Templates 3, Letters 4. If a loader throws, for example on a
        ' missing folder, the remaining loaders and the Analysis folder are skipped.
        Load_Custom_Directories(Report_tree, Parnt, sub_parnt)
        sub_parnt = sub_parnt + 1
        Load_Custom_Directories_Templates(Report_tree, Parnt, sub_parnt)
        sub_parnt = sub_parnt + 1
        Load_Custom_Reports(Report_tree, Parnt, sub_parnt)

        sub_parnt = sub_parnt + 1
        Load_Custom_Report_Templates(Report_tree, Parnt, sub_parnt)
        sub_parnt = sub_parnt + 1
        Load_Custom_Letters(Report_tree, Parnt, sub_parnt)


        ' Analysis lands at Parnt + 1, which is 7 or 5. Its entries use S keys and the image pair
        ' 12 and 13, and its subfolders are Family File 0, Group Analysis 1 and Mapping 2.
        Report_tree.Nodes.Add("F", "Analysis")
        Parnt = Parnt + 1
        sub_parnt = 0
        Report_tree.Nodes(Parnt).Nodes.Add("F", "Family File")
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S139", "People", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S140", "Condition", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S138", "Birth Date", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S136", "Individual Date", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S133", "Occupation", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S137", "Family Date", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S134", "Residential Suburb", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S135", "Postal Suburb", 12, 13)

        Report_tree.Nodes(Parnt).Nodes.Add("F", "Group Analysis")
        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S116", "Status", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S117", "Individual Group", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S118", "Ministry", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S119", "Medical", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S120", "Relationship", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S121", "Individual Date", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S127", "Individual Date Tagged", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S122", "Flexi Field", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S128", "Flexi Field Tagged", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S123", "SMS List", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S124", "Email List", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S132", "School Year", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S125", "Family Group", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S126", "Family Date", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S129", "Family Date Tagged", 12, 13)

        Report_tree.Nodes(Parnt).Nodes.Add("F", "Mapping")
        sub_parnt = sub_parnt + 1
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S130", "Map Density", 12, 13)
        Report_tree.Nodes(Parnt).Nodes(sub_parnt).Nodes.Add("S131", "Map Distance Density", 12, 13)

        Finally
            ' Runs on success and on failure, so the control never stays frozen after an
            ' exception.
            Report_tree.EndUpdate()
        End Try
        ' Lies outside the Try, so the image list is assigned only when the whole build finished
        ' without an exception.
        Report_tree.ImageList = imagelist1

    End Sub

    ''' <summary>
    ''' Lists the *.CsD files in Custom_Report_Path under a new Directories subfolder. ps and sub_p
    ''' are ByRef but never reassigned, so the caller's counters stay unchanged and the caller does
    ''' its own incrementing.
    ''' </summary>
    Public Sub Load_Custom_Directories(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim folder_path As String = Custom_Report_Path

        ' Add appends at the end of this folder's children, so the new folder only sits at sub_p
        ' if sub_p equals the number of subfolders already there.
        Report_tree.Nodes(ps).Nodes.Add("F", "Directories")
        ' The Full Display entry is always child 0 of this folder, with key X1 and image pair 4
        ' and 5; the five loaders use X1 to X5 so the entries differ by key.
        Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("X1", "Full Display", 4, 5)

        Dim dirInfo As System.IO.DirectoryInfo
        Dim fleInfo As System.IO.FileInfo
        Dim FleName As String
        ' GetFiles throws if the folder does not exist; that call is outside the per-file Try, so
        ' the exception reaches Build_Report_tree and stops the rest of the build.
        dirInfo = New System.IO.DirectoryInfo(folder_path)
        'Loop through the list of files.
        For Each fleInfo In dirInfo.GetFiles("*.CsD")
            Try
                ' Drops the last four characters, the dot and the three-letter extension. For
                ' example, "Youth.CsD" has 9 characters, so Left keeps 5 and the entry reads
                ' "Youth".
                FleName = Microsoft.VisualBasic.Left(fleInfo.Name, Len(fleInfo.Name) - 4)
                ' Every file entry shares key A, so its text is the only thing telling these
                ' entries apart. The Catch ignores a failure on one file and moves on to the next.
                Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("A", FleName, 6, 7)

            Catch myerror As Exception
                ' Error.
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Lists the *.CsD files in Custom_Report_Template, the same extension as Directories but a
    ''' different folder; the Full Display key is X2 and file entries use key B with image pair 6
    ''' and 7.
    ''' </summary>
    Public Sub Load_Custom_Directories_Templates(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim folder_path As String = Custom_Report_Template
        Report_tree.Nodes(ps).Nodes.Add("F", "Directory Templates")
        Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("X2", "Full Display", 4, 5)
        Dim dirInfo As System.IO.DirectoryInfo
        Dim fleInfo As System.IO.FileInfo
        Dim FleName As String
        dirInfo = New System.IO.DirectoryInfo(folder_path)
        'Loop through the list of files.
        For Each fleInfo In dirInfo.GetFiles("*.CsD")
            Try
                FleName = Microsoft.VisualBasic.Left(fleInfo.Name, Len(fleInfo.Name) - 4)
                Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("B", FleName, 6, 7)

            Catch myerror As Exception

            End Try

        Next
    End Sub

    ''' <summary>
    ''' Reads the same folder as Load_Custom_Directories but lists *.CsR files. File entries get key
    ''' C and the report image pair 2 and 3.
    ''' </summary>
    Public Sub Load_Custom_Reports(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim folder_path As String = Custom_Report_Path
        Report_tree.Nodes(ps).Nodes.Add("F", "Reports")
        Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("X3", "Full Display", 4, 5)
        Dim dirInfo As System.IO.DirectoryInfo
        Dim fleInfo As System.IO.FileInfo
        Dim FleName As String

        'Loop through the list of files.
        dirInfo = New System.IO.DirectoryInfo(folder_path)

        ' Entries appear in the order GetFiles returns them, which is not guaranteed to be
        ' alphabetical.
        For Each fleInfo In dirInfo.GetFiles("*.CsR")
            Try
                FleName = Microsoft.VisualBasic.Left(fleInfo.Name, Len(fleInfo.Name) - 4)
                Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("C", FleName, 2, 3)

            Catch myerror As Exception
                ' Error.
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Lists *.CsR files from Custom_Report_Template; file entries get key D and image pair 2 and
    ''' 3, while the Full Display key is X4.
    ''' </summary>
    Public Sub Load_Custom_Report_Templates(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim folder_path As String = Custom_Report_Template
        Report_tree.Nodes(ps).Nodes.Add("F", "Report Templates")
        Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("X4", "Full Display", 4, 5)
        Dim dirInfo As System.IO.DirectoryInfo
        Dim fleInfo As System.IO.FileInfo
        Dim FleName As String

        'Loop through the list of files.
        dirInfo = New System.IO.DirectoryInfo(folder_path)
        For Each fleInfo In dirInfo.GetFiles("*.CsR")
            Try
                FleName = Microsoft.VisualBasic.Left(fleInfo.Name, Len(fleInfo.Name) - 4)
                Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("D", FleName, 2, 3)

            Catch myerror As Exception
                ' Error.
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Lists *.CsL files from Custom_Letter_Path under a Letters subfolder; file entries get key E
    ''' and image pair 10 and 11, and the Full Display key is X5.
    ''' </summary>
    Public Sub Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)
        Dim folder_path As String = Custom_Report_Path
        Report_tree.Nodes(ps).Nodes.Add("F", "Letters")
        Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("X5", "Full Display", 4, 5)
        folder_path = Custom_Letter_Path
        Dim dirInfo As System.IO.DirectoryInfo
        Dim fleInfo As System.IO.FileInfo
        Dim FleName As String

        'Loop through the list of files.
        dirInfo = New System.IO.DirectoryInfo(folder_path)

        For Each fleInfo In dirInfo.GetFiles("*.CsL")
            Try
                ' Same four-character cut as the other loaders; for example, "Welcome.CsL" becomes
                ' "Welcome".
                FleName = Microsoft.VisualBasic.Left(fleInfo.Name, Len(fleInfo.Name) - 4)
                Report_tree.Nodes(ps).Nodes(sub_p).Nodes.Add("E", FleName, 10, 11)

            Catch myerror As Exception
                ' Error.
            End Try

        Next
    End Sub
End Module
