''' <summary>
''' Keeps the student and teacher class link tables in step with records received as string arrays,
''' where field 0 is not read and later fields carry ids, a mode and a department. An add first
''' clears the existing links for the department through the Clear_ helpers, then inserts one link
''' per class, so resending the same record leaves a single set of links. Student links go to the
''' Class1 table for mode 1 and to the Class2 table otherwise. All work runs through the shared
''' DB_Family_Edit_Single and DB_Family_View_Single objects, so each method opens its own query
''' before it reads or changes rows.
''' </summary>
Module Properties_Maintenance
    '=======================================================================================================  Add Link Classes  ==========
    Public Sub Sub_Add_Class_Records(ByVal New_Data() As String)
        Try
            Dim Student_id As Integer
            Dim mode As Integer
            Dim Department_id As Integer
            Dim Class_id As Integer
            '  These details need to be removed first because of multiple saves
            Student_id = Get_Class_Student_id(Val(New_Data(1)))
            mode = Val(New_Data(2))
            Department_id = Val(New_Data(3))
            ' The clear is limited to the department in field 3, so links this student has to
            ' classes of other departments are kept.
            Clear_Link_Classes(Student_id, mode, Department_id)
            ' Class ids start at field 4. For example, a record {_, 12, 1, 3, 40, 41} clears the
            ' mapped student's mode 1 links in department 3 and then adds classes 40 and 41, each
            ' mapped through Get_Class_Record_Setup_id. A record with only four fields adds
            ' nothing and acts as a plain clear.
            For NB1 As Integer = 4 To UBound(New_Data)
                Class_id = Get_Class_Record_Setup_id(Val(New_Data(NB1)))
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                End If
                ' A MaxRowSE of -1 is taken to mean there is no row for this student and class, so
                ' a link is inserted only when it is missing.
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Class_id", Class_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    ' A failed save is swallowed so that the remaining classes in the record are
                    ' still processed.
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        '  do nothing
                    End Try
                End If
            Next
        Catch ex As Exception
            ' Errors from mapping, or from the unwrapped mode 1 save in Clear_Link_Classes, land
            ' here and abandon the rest of the loop.
            Error_Record(1165, ex)
        End Try
    End Sub

    '======================================================================================================== Delete Link classes portrait  ==========
    Public Sub Sub_Delete_Class_Records1(ByVal New_Data() As String)
        Try
            Dim Student_id As Integer
            Dim mode As Integer
            Dim Class_id As Integer
            Dim Only1 As Integer
            Dim Current As Integer
            ' Fields are: 1 the client student id, 2 the mode, 3 the class id, 4 a flag read by
            ' True_False, and 5 a current flag. Nothing is deleted unless field 5 is 1.
            Student_id = Get_Class_Student_id(Val(New_Data(1)))
            mode = Val(New_Data(2))
            Class_id = Get_Class_Record_Setup_id(Val(New_Data(3)))
            Only1 = True_False(New_Data(4))
            Current = Val(New_Data(5))
            If mode = 1 Then
                If Current = 1 Then
                    ' With Only1 true, every link of the student in the table is removed;
                    ' otherwise only the link to the class in field 3 is removed.
                    If Only1 = True Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & Student_id & ";")
                    Else
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                    End If
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception

                    End Try
                End If
                ' Mode 1 always returns here, whatever Current is, so the Class2 block below runs
                ' only for other modes.
                Exit Sub
            End If
            If Current = 1 Then
                If Only1 = True Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & Student_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                End If
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            Error_Record(1166, ex)
        End Try
    End Sub

    '================================================================================================= Delete Online and Offline in classes  ==========
    Public Sub Sub_Delete_Class_Records2(ByVal New_Data() As String)
        Try
            Dim Student_id As Integer
            Dim Student_id1 As Integer
            Dim mode As Integer
            Dim Class_id As Integer
            Student_id = Get_Class_Student_id(Val(New_Data(1)))
            ' Field 1 is read twice. It is mapped to get the student id, and read raw as
            ' Student_id1, where the raw value 1 picks the first branch and any other value picks
            ' the second.
            Student_id1 = Val(New_Data(1))
            mode = Val(New_Data(2))
            ' The class id is used as received, without passing through Get_Class_Record_Setup_id.
            Class_id = Val(New_Data(3))
            '  Need to remove classes
            If Student_id1 = 1 Then
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                Else
                    ' When the mode is not 1, the student's whole row in the online sign table is
                    ' removed instead of a single class link.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & Student_id & ";")
                End If
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception

                End Try
            Else
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                Else
                    ' This offline removal is paired with deleting the student's SnS_ portrait
                    ' just below, the same file name Update_Class_Room_Portrait2 writes. The
                    ' portrait goes only when the raw field 1 is exactly 2 and the mode is 2.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Student_id & ";")
                End If
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception

                End Try
                ' Need to delete potraits
                If Student_id1 = 2 AndAlso mode = 2 AndAlso IO.File.Exists(Portrait_Path & "SnS_" & Student_id & ".jpg") = True Then IO.File.Delete(Portrait_Path & "SnS_" & Student_id & ".jpg")
            End If
        Catch ex As Exception
            Error_Record(1166, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same clear-then-insert pattern as Sub_Add_Class_Records, but for the teacher
    ''' class table. Field 1 is the client teacher id, field 2 the department, and fields 3 onward
    ''' the class ids.
    ''' </summary>
    Public Sub Class_Room_Teacher_Classes(ByVal New_Data() As String)
        Try
            Dim Teacher_id As Integer
            Dim Department_id As Integer
            Dim Class_id As Integer
            Teacher_id = Get_Class_Teacher_id(Val(New_Data(1)))
            Department_id = Val(New_Data(2))
            '  These details need to be removed first because of multiple saves
            Clear_Link_Teacher_Classes(Teacher_id, Department_id)
            For NB1 As Integer = 3 To UBound(New_Data)
                Class_id = Get_Class_Record_Setup_id(New_Data(NB1))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_teacher_Class] Where [teacher_id]=" & Teacher_id & " AND [Class_id]=" & Class_id & ";")
                ' As with students, a link row is added only when the lookup finds none, which
                ' prevents duplicate teacher and class pairs.
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Teacher_id", Teacher_id)
                    DB_Family_Edit_Single.RowDataSE("Class_id", Class_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        '  do nothing
                    End Try
                End If
            Next

        Catch ex As Exception
            Error_Record(1101, ex)
        End Try
    End Sub

    '=================================================================================================  Clear Links student class  ==========
    Public Sub Clear_Link_Classes(ByVal Student_id As Integer, ByVal mode As Integer, ByVal Sign_Department_id As Integer)
        'Mode 1 = Online
        Dim Class_id As Integer

        ' A link is deleted only when its class appears in the view opened here, so links to
        ' classes outside the department survive. A department id of -1 or lower opens the
        ' unfiltered query, and then any class listed in it qualifies.
        If mode = 1 Then
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & ";")
            If Sign_Department_id > -1 Then
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link1] Where [Department_ID] =" & Sign_Department_id & ";")
            Else
                DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link1")
            End If
            For NB As Integer = 0 To MaxRowSE
                Class_id = DB_Family_Edit_Single.ViewSE("Class_Id", NB)
                ' LRow is given a Class_id filter against the view just opened; a non-empty result
                ' marks this link row for deletion.
                If LRow("Class_id=" & Str(Class_id)).length > 0 Then
                    DB_Family_Edit_Single.DeleteRowSE(NB)
                End If
            Next
            ' This save is not wrapped, unlike the mode 2 branch, so a failure here goes to the
            ' caller's error handler.
            DB_Family_Edit_Single.SaveSE()
        Else

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & ";")
            If Sign_Department_id > -1 Then
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link2] Where [Department_ID] =" & Sign_Department_id & ";")
            Else
                DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link2")
            End If
            For NB As Integer = 0 To MaxRowSE
                Class_id = DB_Family_Edit_Single.ViewSE("Class_Id", NB)
                If LRow("Class_id=" & Str(Class_id)).length > 0 Then
                    DB_Family_Edit_Single.DeleteRowSE(NB)
                End If
            Next
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception

            End Try
        End If
    End Sub
    '================================================================================================== Clear_Link_Teacher_Classes  ==========
    Public Sub Clear_Link_Teacher_Classes(ByVal Teacher_id As Integer, ByVal Sign_Department_Id As Integer)
        Dim Class_id As Integer
        ' Applies the same department-scoped clearing as Clear_Link_Classes to one teacher's rows
        ' in the teacher class table.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Teacher_Class] Where [Teacher_id]=" & Teacher_id & ";")
        If Sign_Department_Id > -1 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Link_Teacher] Where [Department_ID] =" & Sign_Department_Id & ";")
        Else
            DB_Family_View_Single.OpenSV("Qry_Sign_Link_Teacher")
        End If
        For NB As Integer = 0 To MaxRowSE
            Class_id = DB_Family_Edit_Single.ViewSE("Class_Id", NB)
            If LRow("Class_id=" & Str(Class_id)).length > 0 Then
                DB_Family_Edit_Single.DeleteRowSE(NB)
            End If
        Next
        Try
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception

        End Try
    End Sub
End Module
