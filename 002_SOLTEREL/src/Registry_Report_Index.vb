''' <summary>
''' Turns a choice of registry report into a running report, through three steps that share global
''' state. Registry_Report_Tree_Build fills a TreeView with three folders: Commitment, Weddings and
''' Funerals. Each folder holds report nodes keyed "R" plus the same numbers (1201 to 1212) that the
''' other two modules switch on, and a Letters branch that lists the custom letter files.
''' Pre_Flight_Registry_Test shows the setup dialogs for the chosen report and talks to them only
''' through the shared pass1 to pass5 and pass16 flags, returning -1 when a dialog signals cancel.
''' load_Registry_Report then picks the SectionReport class from Custom_Report_type and
''' Selected_report_To_run.
''' </summary>
Module Registry_Report_Tree_Launch

    ''' <summary>
    ''' The new report comes back through the ByRef parameter. If the type is not 5 and the number
    ''' is outside 1201 to 1212, the caller's variable is left exactly as it was passed in.
    ''' </summary>
    Public Sub load_Registry_Report(ByRef Report_Viewer2 As GrapeCity.ActiveReports.SectionReport)

        ' ReDim without Preserve throws away the old contents, giving 51 elements (indexes 0 to
        ' 50) at their default values before each report is built.
        ReDim Table_Switch(50)
        alpha_position_memory = ""

        ' Custom type 5 ignores Selected_report_To_run completely, so one custom letter class
        ' serves commitments, weddings and funerals alike.
        If Custom_Report_type = 5 Then

            Report_Viewer2 = New Custom_Letter_Registry_Report

        Else
            Select Case Selected_report_To_run

                Case 1201
                    Report_Viewer2 = New Registry_Commitment_Brief

                Case 1202
                    Report_Viewer2 = New Registry_Commitment_Full

                Case 1203
                    Report_Viewer2 = New Registry_Commitment_Stat

                Case 1204
                    Report_Viewer2 = New Registry_Weddings_Brief

                Case 1205
                    Report_Viewer2 = New Registry_Weddings_Full

                Case 1206
                    Report_Viewer2 = New Registry_Weddings_Stat

                Case 1207
                    Report_Viewer2 = New Registry_Funerals_Brief

                Case 1208
                    Report_Viewer2 = New Registry_Funerals_Full

                Case 1209
                    Report_Viewer2 = New Registry_Funerals_Stat

                Case 1210
                    ' Cases 1210, 1211 and 1212 build the same label class. They differ only in
                    ' the flags the pre-flight step leaves behind, such as pass5 being 1, 2 or 3.
                    Report_Viewer2 = New Registry_Mailing_Label

                Case 1211
                    Report_Viewer2 = New Registry_Mailing_Label

                Case 1212
                    Report_Viewer2 = New Registry_Mailing_Label

            End Select

        End If
    End Sub

End Module

