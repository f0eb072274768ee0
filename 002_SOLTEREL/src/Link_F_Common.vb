''' <summary>
''' Removes a teacher's or a student's class links when the class also appears in the current
''' department's link query, and looks up names for online and offline students. It also fills the
''' visitor lists, and remembers and restores list selections when a list is reloaded. Each clearing
''' routine opens an editable row set and a view side by side, deletes every edit row whose class id
''' the view also returns, and then saves. Each Find_..._Position call stores an id from a list's
''' current item in its own module-level field, and the matching Return_... call, made after the
''' list is refilled, reselects the first item with that id. Call Find before Return, because the
''' fields hold 0 until a Find call sets them.
''' </summary>
Module Link_F_Common
    ''' <summary>
    ''' All seven fields are Integer, because in VB.NET one As clause types every name in the Dim
    ''' list. A stored value of -1 makes the matching Return call leave its list unselected.
    ''' </summary>
    Dim link_memory, link_memory2, link_memory3, link_memory4, link_memory5, link_memory6, link_memory7 As Integer
    Public Sub Clear_Link_Teacher_Classes(Teacher_id As Integer)
        ' The edit set holds every class link for this teacher, while the view only supplies the
        ' class ids to test against.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Teacher_Class] Where [Teacher_id]=" & Teacher_id & ";")
        ' A department id of -1 or less means no department filter, so the whole query is read;
        ' with Sign_Department_Id = 4 the filter becomes [Department_ID] =4.
        If Sign_Department_Id > -1 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Link_Teacher] Where [Department_ID] =" & Sign_Department_Id & ";")
        Else
            DB_Family_View_Single.OpenSV("Qry_Sign_Link_Teacher")
        End If

        Dim x As Integer
        For i = 0 To MaxRowSE
            x = DB_Family_Edit_Single.ViewSE("Class_Id", i)
            ' Str puts a leading space before non-negative numbers, so class 12 gives the filter
            ' "Class_id= 12". A row is deleted only when that filter finds at least one view row,
            ' so links to classes outside the view's result are kept.
            If DataRow_Retrieve_Data.LRow("Class_id=" & Str(x)).length > 0 Then DB_Family_Edit_Single.DeleteRowSE(i)
        Next i
        ' A failed save is passed on to the caller, so it can tell that the deletions were not
        ' stored.
        Try
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Mode 1 works on the first link table and query pair, and any other value, including 0, uses
    ''' the second pair. Both branches follow the same steps as the teacher clear.
    ''' </summary>
    Public Sub Clear_Link_Classes(Student_id As Integer, mode As Integer)
        Dim x As Integer
        If mode = 1 Then
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & ";")
            If Sign_Department_Id > -1 Then
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link1] Where [Department_ID] =" & Sign_Department_Id & ";")
            Else
                DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link1")
            End If

            For i = 0 To MaxRowSE
                x = DB_Family_Edit_Single.ViewSE("Class_Id", i)
                If DataRow_Retrieve_Data.LRow("Class_id=" & Str(x)).length > 0 Then DB_Family_Edit_Single.DeleteRowSE(i)
            Next i
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Throw
            End Try
        Else
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & ";")
            If Sign_Department_Id > -1 Then
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link2] Where [Department_ID] =" & Sign_Department_Id & ";")
            Else
                DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link2")
            End If

            For i = 0 To MaxRowSE
                x = DB_Family_Edit_Single.ViewSE("Class_Id", i)
                If DataRow_Retrieve_Data.LRow("Class_id=" & Str(x)).length > 0 Then DB_Family_Edit_Single.DeleteRowSE(i)
            Next i
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Saves the id that ListitemD15 returns for argument 1 and index -1. Return_link_File_Position
    ''' compares against the same call made for each index, so both must use the same argument.
    ''' </summary>
    Public Sub Find_link_File_Position(Link_files As ListBox)
        link_memory = ListitemD15(Link_files, 1, -1)
    End Sub

    Public Sub Return_link_File_Position(Link_files As ListBox, class_attach As CheckedListBox)
        ' The selection is cleared first so that, when no item matches, the list ends up
        ' unselected instead of keeping whatever item the reload left selected.
        Link_files.SelectedIndex = -1
        If link_memory > -1 Then
            For j = 0 To Link_files.Items.Count - 1
                If ListitemD15(Link_files, 1, j) = link_memory Then
                    Link_files.SelectedIndex = j
                    Exit For
                End If
            Next
        End If
        ' With no match, every class box is unchecked, so no checks remain shown against an
        ' unselected item.
        If Link_files.SelectedIndex = -1 Then
            For i = 0 To class_attach.Items.Count - 1
                class_attach.SetItemChecked(i, False)
            Next i
        End If
    End Sub
    Public Sub Clear_Student_Class_Items(class_Attach As CheckedListBox)
        For i = 0 To class_Attach.Items.Count - 1
            class_Attach.SetItemChecked(i, False)
        Next i
    End Sub
    ''' <summary>
    ''' With no As clause the return type is Object. It is the person_id of the first matching row,
    ''' or 0 when the student has no online row.
    ''' </summary>
    Public Function Find_Student_Person_Id(student_id As Integer)
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Sign_Student_Online] Where [student_id]=" & student_id & ";")
        If MaxRowSV > -1 Then
            Return DB_Family_View_Single.ViewSV("person_id", 0)
        Else
            Return 0
        End If

    End Function
    Public Function Find_Person_Name_Online(person_id As Integer)
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            ' Name and surname are joined by one space, and "" is returned when no row matches, so
            ' callers can test for an empty result.
            Return DB_Family_View_Single.ViewSV("Name", 0) & " " & DB_Family_View_Single.ViewSV("Surname", 0)
        Else
            Return ""
        End If
    End Function
    Public Function Find_Person_Name_Offline(student_id As Integer)
        DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & student_id & ";")
        If MaxRowSV > -1 Then
            ' The offline table stores the first name in Given rather than Name, but the result is
            ' built the same way.
            Return DB_Family_View_Single.ViewSV("Given", 0) & " " & DB_Family_View_Single.ViewSV("Surname", 0)
        Else
            Return ""
        End If
    End Function
    Public Sub Load_Visiting_Students(Student_Visitor As ListBox)
        ' Clearing the list first keeps repeated calls from duplicating entries. Names are shown
        ' surname first, and Student_id is passed as ListBuild's third argument.
        Student_Visitor.Items.Clear()
        DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Student_Load_Names")
        For i = 0 To MaxRowSV
            ListBuild(Student_Visitor, DB_Family_View_Single.ViewSV("Surname", i) & " " & DB_Family_View_Single.ViewSV("Given", i), DB_Family_View_Single.ViewSV("Student_id", i))
        Next
    End Sub
    Public Sub Load_Visiting_Pickup(Pickup_Visitor As CheckedListBox)
        Pickup_Visitor.Items.Clear()
        DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
        For i = 0 To MaxRowSV
            ListBuild(Pickup_Visitor, DB_Family_View_Single.ViewSV("Surname", i) & " " & DB_Family_View_Single.ViewSV("Given", i), DB_Family_View_Single.ViewSV("Adult_id", i))
        Next
    End Sub
    ''' <summary>
    ''' Runs the same query, fields and order as Load_Visiting_Pickup, but fills a plain ListBox
    ''' instead of a CheckedListBox.
    ''' </summary>
    Public Sub Load_Visiting_Pickup2(Pickup_Visitor As ListBox)
        Pickup_Visitor.Items.Clear()
        DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
        For i = 0 To MaxRowSV
            ListBuild(Pickup_Visitor, DB_Family_View_Single.ViewSV("Surname", i) & " " & DB_Family_View_Single.ViewSV("Given", i), DB_Family_View_Single.ViewSV("Adult_id", i))
        Next
    End Sub
    Public Sub Find_Visiting_Student_File_Position(Student_Visitor As ListBox)
        ' Uses ListItemD with index -1, and Return_Visiting_Student_Position repeats that call
        ' with each index to find the match.
        link_memory2 = ListItemD(Student_Visitor, -1)
    End Sub

    Public Sub Return_Visiting_Student_Position(Student_Visitor As ListBox, class_attach As CheckedListBox)
        Student_Visitor.SelectedIndex = -1
        If link_memory2 > -1 Then
            For i = 0 To Student_Visitor.Items.Count - 1
                If ListItemD(Student_Visitor, i) = link_memory2 Then
                    Student_Visitor.SelectedIndex = i
                    Exit For
                End If
            Next i
        End If
        If Student_Visitor.SelectedIndex = -1 Then
            For i = 0 To class_attach.Items.Count - 1
                class_attach.SetItemChecked(i, False)
            Next i
        End If

    End Sub
    Public Sub Find_Student_Db_File_Position(Student_DB As ListBox)
        ' Column argument 2 must stay the same here and in Return_Student_DB_Student_Position, or
        ' no item can match the stored id.
        link_memory3 = ListItemD2(Student_DB, 2, -1)
    End Sub

    Public Sub Return_Student_DB_Student_Position(Student_DB As ListBox, class_attach As CheckedListBox)
        Student_DB.SelectedIndex = -1
        If link_memory3 > -1 Then
            For j = 0 To Student_DB.Items.Count - 1
                If ListItemD2(Student_DB, 2, j) = link_memory3 Then
                    Student_DB.SelectedIndex = j
                    Exit For
                End If
            Next
        End If
        If Student_DB.SelectedIndex = -1 Then
            For i = 0 To class_attach.Items.Count - 1
                class_attach.SetItemChecked(i, False)
            Next i
        End If

    End Sub
    Public Sub Find_Student_File_Position(Student As ListBox)
        link_memory5 = ListitemD15(Student, 1, -1)
    End Sub

    ''' <summary>
    ''' When class_attach is Nothing, an unmatched id just leaves the list unselected and no check
    ''' boxes are touched.
    ''' </summary>
    Public Sub Return_Student_Student_Position(Student As ListBox, Optional class_attach As CheckedListBox = Nothing)

        Student.SelectedIndex = -1
        If link_memory5 > -1 Then
            For j = 0 To Student.Items.Count - 1
                If ListitemD15(Student, 1, j) = link_memory5 Then
                    Student.SelectedIndex = j
                    Exit For
                End If
            Next
        End If
        If class_attach IsNot Nothing AndAlso Student.SelectedIndex = -1 Then
            For i = 0 To class_attach.Items.Count - 1
                class_attach.SetItemChecked(i, False)
            Next i
        End If
    End Sub
    Public Sub Find_Visiting_Pickup_File_Position(Pickup_Visitor As ListBox)
        link_memory4 = ListItemD(Pickup_Visitor, -1)
    End Sub

    ''' <summary>
    ''' The pickup and teacher restores have no check boxes to reset, so they exit as soon as a
    ''' match is found.
    ''' </summary>
    Public Sub Return_Pickup_Visitor_Position(Pickup_Visitor As ListBox)
        Pickup_Visitor.SelectedIndex = -1
        If link_memory4 > -1 Then
            For i = 0 To Pickup_Visitor.Items.Count - 1
                If ListItemD(Pickup_Visitor, i) = link_memory4 Then
                    Pickup_Visitor.SelectedIndex = i
                    Exit Sub
                End If
            Next i
        End If
    End Sub
    Public Sub Find_Teacher_File_Position(Teacher As ListBox)
        ' The teacher list is read with argument 3 both here and in Return_Teacher_Position, so
        ' the stored id and the compared ids come from the same place.
        link_memory6 = ListitemD15(Teacher, 3, -1)
    End Sub

    Public Sub Return_Teacher_Position(Teacher As ListBox)
        Teacher.SelectedIndex = -1
        If link_memory6 > -1 Then
            For j = 0 To Teacher.Items.Count - 1
                If ListitemD15(Teacher, 3, j) = link_memory6 Then
                    Teacher.SelectedIndex = j
                    Exit Sub
                End If
            Next
        End If

    End Sub
    Public Sub Find_Pickup_File_Position(Pickup As ListBox)
        ' link_memory7 is kept apart from link_memory, so restoring the pickup list does not
        ' overwrite the id saved for the link list, even though both use ListitemD15 with argument
        ' 1.
        link_memory7 = ListitemD15(Pickup, 1, -1)
    End Sub

    Public Sub Return_Pickup_Position(Pickup As ListBox)
        Pickup.SelectedIndex = -1
        If link_memory7 > -1 Then
            For j = 0 To Pickup.Items.Count - 1
                If ListitemD15(Pickup, 1, j) = link_memory7 Then
                    Pickup.SelectedIndex = j
                    Exit Sub
                End If
            Next
        End If

    End Sub
End Module
