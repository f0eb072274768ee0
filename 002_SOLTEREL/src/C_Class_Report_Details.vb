''' <summary>
''' Builds the shared Master_Table for a class report on the class whose id is in pass20, as either
''' a teacher list or a student list. Each method gives Master_Table a fixed column layout. It then
''' reads query rows through OpenSV2 and ViewSV2 into a local working table that carries two extra
''' department columns, keeping only the first row seen for each id. The working table is sorted by
''' surname and then given name, and the sorted rows are copied into Master_Table without the
''' department columns. The student method merges two queries, online then offline, into one working
''' table, and each method passes any failure to err with a label naming the report.
''' </summary>
Module C_Class_Report_Details
    ''' <summary>
    ''' Nothing is returned, so callers read the result from Master_Table: eight columns and one row
    ''' per distinct Teacher_id in class pass20, in surname and name order.
    ''' </summary>
    Public Sub Load_Teachers_For_Class_Report()

        Dim A As String
        Dim x1, x2 As Integer
        Dim Person, Teacher, SUID As Integer
        Dim S, Given, S_Temp As String
        Dim dept_id, Class_id, Pos, Dept_Pos As Integer
        Try
            A = ""
            ' Columns are cleared and the table is Reset so that no rows, columns or constraints
            ' from an earlier report layout remain before the teacher columns are added.
            Master_Table.Columns.Clear()
            Master_Table.Reset()
            Master_Table.Columns.Add("Position1", GetType(Integer))
            Master_Table.Columns.Add("Surname", GetType(String))
            Master_Table.Columns.Add("Name", GetType(String))
            Master_Table.Columns.Add("Class_Name", GetType(String))
            Master_Table.Columns.Add("Teacher_Id", GetType(Integer))
            Master_Table.Columns.Add("Person_Id", GetType(Integer))
            Master_Table.Columns.Add("Class_id", GetType(Integer))
            Master_Table.Columns.Add("Surname_id", GetType(Integer))
            ' The working table has the same first eight columns in the same order as
            ' Master_Table, plus Department_ID and Dept_Position at items 8 and 9, which are
            ' filled from the query but never copied out.
            Dim STDtbl As New DataTable
            STDtbl.Columns.Add("Position1", GetType(Integer))
            STDtbl.Columns.Add("Surname", GetType(String))
            STDtbl.Columns.Add("Name", GetType(String))
            STDtbl.Columns.Add("Class_Name", GetType(String))
            STDtbl.Columns.Add("Teacher_Id", GetType(Integer))
            STDtbl.Columns.Add("Person_Id", GetType(Integer))
            STDtbl.Columns.Add("Class_id", GetType(Integer))
            STDtbl.Columns.Add("Surname_id", GetType(Integer))
            STDtbl.Columns.Add("Department_ID", GetType(Integer))
            STDtbl.Columns.Add("Dept_Position", GetType(Integer))

            ' Only rows for the class id held in pass20 are loaded, and the loop below visits
            ' indexes 0 through MaxRowSV2 inclusive.
            OpenSV2("SELECT * FROM [Qry_Sign_Teacher_Load_With_Class] Where Class_id=" & pass20 & ";")
            For x2 = 0 To MaxRowSV2 Step 1
                Person = CInt(ViewSV2("person_id", x2))
                Teacher = CInt(ViewSV2("Teacher_id", x2))
                ' A is passed in here, and whatever it holds afterwards is stored as the row's
                ' Surname; A is set to an empty string only once, before the loop.
                Find_Run_Code_Surname(A, x2, 1)
                SUID = CInt(ViewSV2("Surname_id", x2))
                Given = CStr(ViewSV2("Name", x2))
                S = CStr(ViewSV2("Class_G", x2))
                Class_id = CInt(ViewSV2("Class_id", x2))
                Pos = CInt(ViewSV2("Position1", x2))
                Dept_Pos = CInt(ViewSV2("Dept_Position", x2))
                dept_id = CInt(ViewSV2("Department_id", x2))

100:
                ' A linear scan looks for an earlier row with the same Teacher_id, and a match
                ' jumps past the Add, so the first query row for a teacher wins. For example, if
                ' teacher 7 is at query rows 0 and 3, only row 0's class and positions are kept.
                ' Because each row rescans the table, the build time grows with the square of the
                ' row count.
                For x1 = 0 To STDtbl.Rows.Count - 1 Step 1
                    If Teacher = STDtbl.Rows(x1)("Teacher_id") Then GoTo Skip1
                Next
                STDtbl.Rows.Add(Pos, A, Given, S, Teacher, Person, Class_id, SUID, dept_id, Dept_Pos)
Skip1:
110:
            Next

            ' Create the data view from the DataTable
            STDtbl.DefaultView.Sort = "Surname ASC,Name ASC"

            ' The sorted view, not insertion order, drives the copy, so Master_Table rows come out
            ' ordered by Surname, then Name. Items 0 to 7 map one to one onto Master_Table's
            ' columns, and Department_ID and Dept_Position stay behind.
            For Each SortRow As DataRowView In STDtbl.DefaultView
                Master_Table.Rows.Add(SortRow.Item(0), SortRow.Item(1), SortRow.Item(2), SortRow.Item(3), SortRow.Item(4), SortRow.Item(5), SortRow.Item(6), SortRow.Item(7))
            Next

        Catch ex As Exception
            ' The error is reported, not rethrown, and Master_Table keeps its new columns and
            ' whatever rows had been added before the exception.
            S_Temp = ""
            err("Pre Flight Load Teachers Class Report", ex, S_Temp, 0)
        End Try
    End Sub
    ''' <summary>
    ''' This is the same build as the teacher list but keyed by Student_id, giving thirteen output
    ''' columns that include Mode, the three alert flags and Medical.
    ''' </summary>
    Public Sub Load_Students_For_Class_Report()
        Dim A As String
        Dim x1, x2 As Integer
        Dim Person, Student, SUID As Integer
        Dim S, Given, S_Temp As String
        Dim Class_id, Custody, Protection, Violence, Medical As Integer
        Dim Pos, Dept_Pos As Integer
        Dim dept_id, Mode As Integer

        Try
            A = ""
            Master_Table.Columns.Clear()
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
            Master_Table.Columns.Add("Medical", GetType(Integer))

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
            STDtbl.Columns.Add("Medical", GetType(Integer))
            ' Online students are read first with Mode 1, and their surname passes through A and
            ' Find_Run_Code_Surname as in the teacher list.
            OpenSV2("SELECT * FROM [Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class] Where Class_id=" & pass20 & ";")
            For x2 = 0 To MaxRowSV2 Step 1
                Person = CInt(ViewSV2("person_id", x2))
                Student = CInt(ViewSV2("Student_id", x2))
                Find_Run_Code_Surname(A, x2, 1)
                SUID = CInt(ViewSV2("Surname_id", x2))
                Given = CStr(ViewSV2("Name", x2))
                S = CStr(ViewSV2("Class_G", x2))
                Class_id = CInt(ViewSV2("Class_id", x2))
                Pos = CInt(ViewSV2("Position1", x2))
                Dept_Pos = CInt(ViewSV2("Dept_Position", x2))
                dept_id = CInt(ViewSV2("Department_id", x2))
                Custody = CInt(ViewSV2("Custody_alert", x2))
                Protection = CInt(ViewSV2("Protection_Order", x2))
                Violence = CInt(ViewSV2("Family_Violence", x2))
                Medical = CInt(ViewSV2("Medical", x2))
                Mode = 1 'on line

100:
                ' This is a duplicate check by Student_id, and because the offline rows go into
                ' this same table later, the second check also sees every online row.
                For x1 = 0 To STDtbl.Rows.Count - 1 Step 1
                    If Student = STDtbl.Rows(x1)("Student_id") Then GoTo Skip1
                Next
                STDtbl.Rows.Add(Pos, A, Given, S, Student, Person, Mode, Class_id, Custody, Protection, Violence, SUID, dept_id, Dept_Pos, Medical)
Skip1:
110:
            Next
            ' Offline rows go into the same working table after the online ones, with the surname
            ' taken straight from the query, Person_Id set to 0 and Surname_id stored as 0.
            OpenSV2("SELECT * FROM [Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class] Where Class_id=" & pass20 & ";")
            For x2 = 0 To MaxRowSV2 Step 1
                Student = CInt(ViewSV2("Student_id", x2))
                A = CStr(ViewSV2("Surname", x2))
                ' The " (v)" suffix marks offline students in the Name column, and it also takes
                ' part in the Name sort.
                Given = CStr(ViewSV2("Given", x2) & " (v)")
                S = CStr(ViewSV2("Class_G", x2))
                Class_id = CInt(ViewSV2("Class_id", x2))
                Pos = CInt(ViewSV2("position1", x2))
                Dept_Pos = CInt(ViewSV2("Dept_Position", x2))
                dept_id = CInt(ViewSV2("Department_id", x2))
                Person = 0
                Custody = CInt(ViewSV2("Custody_alert", x2))
                Protection = CInt(ViewSV2("Protection_Order", x2))
                Violence = CInt(ViewSV2("Family_Violence", x2))
                Medical = CInt(ViewSV2("Medical", x2))
                Mode = 2 'off line

                ' A student already added from the online query is skipped here, so student 12
                ' present in both queries appears once, with Mode 1 and the online values.
                For x1 = 0 To STDtbl.Rows.Count - 1 Step 1
                    If Student = STDtbl.Rows(x1)("Student_id") Then GoTo Skip2
                Next
                STDtbl.Rows.Add(Pos, A, Given, S, Student, Person, Mode, Class_id, Custody, Protection,
                                Violence, 0, dept_id, Dept_Pos, Medical)
Skip2:
210:
            Next

            ' Create the data view from the DataTable
            STDtbl.DefaultView.Sort = "Surname ASC,Name ASC"

            For Each SortRow As DataRowView In STDtbl.DefaultView
                ' Thirteen items are copied. Department_ID and Dept_Position (items 12 and 13) are
                ' used only in the working table.
                Master_Table.Rows.Add(SortRow.Item(0), SortRow.Item(1), SortRow.Item(2), SortRow.Item(3), SortRow.Item(4),
                                      SortRow.Item(5), SortRow.Item(6), SortRow.Item(7), SortRow.Item(8),
                                      SortRow.Item(9), SortRow.Item(10), SortRow.Item(11), SortRow.Item(14))
            Next
        Catch ex As Exception
            ' As in the teacher method, the failure is reported through err, and Master_Table
            ' holds whatever was built before it.
            S_Temp = ""
            err("Pre Flight Load Students Class Report", ex, S_Temp, 0)
        End Try
    End Sub
End Module