''' <summary>
''' Runs the dialogs that must come before a registry report, choosing the dialog and the preset
''' flags from the report number or the custom letter category.
''' </summary>
Module Registry_Pre_Flight_Check
    ''' <summary>
    ''' Returns -1 when a dialog leaves pass1 (or, for labels, pass2) at -1, and returns 0
    ''' otherwise. A number that matches no case also returns 0 without showing any dialog.
    ''' </summary>
    Public Function Pre_Flight_Registry_Test() As Integer

        'THIS MODULE IS USED TO CUT THE NUMBER OF CALLS
        'TO THE TREE BUILDING POINTS.

        Basic_Report_Viewer = 0

        ' The custom letter path returns early, so it never reaches the standard report cases or
        ' the DoEvents call at the end. A Registry_Custom_Letter value other than 1 to 3 goes
        ' straight to Return 0.
        If Custom_Report_type = 5 Then
            Select Case Registry_Custom_Letter
                Case 1


                    Class_Room_Label_Mode = 1
                    ' The flags are cleared before each dialog because the dialog reports back
                    ' through them; a -1 left over from an earlier run would otherwise look like
                    ' an immediate cancel.
                    pass1 = 0
                    pass2 = 0
                    pass3 = 0
                    pass4 = 0

                    Commitment_Pre_Flight.ShowDialog()

                    'This load will display the actual commitment viewer.
                    If pass1 = -1 Then

                        Return -1
                    Else
                        ' pass1 is zeroed here so that the check after Record_Selection only sees
                        ' a cancel raised by that dialog.
                        pass1 = 0
                    End If

                    ' A pass4 of -1 after the dialog asks for record selection. pass5 carries the
                    ' category number of the dialog just shown: 1 commitment, 2 weddings, 3
                    ' funerals.
                    If pass4 = -1 Then

                        pass5 = 1
                        Record_Selection.ShowDialog()

                        If pass1 = -1 Then Return -1

                    End If

                Case 2


                    Class_Room_Label_Mode = 2
                    pass1 = 0
                    pass2 = 0
                    pass3 = 0
                    pass4 = 0
                    pass5 = 2 ' the letter reads the groom, then the bride, of each wedding (also without a record selection)

                    Weddings_Pre_Flight.ShowDialog()

                    'This load will display the actual commitment viewer.
                    If pass1 = -1 Then

                        Return -1
                    Else
                        pass1 = 0
                    End If

                    If pass4 = -1 Then

                        pass5 = 2
                        Record_Selection.ShowDialog()

                        If pass1 = -1 Then Return -1

                    End If

                Case 3


                    ' Same sequence as category 1, with the funerals dialog and category number 3.
                    Class_Room_Label_Mode = 3
                    pass2 = 0

                    pass1 = 0
                    pass3 = 0
                    pass4 = 0

                    Funerals_Pre_Flight.ShowDialog()

                    'This load will display the actual commitment viewer.
                    If pass1 = -1 Then

                        Return -1
                    Else
                        pass1 = 0
                    End If

                    If pass4 = -1 Then

                        pass5 = 3
                        Record_Selection.ShowDialog()

                        If pass1 = -1 Then Return -1

                    End If

            End Select

            Return 0

        End If
        ' The preset flags tell each dialog which kind of report to prepare. pass3 = -1 marks the
        ' full reports (1202, 1205, 1208), and pass2 = -1 marks statistics and mailing lists. For
        ' example, 1205 opens the weddings dialog with pass3 = -1 and pass2 = 0.
        Select Case Selected_report_To_run

            Case 1201

                pass1 = 0
                pass2 = 0
                pass3 = 0
                pass4 = 0


                Commitment_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 1
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If

            Case 1202

                pass1 = 0
                pass2 = 0
                pass3 = -1
                pass4 = 0
                ' Only the full commitment report presets pass5 before its dialog opens.
                pass5 = 1
                Commitment_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 1
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
            ' Statistics cases check pass1 only and never offer Record_Selection, so pass4 is
            ' ignored after the dialog.
            Case 1203

                pass1 = 0
                pass2 = -1
                pass3 = 0
                pass4 = 0

                Commitment_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                End If

            Case 1204

                ' Brief

                pass1 = 0
                pass2 = 0
                pass3 = 0
                pass4 = 0
                Weddings_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 2
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If

            Case 1205

                pass1 = 0
                pass2 = 0
                pass3 = -1
                pass4 = 0

                Weddings_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 2
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
            Case 1206

                ' Statistical
                pass1 = 0
                pass2 = -1
                pass3 = 0
                pass4 = 0
                Weddings_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                End If

            Case 1207
                pass2 = 0

                pass1 = 0
                pass3 = 0
                pass4 = 0

                Funerals_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 3
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
            Case 1208

                pass2 = 0
                pass1 = 0
                pass3 = -1
                pass4 = 0
                Funerals_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1

                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 3
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
            Case 1209

                pass2 = -1
                pass1 = 0
                pass3 = 0
                pass4 = 0

                Funerals_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                End If

            Case 1210

                pass1 = 0
                pass2 = -1
                pass3 = 0
                pass4 = 0
                Commitment_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 1
                    ' pass16 = -1 is set only on the mailing list path, just before
                    ' Record_Selection opens.
                    pass16 = -1
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
                ' pass4 is reused as 1 for the labels dialog, and pass2 is cleared so that a
                ' cancel there shows up as pass2 = -1. For 1210, pass2 started at -1 for the
                ' commitment dialog; without this reset, that leftover value would be read as a
                ' cancel.
                pass4 = 1
                pass2 = 0
                Pre_flight_Labels.ShowDialog()
                If pass2 = -1 Then Return -1

                ' pass5 is set back to the category number whatever the labels dialog left in it.
                pass5 = 1


            Case 1211

                pass1 = 0
                pass2 = -1
                pass3 = 0
                pass4 = 0
                Weddings_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If

                If pass4 = -1 Then

                    pass5 = 2
                    pass16 = -1
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
                pass4 = 1
                pass2 = 0
                Pre_flight_Labels.ShowDialog()

                ' Same labels step as 1210, for weddings, ending with pass5 = 2.
                If pass2 = -1 Then Return -1

                pass5 = 2

            Case 1212

                pass2 = -1
                pass1 = 0
                pass3 = 0
                pass4 = 0
                Funerals_Pre_Flight.ShowDialog()

                'This load will display the actual commitment viewer.
                If pass1 = -1 Then

                    Return -1
                Else
                    pass1 = 0
                End If
                If pass4 = -1 Then

                    pass16 = -1
                    pass5 = 3
                    Record_Selection.ShowDialog()

                    If pass1 = -1 Then Return -1

                End If
                pass4 = 1
                pass2 = 0
                Pre_flight_Labels.ShowDialog()

                ' Same labels step again, for funerals, ending with pass5 = 3.
                If pass2 = -1 Then Return -1
                pass5 = 3

        End Select

        ' Lets pending window messages, such as repaints after the dialogs close, run before the
        ' report starts. Only the standard report path reaches this.
        Application.DoEvents()
        Return 0

    End Function

