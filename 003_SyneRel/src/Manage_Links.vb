' Rebuilds the link tables that tie class students to pickup adults and to classes, from a string
' array whose element 1 is a mode and whose later elements are ids split into sections by marker
' strings such as "Section1". Class_Create_Link2 to Class_Create_Link5 parse their sections into
' zero-terminated Integer arrays, delete the existing rows for the student or adult across
' tbl_Sign_Link_pickup1 to 4, then re-add rows one at a time, creating tbl_Sign_Parent_Online or
' tbl_Sign_Student_Online records through get_unique_id when a person has none. All database work
' goes through DB_Family_Edit_Single, and each step reads MaxRowSE straight after its OpenSE, so
' every open must be checked before the next open replaces its result. Clear_Link_Classes removes
' class links before new ones are added, Find_Sign_SmS_Mobile_Preffered supplies contact options
' for new online adults, and Manage_Student_Pickup_Links deletes links or online records for one
' adult.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports DB = System.DBNull
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Module Manage_Links
    ''' <summary>
    ''' Rebuilds every pickup and class link for one student. New_Data(1) is the mode, (3) the class
    ''' student id and (5) the department id. From index 6 come four sections: adult/value pairs up
    ''' to "Section1", a second pair list up to "Section2", single adult ids up to "Section3", and
    ''' single class ids to the end. Adults from both pair lists go to pickup1 in mode 1 or pickup3
    ''' otherwise, single adults go to pickup2 or pickup4, and classes go to tbl_Sign_Link_Class1 or
    ''' Class2.
    ''' </summary>
    Public Sub Class_Create_Link5(ByVal New_Data() As String)
        Try
            Dim mode As Integer, Student_id As Integer, Adult_id As Integer, Correct_Person_id As Integer
            Dim Department_Id As Integer, Record_No As Integer, pickup_row As Integer, Section_row As Integer
            Dim Spare_id As Integer, Record_id As Integer, Class_id As Integer
            ' Each array has 311 slots (0 to 310), but parsing stops at 304 entries, so at least
            ' one trailing slot stays 0. The rebuild loops below treat the first 0 as the end of a
            ' list, which also means an id that Val reads as 0 ends that list early.
            Dim St_Link1(310) As Integer, St_Link2(310) As Integer
            Dim Pu_Link1(310) As Integer, Pu_Link2(310) As Integer
            Dim cl_Link1(310) As Integer, cl_Link2(310) As Integer


            ' Mode is only ever compared with 1; every other value, including 0 from text Val
            ' cannot read, takes the second table of each table pair below.
            mode = Val(New_Data(1))
            'firefox compatibility
            Spare_id = Val(New_Data(2))
            ' Every delete and insert below keys on this mapped student id, not on the raw number
            ' in the array.
            Student_id = Get_Class_Student_id(Val(New_Data(3)))
            'END firefox compatibility

            Correct_Person_id = Get_Correct_Person_id(Val(New_Data(4)))
            ' Used only by Clear_Link_Classes, which filters by department when this value is
            ' above -1 and otherwise works across all departments.
            Department_Id = Get_Department_Record_Setup_id(Val(New_Data(5)))
            Record_No = 0
            pickup_row = 0

            ' pickup_row alternates between 0 and -1 so that elements are read in pairs. At 0 the
            ' element is an adult id and the next element is its pickup value; on the following
            ' pass the flag is only reset. Example: indexes 6 to 10 holding
            ' "12","1","15","2","Section1" give St_Link1 = {12,15}, Pu_Link1 = {1,2} and
            ' Section_row = 10. The marker test comes before the flag test, so "Section1" also
            ' ends the section if it lands in a value slot.
            For i = 6 To UBound(New_Data)
                If New_Data(i) = "Section1" Then
                    Section_row = i
                    Exit For
                Else
                    If pickup_row = 0 Then
                        ' If the 304 cap is hit before the marker, Section_row keeps its earlier
                        ' value (0 here), so the next scan starts again from index 1.
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link1(Record_No) = Val(New_Data(i))
                            ' Each id must be followed by its value inside the array. Otherwise
                            ' the index passes UBound and the exception goes to Error_Record,
                            ' ending the whole routine before any delete.
                            Pu_Link1(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    Else
                        pickup_row = 0
                    End If
                End If
            Next i

            ' The counters are reset so that the second pair list fills St_Link2 and Pu_Link2 from
            ' index 0, starting just past the "Section1" marker.
            Record_No = 0
            pickup_row = 0

            For i = Section_row + 1 To UBound(New_Data)
                If New_Data(i) = "Section2" Then
                    Section_row = i
                    Exit For
                Else
                    If pickup_row = 0 Then
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link2(Record_No) = Val(New_Data(i))
                            Pu_Link2(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    Else
                        pickup_row = 0
                    End If
                End If
            Next i

            ' The third section holds single adult ids with no value partner, up to "Section3".
            ' These are mapped later through Get_Class_Adult_id, not through the online-adult
            ' lookup.
            Record_No = 0
            For i = Section_row + 1 To UBound(New_Data)
                If New_Data(i) = "Section3" Then
                    Section_row = i
                    Exit For
                Else
                    If Record_No = 304 Then
                        'Link table full
                        Exit For
                    Else
                        cl_Link1(Record_No) = Val(New_Data(i))
                        Record_No = Record_No + 1
                    End If
                End If
            Next i
            Record_No = 0
            ' The last section runs to the end of the array with no closing marker. Each element
            ' is a class id that is later mapped with Get_Class_Record_Setup_id.
            For i = Section_row + 1 To UBound(New_Data)
                If Record_No = 304 Then
                    'Link table full
                    Exit For
                Else
                    cl_Link2(Record_No) = Val(New_Data(i))
                    Record_No = Record_No + 1
                End If
            Next i


            'First Delete all the rows for the Student_id

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & ";")
            ' All four pickup tables are cleared for this student whatever the mode, so only the
            ' links rebuilt below survive. DeleteAllRowsSE and SaveSE run only when the query
            ' returned rows (MaxRowSE above -1). A failed save is swallowed and the routine
            ' continues with the next table.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()

                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            'Then fill in rows from scratch

            For i = 0 To 310
                ' Each person is resolved to an online adult. An existing tbl_Sign_Parent_Online
                ' row gives its Adult_id; otherwise a new row is written with contact options from
                ' Find_Sign_SmS_Mobile_Preffered and tied to this pair's pickup value through
                ' Update_Class_Adult_two_id.
                If St_Link1(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(St_Link1(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    ' The new online row is written only when get_unique_id returns -1, with
                    ' Adult_id filled by reference. Record_id is assigned only inside this branch
                    ' and in the Else branch below.
                    If get_unique_id(Adult_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)

                    Dim Mobile_Option As Integer, Sign_SmS_Person_id As Integer
                    Dim Email_Option As Integer, Sign_Email_Person_id As Integer
                    ' Fills the four contact fields by reference. All four stay 0 when the person
                    ' has neither a personal nor a family mobile or email.
                    Find_Sign_SmS_Mobile_Preffered(Correct_Person_id, Mobile_Option, Sign_SmS_Person_id, Email_Option, Sign_Email_Person_id)

                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Mobile_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Sign_SmS_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Email_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Sign_Email_Person_id)

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    ' Ties the new online adult id to the pickup value that was read alongside
                    ' this person in the pair list.
                    Update_Class_Adult_two_id(Adult_id, Pu_Link1(i))
                    Record_id = Adult_id
                    End If
                Else
                    ' Reads Adult_id from row 0, so when a person has several online rows only the
                    ' first is used.
                    Record_id = DB_Family_Edit_Single.ViewSE("Adult_id", 0)
                End If
                ' Mode 1 writes to pickup1 and any other mode to pickup3. The lookup on both
                ' Student_id and Adult_Id means a person listed twice, or in both pair lists,
                ' gives only one link row.
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                ' MaxRowSE now reflects the pickup query just opened, not the earlier online-adult
                ' lookup.
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next

            ' Same steps as the first list, writing to the same pickup1/pickup3 table but using
            ' Pu_Link2 as the pickup value for newly created adults.
            For i = 0 To 310
                If St_Link2(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(St_Link2(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(Adult_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)

                    Dim Mobile_Option As Integer, Sign_SmS_Person_id As Integer
                    Dim Email_Option As Integer, Sign_Email_Person_id As Integer
                    Find_Sign_SmS_Mobile_Preffered(Correct_Person_id, Mobile_Option, Sign_SmS_Person_id, Email_Option, Sign_Email_Person_id)

                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Mobile_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Sign_SmS_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Email_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Sign_Email_Person_id)

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    Update_Class_Adult_two_id(Adult_id, Pu_Link2(i))
                    Record_id = Adult_id
                    End If
                Else
                    Record_id = DB_Family_Edit_Single.ViewSE("Adult_id", 0)
                End If
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next


            For i = 0 To 310
                If cl_Link1(i) = 0 Then Exit For

                ' These ids skip the online-adult lookup and are mapped directly with
                ' Get_Class_Adult_id. The link goes to pickup2 in mode 1 or pickup4 otherwise;
                ' both tables were cleared above.
                Record_id = Get_Class_Adult_id(cl_Link1(i))

                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' Removes this student's existing class links that match the department filter before
            ' the class list is re-added. The existence check below skips any link still present,
            ' so each class is written at most once.
            Clear_Link_Classes(Student_id, mode, Department_Id)
            For i = 0 To 310
                If cl_Link2(i) = 0 Then Exit For
                ' Mode 1 uses tbl_Sign_Link_Class1 and any other mode Class2, matching the table
                ' Clear_Link_Classes cleared for the same mode value.
                Class_id = Get_Class_Record_Setup_id(cl_Link2(i))
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Class_id & ";")
                End If
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Class_id", Class_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next

        Catch ex As Exception
            ' Any exception that the inner save handlers do not catch ends the routine and is
            ' recorded with code 1128. Rows saved before that point remain.
            Error_Record(1128, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Student-side rebuild with three sections. From index 4 come adult/value pairs up to
    ''' "Section1", a second pair list up to "Section2", then single adult ids to the end. It
    ''' follows the same delete-then-rebuild order as Class_Create_Link5, but the class link tables
    ''' are not touched.
    ''' </summary>
    Public Sub Class_Create_Link4(ByVal New_Data() As String)
        Try
            Dim mode As Integer, Student_id As Integer, Adult_id As Integer, Correct_Person_id As Integer
            Dim Record_No As Integer, pickup_row As Integer, Section_row As Integer, Record_id As Integer
            Dim St_Link1(310) As Integer, St_Link2(310) As Integer
            Dim pu_Link1(310) As Integer, pu_Link2(310) As Integer
            Dim cl_Link1(310) As Integer


            ' Only compared with 1 below; any other value selects pickup3 and pickup4.
            mode = Val(New_Data(1))
            Correct_Person_id = Get_Correct_Person_id(Val(New_Data(2)))
            'firefox compatibility

            Student_id = Get_Class_Student_id(Val(New_Data(3)))
            'END firefox compatibility


            Record_No = 0
            pickup_row = 0

            ' Pairs start at index 4 here. Example: "30","2","31","1","Section1" at indexes 4 to 8
            ' give St_Link1 = {30,31}, pu_Link1 = {2,1} and Section_row = 8. A marker in a value
            ' slot also ends the section, because it is tested before pickup_row.
            For i = 4 To UBound(New_Data)
                If New_Data(i) = "Section1" Then
                    Section_row = i
                    Exit For
                Else
                    If pickup_row = 0 Then
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link1(Record_No) = Val(New_Data(i))
                            pu_Link1(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    Else
                        pickup_row = 0
                    End If
                End If
            Next i

            Record_No = 0
            pickup_row = 0

            ' The second pair list starts just past "Section1" and fills St_Link2 and pu_Link2 in
            ' the same alternating way until "Section2".
            For i = Section_row + 1 To UBound(New_Data)
                If New_Data(i) = "Section2" Then
                    Section_row = i
                    Exit For
                Else
                    If pickup_row = 0 Then
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link2(Record_No) = Val(New_Data(i))
                            pu_Link2(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    Else
                        pickup_row = 0
                    End If
                End If
            Next i

            Record_No = 0
            ' Single adult ids run to the end of the array with no closing marker. Parsing stops
            ' at 304 entries so the zero sentinel survives.
            For i = Section_row + 1 To UBound(New_Data)
                If Record_No = 304 Then
                    'Link table full
                    Exit For
                Else
                    cl_Link1(Record_No) = Val(New_Data(i))
                    Record_No = Record_No + 1
                End If
            Next i


            'First Delete all the rows for the Student_id
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & ";")
            ' All four pickup tables are cleared for the mapped student before rebuilding. This
            ' happens even when every list is empty, so an input with no ids leaves the student
            ' with no pickup links.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()

                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            'Then fill in rows from scratch

            For i = 0 To 310
                ' First pair list: each person is resolved to an online adult id, created if
                ' absent, and linked in pickup1 (mode 1) or pickup3.
                If St_Link1(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(St_Link1(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    ' pu_Link1(i) is used only when a new online adult is created here. Record_id
                    ' is assigned only in this branch and in the Else branch.
                    If get_unique_id(Adult_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)

                    Dim Mobile_Option As Integer, Sign_SmS_Person_id As Integer
                    Dim Email_Option As Integer, Sign_Email_Person_id As Integer
                    Find_Sign_SmS_Mobile_Preffered(Correct_Person_id, Mobile_Option, Sign_SmS_Person_id, Email_Option, Sign_Email_Person_id)

                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Mobile_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Sign_SmS_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Email_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Sign_Email_Person_id)

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    Update_Class_Adult_two_id(Adult_id, pu_Link1(i))
                    Record_id = Adult_id
                    End If
                Else
                    Record_id = DB_Family_Edit_Single.ViewSE("Adult_id", 0)
                End If
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next

            ' The second pair list repeats the same steps with pu_Link2. An adult already linked
            ' from the first list is not added twice, because of the lookup on Student_id and
            ' Adult_Id.
            For i = 0 To 310
                If St_Link2(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(St_Link2(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(Adult_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)

                    Dim Mobile_Option As Integer, Sign_SmS_Person_id As Integer
                    Dim Email_Option As Integer, Sign_Email_Person_id As Integer
                    Find_Sign_SmS_Mobile_Preffered(Correct_Person_id, Mobile_Option, Sign_SmS_Person_id, Email_Option, Sign_Email_Person_id)

                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Mobile_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Sign_SmS_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Email_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Sign_Email_Person_id)

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    Update_Class_Adult_two_id(Adult_id, pu_Link2(i))
                    Record_id = Adult_id
                    End If
                Else
                    Record_id = DB_Family_Edit_Single.ViewSE("Adult_id", 0)
                End If
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next


            For i = 0 To 310
                If cl_Link1(i) = 0 Then Exit For

                ' Single ids are mapped with Get_Class_Adult_id and linked in pickup2 or pickup4,
                ' skipping links that already exist.
                Record_id = Get_Class_Adult_id(cl_Link1(i))

                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Record_id & ";")
                End If

                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next

        Catch ex As Exception
            ' Uncaught failures end the routine and are logged under code 1127.
            Error_Record(1127, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adult-side rebuild. New_Data(2) is mapped to the adult with Get_Class_Adult_id. From index 4
    ''' come student/flag pairs up to "Section1", then person ids to the end. The adult's rows in
    ''' all four pickup tables are deleted; then each pair adds a link to a table picked by mode and
    ''' flag, and each person id is resolved to an online student (created if needed) and linked in
    ''' pickup1 or pickup2.
    ''' </summary>
    Public Sub Class_Create_Link3(ByVal New_Data() As String)
        Try
            Dim mode As Integer, Student_id As Integer, Adult_id As Integer, Correct_Person_id As Integer

            Dim mobile As Integer, Record_id As Integer
            Dim Record_No As Integer, pickup_row As Integer, Section_row As Integer
            Dim St_Link1(310) As Integer, St_Link2(310) As Integer, St_Link3(310) As Integer

            ' Only compared with 1 below; any other value selects the second-table branches.
            mode = Val(New_Data(1))
            Adult_id = Get_Class_Adult_id(Val(New_Data(2)))
            Correct_Person_id = Get_Correct_Person_id(Val(New_Data(3)))

            Record_No = 0
            pickup_row = 0

            ' The marker is tested only when pickup_row is 0, so "Section1" is recognised only in
            ' an id slot. In a flag slot it has already been stored through Val as flag 0, and
            ' that pass only resets the flag. Example: "55","1","56","2","Section1" at indexes 4
            ' to 8 give St_Link1 = {55,56}, St_Link2 = {1,2} and Section_row = 8.
            For i = 4 To UBound(New_Data)
                If pickup_row = 0 Then
                    If New_Data(i) = "Section1" Then
                        Section_row = i
                        Exit For
                    Else
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link1(Record_No) = Val(New_Data(i))
                            ' St_Link2 holds the flag that picks the target table below, not a
                            ' second id.
                            St_Link2(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    End If
                Else
                    pickup_row = 0
                End If
            Next i

            Record_No = 0

            ' Person ids run to the end of the array with no marker. If "Section1" never appeared,
            ' Section_row is 0 and this scan starts at index 1.
            For i = Section_row + 1 To UBound(New_Data)
                If Record_No = 304 Then
                    'Link table full
                    Exit For
                Else
                    St_Link3(Record_No) = Val(New_Data(i))
                    Record_No = Record_No + 1
                End If
            Next i

            'First Delete all the rows for the Adult_id
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [adult_id]=" & Adult_id & ";")
            ' Deletion is by adult, so every student linked to this adult loses the link in all
            ' four tables, whatever the mode.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            'Then fill in rows from scratch

            For i = 0 To 310
                ' Each pair gives a class student id and a flag. Mode 1 writes flag 1 to pickup1
                ' and flag 2 to pickup3; other modes write flag 1 to pickup2 and flag 2 to
                ' pickup4. Any other flag value adds nothing.
                If St_Link1(i) = 0 Then Exit For
                Record_id = Get_Class_Student_id(St_Link1(i))
                mobile = St_Link2(i)
                If mode = 1 Then
                    Select Case mobile
                        Case 1
                            ' Opening by bare table name and calling AddRowSE appends without
                            ' checking for an existing link. Because the adult's rows were just
                            ' deleted, duplicates can only come from repeated entries in the
                            ' input.
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup1")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                        Case 2
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup3")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                    End Select
                Else
                    Select Case mobile
                        Case 1
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup2")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try

                        Case 2
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup4")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                    End Select
                End If
            Next

            ' Each person id is resolved to an online student id. An existing
            ' tbl_Sign_Student_Online row gives its Student_id; otherwise get_unique_id with 88
            ' supplies a new id and a row is written. The link then goes to pickup1 in mode 1 or
            ' pickup2 otherwise.
            For i = 0 To 310
                If St_Link3(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(St_Link3(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    ' Student_id only holds the newly issued online id here, while the adult stays
                    ' in Adult_id. Record_id is assigned only inside this branch and in the Else
                    ' branch.
                    If get_unique_id(Student_id, 88) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    Record_id = Student_id
                    End If
                Else
                    ' For an existing online student, the Student_id from row 0 is used.
                    Record_id = DB_Family_Edit_Single.ViewSE("Student_id", 0)
                End If
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup1")
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                Else
                    DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup2")
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next


        Catch ex As Exception
            ' Uncaught failures end the routine and are logged under code 1123.
            Error_Record(1123, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adult-side rebuild like Class_Create_Link3, with an optional switch to the adult's online
    ''' record first. New_Data(4) decides the switch. From index 5 come student/flag pairs up to
    ''' "Section1", then person/value pairs to the end.
    ''' </summary>
    Public Sub Class_Create_Link2(ByVal New_Data() As String)
        Try
            Dim mode As Integer, Adult_id As Integer, Correct_Person_id As Integer
            Dim Adult_2_id As Integer, New_id As Integer, Record_id As Integer
            Dim mobile As Integer
            Dim Record_No As Integer, pickup_row As Integer, Section_row As Integer
            Dim St_Link1(310) As Integer, St_Link2(310) As Integer
            Dim pu_Link1(310) As Integer, pu_Link2(310) As Integer
            mode = Val(New_Data(1))
            Adult_id = Get_Class_Adult_id(Val(New_Data(2)))
            Correct_Person_id = Get_Correct_Person_id(Val(New_Data(3)))
            ' Read with Val and not mapped. Only its sign is used, so any value of 0 or more,
            ' including text Val reads as 0, triggers the switch below.
            Adult_2_id = Val(New_Data(4))

            Record_No = 0
            pickup_row = 0

            ' Example: indexes 5 to 9 holding "70","2","71","1","Section1" give St_Link1 =
            ' {70,71}, St_Link2 = {2,1} and Section_row = 9. In mode 1, the student mapped from 70
            ' is then linked in pickup3 and the one mapped from 71 in pickup1.
            For i = 5 To UBound(New_Data)
                If pickup_row = 0 Then
                    If New_Data(i) = "Section1" Then
                        Section_row = i
                        Exit For
                    Else
                        If Record_No = 304 Then
                            'Link table full
                            Exit For
                        Else
                            St_Link1(Record_No) = Val(New_Data(i))
                            St_Link2(Record_No) = Val(New_Data(i + 1))
                            Record_No = Record_No + 1
                            pickup_row = -1
                        End If
                    End If
                Else
                    pickup_row = 0
                End If
            Next i

            Record_No = 0
            pickup_row = 0

            ' The second list is also pairs but has no end marker. pu_Link1 holds person ids, and
            ' pu_Link2 holds the value passed to Update_Class_Student_two_id for newly created
            ' online students.
            For i = Section_row + 1 To UBound(New_Data)
                If pickup_row = 0 Then
                    If Record_No = 304 Then
                        'Link table full
                        Exit For
                    Else
                        pu_Link1(Record_No) = Val(New_Data(i))
                        pu_Link2(Record_No) = Val(New_Data(i + 1))
                        Record_No = Record_No + 1
                        pickup_row = -1
                    End If
                Else
                    pickup_row = 0
                End If
            Next i


            ' When the switch applies, Adult_id is replaced by the online adult id for
            ' Correct_Person_id. If no online row exists, one is created with contact options and
            ' tied to the class adult through Update_Class_Adult_two_id. All deletes and inserts
            ' below use the replaced id.
            If Adult_2_id > -1 Then

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(New_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", New_id)

                    Dim Mobile_Option As Integer, Sign_SmS_Person_id As Integer
                    Dim Email_Option As Integer, Sign_Email_Person_id As Integer
                    Find_Sign_SmS_Mobile_Preffered(Correct_Person_id, Mobile_Option, Sign_SmS_Person_id, Email_Option, Sign_Email_Person_id)

                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Mobile_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Sign_SmS_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Email_Option)
                    DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Sign_Email_Person_id)

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                    ' New_id is tied to the class adult id before Adult_id is overwritten.
                    ' Swapping these two lines would pass the new id twice.
                    Update_Class_Adult_two_id(New_id, Adult_id)
                    Adult_id = New_id
                    End If
                Else
                    ' For an existing online row, its Adult_id from row 0 replaces the class adult
                    ' id.
                    Adult_id = DB_Family_Edit_Single.ViewSE("Adult_id", 0)
                End If
            End If
            'First Delete all the rows for the Adult_id
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [adult_id]=" & Adult_id & ";")
            ' Clears every pickup link for the possibly replaced adult in all four tables before
            ' re-adding, regardless of mode.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If

            'Then fill in rows from scratch

            For i = 0 To 310
                ' Flag 1 or 2 combined with the mode picks one of the four pickup tables, the same
                ' way as in Class_Create_Link3. Any other flag adds nothing.
                If St_Link1(i) = 0 Then Exit For
                Record_id = Get_Class_Student_id(St_Link1(i))
                mobile = St_Link2(i)
                If mode = 1 Then
                    Select Case mobile
                        Case 1
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup1")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                        Case 2
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup3")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                    End Select
                Else
                    Select Case mobile
                        Case 1
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup2")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try

                        Case 2
                            DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup4")
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                            DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                            End Try
                    End Select
                End If
            Next
            ' Each person becomes an online student id. When none exists, it is created through
            ' get_unique_id with 88 and tied to pu_Link2(i) with Update_Class_Student_two_id. The
            ' link goes to pickup1 in mode 1 or pickup2 otherwise, appended without an existence
            ' check.
            For i = 0 To 310
                If pu_Link1(i) = 0 Then Exit For
                Correct_Person_id = Get_Correct_Person_id(pu_Link1(i))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & Correct_Person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(New_id, 88) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Student_id", New_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try

                    Update_Class_Student_two_id(New_id, pu_Link2(i))
                    Record_id = New_id
                    End If
                Else
                    ' For an existing online student, the Student_id from row 0 is used.
                    Record_id = DB_Family_Edit_Single.ViewSE("Student_id", 0)
                End If
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup1")
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                Else
                    DB_Family_Edit_Single.OpenSE("tbl_Sign_Link_pickup2")
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Record_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", Adult_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next
        Catch ex As Exception
            ' Uncaught failures end the routine and are logged under code 1125.
            Error_Record(1125, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces one student's class links. New_Data(1) is the mode, (2) a flag choosing how the
    ''' online student is found, (3) the class student id, (4) the person id and (5) the department
    ''' id. From index 6 comes a flat list of class ids to the end. In mode 1 the student id is
    ''' first switched to its online id; then the matching class links are cleared and each listed
    ''' class is linked once.
    ''' </summary>
    Public Sub Class_Create_Link1(ByVal New_Data() As String)
        Try
            Dim mode As Integer, mobile As Integer, Student_id As Integer, New_Student_id As Integer, Correct_Person_id As Integer
            Dim Department_Id As Integer, Record_No As Integer, Record_id As Integer

            Dim St_Link(310) As Integer

            mode = Val(New_Data(1))
            mobile = Val(New_Data(2))
            Student_id = Get_Class_Student_id(Val(New_Data(3)))
            Correct_Person_id = Get_Correct_Person_id(Val(New_Data(4)))
            Department_Id = Get_Department_Record_Setup_id(Val(New_Data(5)))


            Record_No = 0

            ' Up to 304 class ids are read. Each is mapped with Get_Class_Record_Setup_id only
            ' when it is written.
            For i = 6 To UBound(New_Data)
                If Record_No = 304 Then
                    'Link table full
                    Exit For
                Else
                    St_Link(Record_No) = Val(New_Data(i))
                    Record_No = Record_No + 1
                End If
            Next i


            If mode = 1 Then

                ' Flag 1 looks up the online row by the mapped student id; any other flag looks it
                ' up by person id.
                If mobile = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [student_id]=" & Student_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & Correct_Person_id & ";")
                End If
                If MaxRowSE = -1 Then
                    ' When no row is found and get_unique_id returns -1, a new online student is
                    ' written and tied to the class student with Update_Class_Student_two_id
                    ' before Student_id is replaced. When get_unique_id returns anything else,
                    ' Student_id stays the class id.
                    If get_unique_id(New_Student_id, 88) = -1 Then
                        DB_Family_Edit_Single.AddRowSE()
                        DB_Family_Edit_Single.RowDataSE("person_id", Correct_Person_id)
                        DB_Family_Edit_Single.RowDataSE("Student_id", New_Student_id)
                        DB_Family_Edit_Single.UpdateRowSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                        Update_Class_Student_two_id(New_Student_id, Student_id)
                        Student_id = New_Student_id
                    End If
                Else
                    Student_id = DB_Family_Edit_Single.ViewSE("Student_id", 0)
                End If

            Else
                ' Any mode other than 1 is normalised to 2, so the value passed on and used for
                ' table choice is always 1 or 2.
                mode = 2
            End If
            ' Runs after the student id is settled, so the clear targets the same id that the new
            ' links use.
            Clear_Link_Classes(Student_id, mode, Department_Id)
            For i = 0 To 310
                If St_Link(i) = 0 Then Exit For
                Record_id = Get_Class_Record_Setup_id(St_Link(i))
                ' Mode 1 writes tbl_Sign_Link_Class1 and mode 2 writes Class2. The lookup on
                ' Student_id and Class_id skips classes already linked, including repeats in the
                ' list.
                If mode = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Record_id & ";")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & " AND [Class_id]=" & Record_id & ";")
                End If
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", Student_id)
                    DB_Family_Edit_Single.RowDataSE("Class_id", Record_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Next


        Catch ex As Exception
            ' Uncaught failures end the routine and are logged under code 1126.
            Error_Record(1126, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Removes one adult's data by mode. Mode 1 deletes the adult's pickup links: tables 1 and 3
    ''' when the flag is 1, otherwise 2 and 4. Mode 2 deletes the adult's online row (flag 1) or
    ''' offline row (other flags), and with flag 2 also the portrait file. Any other mode does
    ''' nothing.
    ''' </summary>
    Public Sub Manage_Student_Pickup_Links(ByVal New_Data() As String)
        Try
            ' Converted implicitly rather than with Val, so non-numeric text raises an exception
            ' that is logged under code 1112 before anything is deleted.
            Dim mode As Integer = New_Data(1)
            Dim Adult_id As Integer = Get_Class_Adult_id(Val(New_Data(2)))
            Dim mobile As Integer = Val(New_Data(3))
            Select Case mode
                Case 1
                    If mobile = 1 Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup1] Where [Adult_id]=" & Adult_id & ";")
                        ' DeleteAllRowsSE runs without a MaxRowSE check, so it is also reached
                        ' when the query returned no rows. A failed save is swallowed and the
                        ' second table is still processed.
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup3] Where [Adult_id]=" & Adult_id & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                    Else
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup2] Where [Adult_id]=" & Adult_id & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup4] Where [Adult_id]=" & Adult_id & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                    Exit Select
                Case 2
                    If mobile = 1 Then
                        ' Flag 1 deletes the adult's online row by Adult_id. In mode 2 the pickup
                        ' link tables are not touched.
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & Adult_id & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                    Else
                        'offline
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [adult_id]=" & Adult_id & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                    ' The file is Portrait_Path followed by "SnP_", the mapped adult id and
                    ' ".jpg"; for example, with Adult_id 42 the name ends in SnP_42.jpg. It is
                    ' deleted only if it exists, and only when the flag is 2.
                    If mobile = 2 Then
                        If (IO.File.Exists((Portrait_Path) & "SnP_" & Adult_id & ".jpg")) Then
                            IO.File.Delete((Portrait_Path) & "SnP_" & Adult_id & ".jpg")
                        End If
                    End If
            End Select
        Catch ex As Exception
            Error_Record(1112, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes a student's class links in tbl_Sign_Link_Class1 (mode 1) or Class2 (any other mode).
    ''' The view query for that mode is opened filtered by Sign_Department_Id when it is above -1,
    ''' or unfiltered otherwise. Each link row is deleted when DB_common.LRow with the filter
    ''' "Class_id=&lt;id&gt;" returns at least one row. Changes are saved once at the end, and any
    ''' exception is swallowed without a log entry.
    ''' </summary>
    Public Sub Clear_Link_Classes(ByVal Student_id As Integer, ByVal mode As Integer, ByVal Sign_Department_Id As Integer)
        Try
            Dim Class_id As Integer
            If mode = 1 Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [Student_id]=" & Student_id & ";")
                If Sign_Department_Id > -1 Then
                    ' A Sign_Department_Id of -1 or less opens the whole query by name instead of
                    ' a filtered SELECT.
                    DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link1] Where [Department_ID] =" & Sign_Department_Id & ";")
                Else
                    DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link1")
                End If
                ' Loops over the edit rows by index up to MaxRowSE. With no links, MaxRowSE is -1
                ' and the loop body never runs.
                For i = 0 To MaxRowSE
                    Class_id = DB_Family_Edit_Single.ViewSE("Class_Id", i)
                    ' Str puts a leading space before a non-negative number, so class id 7 gives
                    ' the filter text "Class_id= 7".
                    If DB_common.LRow("Class_id=" & Str(Class_id)).length > 0 Then
                        DB_Family_Edit_Single.DeleteRowSE(i)
                    End If
                Next
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            Else
                ' Any mode other than 1 uses the Class2 link table and the matching Link2 query.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [Student_id]=" & Student_id & ";")
                If Sign_Department_Id > -1 Then
                    DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Link2] Where [Department_ID] =" & Sign_Department_Id & ";")
                Else
                    DB_Family_View_Single.OpenSV("Qry_Sign_Class_Link2")
                End If
                For i = 0 To MaxRowSE
                    Class_id = DB_Family_Edit_Single.ViewSE("Class_Id", i)
                    If DB_common.LRow("Class_id=" & Str(Class_id)).length > 0 Then
                        DB_Family_Edit_Single.DeleteRowSE(i)
                    End If
                Next
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets contact options for a person by reference, starting all four outputs at 0. For SMS, a
    ''' non-empty Mobile_Phone gives option 3 with the person's own id; otherwise a non-empty
    ''' Family_Mobile gives option 1 with person id 0; otherwise both stay 0. Email follows the same
    ''' rule with Personal_email and Family_email.
    ''' </summary>
    Public Sub Find_Sign_SmS_Mobile_Preffered(ByVal person_id As Integer, ByRef Contact_Mobile_Option As Integer, _
                                                                                ByRef Contact_Mobile_Person_id As Integer, ByRef Contact_Email_Option As Integer, _
                                                                                ByRef Contact_Email_Person_id As Integer)
        Try
            ' Zeroing first means that a lookup finding nothing, or an exception caught below,
            ' leaves 0 in every output not yet set.
            Contact_Mobile_Option = 0
            Contact_Mobile_Person_id = 0
            Contact_Email_Option = 0
            Contact_Email_Person_id = 0
            '
            ' find Sms Option
            '
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_id]=" & person_id & ";")
            ' Only row 0 of the query is examined.
            If MaxRowSV > -1 Then
                ' Example: a person with an empty Mobile_Phone but a filled Family_Mobile gets
                ' Contact_Mobile_Option 1 and Contact_Mobile_Person_id 0.
                If Len(CStr(DB_Family_View_Single.ViewSV("Mobile_Phone", 0))) > 0 Then
                    Contact_Mobile_Option = 3
                    Contact_Mobile_Person_id = person_id
                Else
                    If Len(CStr(DB_Family_View_Single.ViewSV("Family_Mobile", 0))) > 0 Then
                        Contact_Mobile_Option = 1
                        Contact_Mobile_Person_id = 0
                    End If
                End If
            End If
            '
            ' find Email Option
            '
100:        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_id]=" & person_id & ";")
            ' The email lookup runs even when no SMS row was found, so the two results are
            ' independent.
            If MaxRowSV > -1 Then
                If Len(CStr(DB_Family_View_Single.ViewSV("Personal_email", 0))) > 0 Then
                    Contact_Email_Option = 3
                    Contact_Email_Person_id = person_id
                    ' Leaves the routine as soon as the personal email is found; the family email
                    ' is then not read.
                    Exit Sub
                Else
                    If Len(CStr(DB_Family_View_Single.ViewSV("Family_email", 0))) > 0 Then
                        Contact_Email_Option = 1
                        Contact_Email_Person_id = 0
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
