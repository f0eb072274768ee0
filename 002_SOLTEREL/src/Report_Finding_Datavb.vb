''' <summary>
''' Fills list boxes with the students linked to an adult, and sets up the column layout for the
''' class pickup table. The two finder methods clear the target ListBox and filter already-loaded
''' DataSet tables by Adult_id. Each matching Student_id is passed to ListBuild2 with 1 for the
''' first table and 2 for the second, so entries from the first table are added first. The class
''' pickup method resets the shared Master_Table to the student class-report columns without
''' Medical.
''' </summary>
Module Report_Finding_Datavb
    Public Sub Report_Find_Students_For_pickup(ByVal id As Integer, ByVal Pickup As ListBox)
        Dim S_Temp As String
        Dim rows() As DataRow
        Dim Rw As DataRow
        Try
            Pickup.Items.Clear()
            ' Str gives a leading space for non-negative ids (5 becomes " 5"), which the DataTable
            ' filter expression accepts when matching the Adult_id column.
            rows = Dtset_S_V4.Tables(0).Select("Adult_id=" & Str(id))
            For Each Rw In rows
                ListBuild2(Pickup, "", Mrow(Rw, "Student_id"), 1, -7)
            Next
            rows = Dtset_S_V5.Tables(0).Select("Adult_id=" & Str(id))
            For Each Rw In rows
                ListBuild2(Pickup, "", Mrow(Rw, "Student_id"), 2, -7)
            Next
        Catch ex As Exception
            ' Any failure, including a missing table or column, is reported through err, and the
            ' list keeps whatever items were added before it.
            S_Temp = ""
            err("Report_Find_Students_For_pickup", ex, S_Temp, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses between the J and K tables (mode 1) and the L and M tables (any other mode) of
    ''' DtsetMV0. Student is ByRef, but only its items are changed.
    ''' </summary>
    Public Sub Report_Find_Students_For_Student2(ByVal id As Integer, ByVal mode As Integer, ByRef Student As ListBox)
        Dim S_Temp As String
        Dim rows() As DataRow
        Dim Rw As DataRow
        Try
            Student.Items.Clear()
            ' used to find student for a parent connection
            If mode = 1 Then
                ' Rows from J are tagged 1 and rows from K are tagged 2 in ListBuild2, the same
                ' ordering and tags as the pickup method.
                rows = DtsetMV0.Tables("J").Select("Adult_id=" & Str(id))
                For Each Rw In rows
                    ListBuild2(Student, "Fnd", Mrow(Rw, "Student_id"), 1, -7)
                Next
                rows = DtsetMV0.Tables("K").Select("Adult_id=" & Str(id))
                For Each Rw In rows
                    ListBuild2(Student, "Fnd", Mrow(Rw, "Student_id"), 2, -7)
                Next
            Else ' carer version
                ' Any mode other than 1, including 0 or negative values, takes this branch.
                rows = DtsetMV0.Tables("L").Select("Adult_id=" & Str(id))
                For Each Rw In rows
                    ListBuild2(Student, "Fnd", Mrow(Rw, "Student_id"), 1, -7)
                Next
                rows = DtsetMV0.Tables("M").Select("Adult_id=" & Str(id))
                For Each Rw In rows
                    ListBuild2(Student, "Fnd", Mrow(Rw, "Student_id"), 2, -7)
                Next
            End If

        Catch ex As Exception
            S_Temp = ""
            err("Report_Find_Students_For_Student2", ex, S_Temp, 0)
        End Try
    End Sub
    Public Sub Report_Find_Students_For_pickup_Class(ByVal mode As Integer, ByVal pickup As ListBox)

        ' This uses Load_Students_For_Class_Report's Master_Table layout without its Medical column.
        ' There is no Try here, so any exception reaches the caller.
        Master_Table.Columns.Clear()
        ' Reset after clearing removes rows and constraints left by an earlier report layout
        ' before this column set is added.
        Master_Table.Reset()
        Master_Table.Columns.Add("Position1", GetType(Integer))
        Master_Table.Columns.Add("Surname", GetType(String))
        Master_Table.Columns.Add("Name", GetType(String))
        Master_Table.Columns.Add("Class_Name", GetType(String))
        Master_Table.Columns.Add("Student_Id", GetType(Integer))
        Master_Table.Columns.Add("Person_Id", GetType(Integer))
        Master_Table.Columns.Add("Mode", GetType(Integer))
        Master_Table.Columns.Add("Class_id", GetType(Integer))
        Master_Table.Columns.Add("Custody", GetType(Integer))
        Master_Table.Columns.Add("Protection", GetType(Integer))
        Master_Table.Columns.Add("Violence", GetType(Integer))
        Master_Table.Columns.Add("Surname_id", GetType(Integer))
        ' The working table puts the two department columns after Surname_id, matching the student
        ' report's working layout apart from Medical.
        Dim STDtbl As New DataTable
        STDtbl.Columns.Add("Position1", GetType(Integer))
        STDtbl.Columns.Add("Surname", GetType(String))
        STDtbl.Columns.Add("Name", GetType(String))
        STDtbl.Columns.Add("Class_Name", GetType(String))
        STDtbl.Columns.Add("Student_Id", GetType(Integer))
        STDtbl.Columns.Add("Person_Id", GetType(Integer))
        STDtbl.Columns.Add("Mode", GetType(Integer))
        STDtbl.Columns.Add("Class_id", GetType(Integer))
        STDtbl.Columns.Add("Custody", GetType(Integer))
        STDtbl.Columns.Add("Protection", GetType(Integer))
        STDtbl.Columns.Add("Violence", GetType(Integer))
        STDtbl.Columns.Add("Surname_id", GetType(Integer))
        STDtbl.Columns.Add("Department_ID", GetType(Integer))
        STDtbl.Columns.Add("Dept_Position", GetType(Integer))

    End Sub
End Module
