''' <summary>
''' Builds the shared Master_Table of living people that the reports run on, from a checked list, a
''' plain list, an alerts grid or a single id. Each Make_Master_Table builder first clears and
''' rebuilds the table with Setup_master_table(0), then runs qry_custom_preview through
''' DB_Family_View_Single.OpenSV. It then filters the QRY_1 table of Dtset_S_V by person_id or
''' surname_id and adds one row per matching record whose decease flag is False. The builders return
''' True only when their source is empty, after telling the user; every other path, including a
''' caught error, returns False. Run_specific_Report then opens the viewer for a chosen report.
''' Run_Custom_Preview appends to Master_Table without resetting it, so the table must be set up
''' before it is called.
''' </summary>
Module Retrieveing_specific_data
    ''' <summary>
    ''' Adds only the checked items of Group_people, each read as a person id through ListItemD10.
    ''' </summary>
    Public Function Make_Master_Table_From_checked_listbox2(Group_people As CheckedListBox)

        Try
            ' Returning before Setup_master_table leaves any earlier Master_Table untouched, and
            ' True tells the caller there is nothing to report.
            If Group_people.Items.Count = 0 Then
                MsgBox("Unable to display any reports as no people exists for creating a report on", MsgBoxStyle.Information, Pc)
                Return True

            End If

            Setup_master_table(0)
            Dim j As Integer
            ' The whole view is loaded once and then filtered in memory for each checked item,
            ' rather than queried once per person.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")


            With Group_people
                For i = 0 To Group_people.Items.Count - 1

                    If Group_people.GetItemChecked(i) = True Then
                        j = ListItemD10(Group_people, 1, i)

                        ' An id with no matching row adds nothing; an id matching several rows
                        ' adds each of them.
                        For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("person_id=" & j)

                            If Mrow(Drow, "decease") = False Then

                                Dim v1 As String = Mrow(Drow, "Surname")
                                Dim v2 As Integer = Mrow(Drow, "Surname_id")

                                Dim v4 As String = Mrow(Drow, "Name")
                                Dim v5 As Integer = Mrow(Drow, "person_id")

                                Dim v6 As Integer = Mrow(Drow, "position1")
                                ' Rows.Add is positional, so the column order is Surname, Name,
                                ' Surname_id, person_id, position1, not the order the variables
                                ' were read in.
                                Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                            End If
                        Next


                    End If
                Next
            End With

        Catch ex As Exception
            ' The error is reported and False is still returned, so Master_Table may hold only the
            ' rows added before the failure.
            err("Make Master Table 4", ex, "", 0)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' typ 1 adds one person by id and typ 2 adds every living member of a surname; any other typ
    ''' leaves the freshly reset table empty. This builder never shows the empty-source message.
    ''' </summary>
    Public Function Make_Master_Table_From_ID(ByVal id As Integer, ByVal typ As Integer)

        Setup_master_table(0)


        Try


            If typ = 1 Then

                ' The id is joined straight into the SQL text, so only this one person's rows come
                ' back.
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] where person_id=" & id & ";")

                ' A MaxRowSV of -1 means no rows, so nothing is added. Only row 0 is read, and the
                ' decease flag is not tested in this branch, so the person is added whatever that
                ' flag holds.
                If MaxRowSV > -1 Then

                    Dim v1 As String = DB_Family_View_Single.ViewSV("Surname", 0)
                    Dim v2 As Integer = DB_Family_View_Single.ViewSV("Surname_id", 0)

                    Dim v4 As String = DB_Family_View_Single.ViewSV("Name", 0)
                    Dim v5 As Integer = DB_Family_View_Single.ViewSV("person_id", 0)

                    Dim v6 As Integer = DB_Family_View_Single.ViewSV("position1", 0)
                    Master_Table.Rows.Add(v1, v4, v2, v5, v6)
                End If
            End If


            If typ = 2 Then

                ' The query already restricts surname_id, and the Select on QRY_1 applies the same
                ' filter again.
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] where surname_id=" & id & ";")

                For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("surname_id=" & id)
                    If Mrow(Drow, "decease") = False Then

                        Dim v1 As String = Mrow(Drow, "Surname")
                        Dim v2 As Integer = Mrow(Drow, "Surname_id")

                        Dim v4 As String = Mrow(Drow, "Name")
                        Dim v5 As Integer = Mrow(Drow, "person_id")

                        Dim v6 As Integer = Mrow(Drow, "position1")
                        Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                    End If

                Next

            End If


        Catch ex As Exception
            err("Make Master Table 1", ex, "", 0)

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Here checked items are read with ListItemD2(…, 2, …). For typ 1 each value is matched as a
    ''' person_id, and for typ 2 as a surname_id, which adds every living member of that family.
    ''' </summary>
    Public Function Make_Master_Table_From_tags(ByVal Group_people As CheckedListBox, ByVal typ As Integer)


        Try
            If Group_people.Items.Count = 0 Then
                MsgBox("Unable to display any reports as no people exists for creating a report on", MsgBoxStyle.Information, Pc)
                Return True

            End If

            Setup_master_table(0)
            Dim j As Integer
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")

            If typ = 1 Then
                With Group_people
                    For i = 0 To Group_people.Items.Count - 1

                        If Group_people.GetItemChecked(i) = True Then
                            j = ListItemD2(Group_people, 2, i)

                            For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("person_id=" & j)

                                If Mrow(Drow, "decease") = False Then

                                    Dim v1 As String = Mrow(Drow, "Surname")
                                    Dim v2 As Integer = Mrow(Drow, "Surname_id")

                                    Dim v4 As String = Mrow(Drow, "Name")
                                    Dim v5 As Integer = Mrow(Drow, "person_id")

                                    Dim v6 As Integer = Mrow(Drow, "position1")
                                    Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                                End If
                            Next


                        End If
                    Next
                End With
            End If

            If typ = 2 Then

                With Group_people
                    For I = 0 To Group_people.Items.Count - 1

                        If Group_people.GetItemChecked(I) = True Then
                            j = ListItemD2(Group_people, 2, I)

                            For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("surname_id=" & j)

                                If Mrow(Drow, "decease") = False Then

                                    Dim v1 As String = Mrow(Drow, "Surname")
                                    Dim v2 As Integer = Mrow(Drow, "Surname_id")

                                    Dim v4 As String = Mrow(Drow, "Name")
                                    Dim v5 As Integer = Mrow(Drow, "person_id")

                                    Dim v6 As Integer = Mrow(Drow, "position1")
                                    Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                                End If
                            Next


                        End If
                    Next
                End With
            End If
        Catch ex As Exception
            err("Make Master Table 2", ex, "", 0)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Unlike the checked-list builders, every item of the ListBox is used. typ 1 matches person
    ''' ids read with ListItemD2, and typ 2 matches surname ids read with ListItemD.
    ''' </summary>
    Public Function Make_Master_Table(ByVal Group_people As ListBox, ByVal typ As Integer)
        Try
            If Group_people.Items.Count = 0 Then
                MsgBox("Unable to display any reports as no people exists within the current group", MsgBoxStyle.Information, Pc)
                Return True

            End If


            Setup_master_table(0)
            Dim j As Integer
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")

            If typ = 1 Then
                With Group_people
                    For i = 0 To Group_people.Items.Count - 1

                        j = ListItemD2(Group_people, 2, i)
                        For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("person_id=" & j)

                            If Mrow(Drow, "decease") = False Then

                                Dim v1 As String = Mrow(Drow, "Surname")
                                Dim v2 As Integer = Mrow(Drow, "Surname_id")

                                Dim v4 As String = Mrow(Drow, "Name")
                                Dim v5 As Integer = Mrow(Drow, "person_id")

                                Dim v6 As Integer = Mrow(Drow, "position1")
                                Master_Table.Rows.Add(v1, v4, v2, v5, v6)
                            End If

                        Next
                    Next
                End With
            End If


            If typ = 2 Then

                With Group_people
                    For i = 0 To Group_people.Items.Count - 1

                        j = ListItemD(Group_people, i)
                        For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("surname_id=" & j)

                            If Mrow(Drow, "decease") = False Then

                                Dim v1 As String = Mrow(Drow, "Surname")
                                Dim v2 As Integer = Mrow(Drow, "Surname_id")

                                Dim v4 As String = Mrow(Drow, "Name")
                                Dim v5 As Integer = Mrow(Drow, "person_id")

                                Dim v6 As Integer = Mrow(Drow, "position1")
                                Master_Table.Rows.Add(v1, v4, v2, v5, v6)
                            End If

                        Next
                    Next
                End With
            End If
        Catch ex As Exception
            err("Make Master Table 3", ex, "", 0)

        End Try
        Return False

    End Function
    ''' <summary>
    ''' Uses every row of the alerts grid and takes the person id from the cell at index 3.
    ''' </summary>
    Public Function Make_Master_Table_Dashboard_Alerts(ByVal Alert_Names As DataGridView)


        Try
            If Alert_Names.Rows.Count = 0 Then
                MsgBox("Unable to display any reports as no people exists within the current group", MsgBoxStyle.Information, Pc)
                Return True

            End If


            Setup_master_table(0)
            Dim j As Integer
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")

            For i = 0 To Alert_Names.Rows.Count - 1

                ' The cell value is converted implicitly to Integer, so a value that cannot
                ' convert raises an error and is handled by the Catch.
                j = Alert_Names.Rows(i).Cells(3).Value
                For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("person_id=" & j)

                    If Mrow(Drow, "decease") = False Then

                        Dim v1 As String = Mrow(Drow, "Surname")
                        Dim v2 As Integer = Mrow(Drow, "Surname_id")

                        Dim v4 As String = Mrow(Drow, "Name")
                        Dim v5 As Integer = Mrow(Drow, "person_id")

                        Dim v6 As Integer = Mrow(Drow, "position1")
                        Master_Table.Rows.Add(v1, v4, v2, v5, v6)
                    End If

                Next
            Next

        Catch ex As Exception
            err("Make Master Table 4", ex, "", 0)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Format_mapping is zeroed and Reset_table runs before Create_Table1, so each build starts
    ''' from an empty table. Only typ 1 also binds Access_Form_Page and Access_Form_Sort to the
    ''' Format_Page and Format_Sort forms; all builders here pass 0.
    ''' </summary>
    Public Sub Setup_master_table(ByVal typ As Integer)
        Format_mapping = 0
        Reset_table()
        Create_Table1()

        If typ = 1 Then
            Access_Form_Page = My.Forms.Format_Page
            Access_Form_Sort = My.Forms.Format_Sort
        End If

    End Sub
    Public Sub Run_specific_Report(ByVal id As Integer)
        ' The report id is stored before Report_Pre_Setup runs.
        Selected_report_To_run = id
        CursorBusy()
        Report_Pre_Setup()
        Report_Mode_Operation = 1

        ' ShowDialog blocks, so Dispose_Format_Windows runs only after the viewer is closed, and
        ' Using disposes the viewer first.
        Using viewer As New Report_Viewer
            viewer.ShowDialog()
        End Using
        Dispose_Format_Windows()

    End Sub

    'If typ = 1 then the selected family, if typ = 2 then the checked families, if 3 then the first run_amount families
    Public Sub Run_Custom_Preview(ByVal Available_Members As CheckedListBox, ByVal typ As Integer, Optional ByVal run_amount As Integer = 0)

        If typ = 1 Then
            Dim sfamily_id As Integer = ListItemD(Available_Members, Available_Members.SelectedIndex)

            ' Trim is needed because Str puts a leading space before a positive number, for
            ' example Str(42) gives " 42".
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] WHERE [surname_id]=" & Trim(Str(sfamily_id)) & ";")

            ' Rows are read by index from 0 to MaxRowSV, so when MaxRowSV is -1 the loop never
            ' runs.
            For i = 0 To MaxRowSV

                If DB_Family_View_Single.ViewSV("decease", i) = False Then

                    Dim v1 As String = DB_Family_View_Single.ViewSV("Surname", i)
                    Dim v2 As Integer = DB_Family_View_Single.ViewSV("Surname_id", i)

                    Dim v4 As String = DB_Family_View_Single.ViewSV("Name", i)
                    Dim v5 As Integer = DB_Family_View_Single.ViewSV("person_id", i)

                    Dim v6 As Integer = DB_Family_View_Single.ViewSV("position1", i)
                    Master_Table.Rows.Add(v1, v4, v2, v5, v6)
                End If

            Next
        End If


        If typ = 2 Then
            Dim sfamily_id As Integer = ListItemD(Available_Members, Available_Members.SelectedIndex)

            Dim y As Integer

            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")
            ' IndexOf returns the first item equal to the checked one, so if two items are equal
            ' the id is read from the first of them.
            For Each i In Available_Members.CheckedItems
                y = Available_Members.Items.IndexOf(i)
                sfamily_id = ListItemD(Available_Members, y)

                For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("surname_id=" & sfamily_id)

                    If Mrow(Drow, "decease") = False Then

                        Dim v1 As String = Mrow(Drow, "Surname")
                        Dim v2 As Integer = Mrow(Drow, "Surname_id")

                        Dim v4 As String = Mrow(Drow, "Name")
                        Dim v5 As Integer = Mrow(Drow, "person_id")

                        Dim v6 As Integer = Mrow(Drow, "position1")
                        Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                    End If
                Next
            Next
        End If

        If typ = 3 Then
            ' The id read from the selected item is replaced on each pass, so only the first
            ' ending+1 items count.
            Dim sfamily_id As Integer = ListItemD(Available_Members, Available_Members.SelectedIndex)

            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")
            Dim ending As Integer
            ' The end index is capped at the last item. For example, run_amount 5 with 3 items
            ' gives ending 2, and run_amount 2 with 10 items gives ending 1. The default
            ' run_amount of 0 gives ending -1, so no family is added.
            If run_amount - 1 > Available_Members.Items.Count - 1 Then
                ending = Available_Members.Items.Count - 1
            Else
                ending = run_amount - 1
            End If
            For i = 0 To ending
                sfamily_id = ListItemD(Available_Members, i)

                For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select("surname_id=" & sfamily_id)

                    If Mrow(Drow, "decease") = False Then

                        Dim v1 As String = Mrow(Drow, "Surname")
                        Dim v2 As Integer = Mrow(Drow, "Surname_id")

                        Dim v4 As String = Mrow(Drow, "Name")
                        Dim v5 As Integer = Mrow(Drow, "person_id")

                        Dim v6 As Integer = Mrow(Drow, "position1")
                        Master_Table.Rows.Add(v1, v4, v2, v5, v6)

                    End If
                Next
            Next
        End If

    End Sub
End Module