End Module

''' <summary>
''' Rebuilds the report tree from a fixed list of report nodes and from the letter files found on
''' disk.
''' </summary>
Module Registry_Report_Tree_Build

    ''' <summary>
    ''' The folders are added in a fixed order, and parent_selected follows their positions (0, 1,
    ''' 2). Nodes.Item(Integer) looks nodes up by position, so the order here must match those
    ''' indexes.
    ''' </summary>
    Public Sub Build_Registry_Report_tree(ByVal Report_tree As TreeView, ByVal imagelist1 As ImageList)
        Access_Form_Page = Format_Page


        ' BeginUpdate holds back repainting until EndUpdate. Clearing the nodes first means a
        ' repeated call rebuilds the tree instead of adding duplicate nodes.
        Report_tree.BeginUpdate()
        Report_tree.Nodes.Clear()

        Dim parent_selected As Integer

        parent_selected = 0

        'Build the Commitment Tree.

        Report_tree.Nodes.Add("F", "Commitment")

        ' The images at indexes 2 and 3 are used for the normal and selected states, and 12 and 13
        ' mark statistics reports. Every folder uses the key "F", so nodes are reached by position
        ' rather than by key.
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1201", "Brief Report", 2, 3)

        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1202", "Full Report", 2, 3)

        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1203", "Statistics Report", 12, 13)

        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1210", "Mailing List", 2, 3)


        Dim current_node_level As Integer

        ' The four report nodes take child positions 0 to 3, so the Letters node added next lands
        ' at position 4. Adding or removing a report node means changing this value in all three
        ' places.
        current_node_level = 4

        Commitment_Load_Custom_Letters(Report_tree, parent_selected, current_node_level)

        parent_selected = parent_selected + 1

        Report_tree.Nodes.Add("F", "Weddings")

        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1204", "Brief Report", 2, 3)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1205", "Full Report", 2, 3)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1206", "Statistics Report", 12, 13)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1211", "Mailing List", 2, 3)
        current_node_level = 4

        Wedding_Load_Custom_Letters(Report_tree, parent_selected, current_node_level)

        parent_selected = parent_selected + 1

        'Build the Funerals Tree.

        Report_tree.Nodes.Add("F", "Funerals")

        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1207", "Brief Report", 2, 3)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1208", "Full Report", 2, 3)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1209", "Statistics Report", 12, 13)
        Report_tree.Nodes.Item(parent_selected).Nodes.Add("R1212", "Mailing List", 2, 3)
        current_node_level = 4

        Funeral_Load_Custom_Letters(Report_tree, parent_selected, current_node_level)


        Report_tree.EndUpdate()
        ' The image indexes given above refer into this list, which is attached after the nodes
        ' are built.
        Report_tree.ImageList = imagelist1

    End Sub

    ''' <summary>
    ''' Adds a Letters node under folder ps, then a "Full Display" node keyed X5, then one node
    ''' keyed "S" for each .CsL file in Custom_Letter_Path. The wedding and funeral versions differ
    ''' only in their keys (X6/T and X7/U), which tell apart the same letter file listed under
    ''' different categories.
    ''' </summary>
    Public Sub Commitment_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)


        Dim strfilename As String


        'pull custom report file names from custom list files

        'Adding the new tree branch for local custom reports
        Report_tree.Nodes.Item(ps).Nodes.Add("Q", "Letters")

        ' sub_p must be the position of the Letters node just added; the callers pass 4.
        Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("X5", "Full Display", 4, 5)

        Dim di As New IO.DirectoryInfo(Custom_Letter_Path)
        For Each fiFile As IO.FileInfo In di.GetFiles("*.CsL")
            Try
                ' The last four characters are removed, so "Notice.CsL" is shown as "Notice".
                strfilename = Microsoft.VisualBasic.Left(fiFile.Name, Len(fiFile.Name) - 4)
                Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("S", strfilename, 10, 11)
            Catch ex As Exception
                ' A file that fails is skipped, and the loop goes on to the next one.
                Exit Try
            End Try

        Next

    End Sub

    ''' <summary>
    ''' The weddings copy of the letter loader, keyed X6 for the full display and T for each letter
    ''' file.
    ''' </summary>
    Public Sub Wedding_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)


        Dim strfilename As String


        'pull custom report file names from custom list files

        'Adding the new tree branch for local custom reports
        Report_tree.Nodes.Item(ps).Nodes.Add("Q", "Letters")

        Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("X6", "Full Display", 4, 5)

        Dim di As New IO.DirectoryInfo(Custom_Letter_Path)
        For Each fiFile As IO.FileInfo In di.GetFiles("*.CsL")
            Try
                strfilename = Microsoft.VisualBasic.Left(fiFile.Name, Len(fiFile.Name) - 4)
                Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("T", strfilename, 10, 11)
            Catch ex As Exception
                Exit Try
            End Try

        Next

    End Sub

    ''' <summary>
    ''' The funerals copy of the letter loader, keyed X7 for the full display and U for each letter
    ''' file.
    ''' </summary>
    Public Sub Funeral_Load_Custom_Letters(ByRef Report_tree As TreeView, ByRef ps As Integer, ByRef sub_p As Integer)


        Dim strfilename As String


        'pull custom report file names from custom list files

        'Adding the new tree branch for local custom reports
        Report_tree.Nodes.Item(ps).Nodes.Add("Q", "Letters")

        Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("X7", "Full Display", 4, 5)

        Dim di As New IO.DirectoryInfo(Custom_Letter_Path)
        For Each fiFile As IO.FileInfo In di.GetFiles("*.CsL")
            Try
                strfilename = Microsoft.VisualBasic.Left(fiFile.Name, Len(fiFile.Name) - 4)
                Report_tree.Nodes.Item(ps).Nodes.Item(sub_p).Nodes.Add("U", strfilename, 10, 11)
            Catch ex As Exception
                Exit Try
            End Try

        Next

    End Sub

End Module
