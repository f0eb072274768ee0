''' <summary>
''' Builds the shared Master_Table of students from an online and an offline record source, keeping
''' only rows that match the enabled filters, and then closes itself. On load the filter settings
''' are copied from the pass* globals and a short deadline is set. When the form is shown it runs
''' Load_Students, waits out the deadline, and closes; closing defers Dispose. Load_Students
''' collects rows in a 15-column temporary table that also holds department fields for sorting. It
''' then copies them into Master_Table in sorted order, leaving those two fields out. A filter is on
''' when its field is -1, and a row is kept if any enabled filter matches it.
''' </summary>
Public Class Pre_Flight_Students_1_Run

    ''' <summary>
    ''' Each filter field is on when it holds -1 and off for any other value; they are read together
    ''' in one combined test in both loader loops.
    ''' </summary>
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim Current_Filter_Portrait As Integer
    Dim Current_Filter_Missing_Mobile As Integer
    Dim Current_Filter_Missing_Email As Integer
    Dim current_Filter_Missing_pickups As Integer
    Dim Students_No_Notes As Integer
    Dim Students_With_notes As Integer
    ''' <summary>
    ''' The date filter is handed to both record loaders unchanged, except that Load empties it when
    ''' pass1 is 1590.
    ''' </summary>
    Dim Sign_loading_Date_Filter As String

    ''' <summary>
    ''' Load_Option 4 skips students that LRow6 finds and blanks their class and position fields;
    ''' values below 4 read those fields from the record. It also chooses the sort order.
    ''' </summary>
    Dim Load_Option As Integer
    ''' <summary>
    ''' Deadline in timer() units; Shown keeps pumping events until timer() passes it.
    ''' </summary>
    Dim tm_delay As Single
    Dim Current_Filter_Medical As Integer
    Private Sub Sign_Load_Now_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Private Sub Sign_Load_Now_Load(sender As Object, e As EventArgs) Handles Me.Load
        'allow a delay
        Current_Filter_Custody = pass5
        Current_Filter_Protection = pass6
        Current_Filter_Violence = pass7
        Current_Filter_Medical = pass36
        Current_Filter_Portrait = pass8
        Current_Filter_Missing_Mobile = pass16
        Current_Filter_Missing_Email = pass17
        current_Filter_Missing_pickups = pass22
        Students_No_Notes = pass23
        Students_With_notes = pass24
        Sign_loading_Date_Filter = PassB

        Load_Option = pass9
        ' The deadline is set before loading starts. A load that takes longer than 0.2 means the
        ' wait loop in Shown ends at once.
        tm_delay = timer() + 0.2
        If pass1 = 1590 Then
            Sign_loading_Date_Filter = ""
        End If

    End Sub
    Private Sub Sign_Load_Now_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'allow a delay
        Application.DoEvents()
        Load_Students()
        ' The wait ends when timer() passes the deadline. It also ends if timer() reads more than
        ' one second below the deadline, such as after a counter restart, so the loop cannot hang.
        While tm_delay >= timer() And timer() >= tm_delay - 1
            Application.DoEvents()
        End While
        ' Close raises FormClosing, which queues Dispose rather than disposing during the close.
        Me.Close()
    End Sub
    Sub Load_Students()
        Try

            Dim Surname As String = ""
            Dim Class_name As String
            Dim Class_id As Integer
            Dim Position1 As Integer
            Dim Dept_Position As Integer
            Dim Department_id As Integer
            Dim Medical As Integer
            Dim Custody As Integer
            Dim Protection As Integer
            Dim Violence As Integer

            ' Master_Table is shared and rebuilt on every run. Its 13 columns must stay in the
            ' same order as the values added in the copy loop at the end.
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

            ' The temporary table has two more columns, Department_ID and Dept_Position, which are
            ' used only for sorting. Medical therefore sits at index 14 here but at index 12 in
            ' Master_Table.
            Dim Temp_Master_Table As DataTable
            Temp_Master_Table = New DataTable

            Temp_Master_Table.Columns.Add("Position1", GetType(Integer))
            Temp_Master_Table.Columns.Add("Surname", GetType(String))
            Temp_Master_Table.Columns.Add("Name", GetType(String))
            Temp_Master_Table.Columns.Add("Class_Name", GetType(String))
            Temp_Master_Table.Columns.Add("Student_Id", GetType(Integer))
            Temp_Master_Table.Columns.Add("Person_Id", GetType(Integer))
            Temp_Master_Table.Columns.Add("Mode", GetType(Integer))
            Temp_Master_Table.Columns.Add("Class_id", GetType(Integer))
            Temp_Master_Table.Columns.Add("Custody", GetType(Integer))
            Temp_Master_Table.Columns.Add("Protection", GetType(Integer))
            Temp_Master_Table.Columns.Add("Violence", GetType(Integer))
            Temp_Master_Table.Columns.Add("Surname_id", GetType(Integer))
            Temp_Master_Table.Columns.Add("Department_ID", GetType(Integer))
            Temp_Master_Table.Columns.Add("Dept_Position", GetType(Integer))
            Temp_Master_Table.Columns.Add("Medical", GetType(Integer))

            Dim Studentrecall As Integer = 0

            ' The loop below reads rows 0 to MaxRowSV through ViewSV by column name, and it runs
            ' only when this loader returns -1.
            If Load_Students_Online_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then
                ' Tbl_Personal_Details is opened only under the same two flags that guard the
                ' LRow3 lookups in the mobile and email checks.
                If Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Then
                    OpenSV3("Tbl_Personal_Details")
                End If
                Dim dafe As Integer
                Dim dpos As Integer
                Dim P As Integer
                Dim Per_part_Person_id As Integer
                Dim Per_part_Surname_Person_id As Integer
                Dim Class_Person_id As String
                Dim Temp_Details_Row As Object
                Dim Show_it As Integer
                Dim Slink_id As Integer
                Dim Portrait_Row As DataRow()

                ' P and p are the same variable, because VB names ignore case. MaxRowSV is the
                ' last row index, so a value of -1 runs no iterations.
                For p = 0 To MaxRowSV
                    Application.DoEvents()

                    Per_part_Person_id = ViewSV("person_id", p)
                    Slink_id = ViewSV("Student_id", p)

                    ' In option 4, any student that LRow6 returns rows for is dropped before any
                    ' other field is read.
                    If Load_Option = 4 Then
                        If LRow6("Student_id=" & Str(Slink_id)).length > 0 Then GoTo SKIP
                    End If

                    ' In this branch, Surname comes from Find_Run_Code_Surname for row p and not
                    ' from a ViewSV Surname column, as the offline branch uses.
                    Find_Run_Code_Surname(Surname, p)
                    Per_part_Surname_Person_id = ViewSV("Surname_id", p)

                    Class_Person_id = ViewSV("Name", p)

                    ' With option 4, zero or empty class and position values leave only Surname
                    ' and Name to order the rows.
                    If Load_Option < 4 Then
                        Class_name = ViewSV("Class_G", p)
                        Class_id = ViewSV("Class_id", p)
                        Position1 = ViewSV("Position1", p)
                        Dept_Position = ViewSV("Dept_Position", p)
                        Department_id = ViewSV("Department_id", p)
                    Else
                        Class_name = ""
                        Class_id = 0
                        Position1 = 0
                        Department_id = 0
                        Dept_Position = 0
                    End If

                    Medical = ViewSV("Medical", p)
                    Custody = ViewSV("Custody_alert", p)
                    Protection = ViewSV("Protection_Order", p)
                    Violence = ViewSV("Family_Violence", p)

                    ' Show_it goes into the Mode column: 1 marks online rows and 2 marks offline
                    ' rows.
                    Show_it = 1

                    ' When no filter is on, every row skips this block and is kept. Otherwise the
                    ' checks run in order, the first match jumps to Portrait_Passed, and a row
                    ' matching none jumps past the add. For example, with only Medical and
                    ' Portrait on, a student with Medical 0 and no photo file is kept by the
                    ' portrait check.
                    If Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Students_No_Notes = -1 Or Students_With_notes = -1 Then

                        If Current_Filter_Medical = -1 AndAlso Medical = 1 Then
                            GoTo Portrait_Passed
                        End If
Custody:
                        If Current_Filter_Custody = -1 AndAlso Custody = 1 Then
                            GoTo Portrait_Passed
                        End If
Protection:
                        If Current_Filter_Protection = -1 AndAlso Protection = 1 Then
                            GoTo Portrait_Passed
                        End If
Violence:
                        If Current_Filter_Violence = -1 AndAlso Violence = 1 Then
                            GoTo Portrait_Passed
                        End If
                        'Portrait,Missing_Mobile,Missing_Email, Student_No_Notes,Students_With_Notes, student_Missing_Pickups
Portrait:
                        ' The portrait filter keeps students whose photo file is missing. Person
                        ' 42 is checked as Portrait_Path & "42.jpg".
                        If Current_Filter_Portrait = -1 AndAlso System.IO.File.Exists(Portrait_Path & Per_part_Person_id & ".jpg") = False Then
                            GoTo Portrait_Passed
                        End If
Missing_Mobile:
                        If Current_Filter_Missing_Mobile = -1 Then
                            ' Str puts a leading space before non-negative numbers, so the filter
                            ' reads like "Person_id= 42". If no detail row is found, this check
                            ' does not keep the student.
                            Temp_Details_Row = LRow3("Person_id=" & Str(Per_part_Person_id))
                            If Temp_Details_Row.length > 0 Then
                                If Len(Vrow(Temp_Details_Row(0)("Mobile_phone"))) = 0 Then GoTo Portrait_Passed
                            End If
                        End If
Missing_Email:
                        If Current_Filter_Missing_Email = -1 Then
                            Temp_Details_Row = LRow3("Person_id=" & Str(Per_part_Person_id))
                            If Temp_Details_Row.length > 0 Then
                                If Len(Vrow(Temp_Details_Row(0)("Personal_email"))) = 0 Then GoTo Portrait_Passed
                            End If
                        End If
Students_With_Notes:
                        If Students_With_notes = -1 Then
                            ' If both notes filters are on, every student passes one of them.
                            If Len(ViewSV("Notes", p)) > 0 Then GoTo Portrait_Passed
                        End If
Student_No_Notes:
                        If Students_No_Notes = -1 Then
                            If Len(ViewSV("Notes", p)) = 0 Then GoTo Portrait_Passed
                        End If
student_Missing_Pickups:
                        If current_Filter_Missing_pickups = -1 Then
                            ' A student is kept by the pickup filter only when both pickup link
                            ' tables return no rows, which is MaxRowSV2 = -1 after each query.
                            ' Slink_id is an Integer, so the query text gets only digits.
                            OpenSV2("SELECT * FROM [tbl_sign_link_pickup1] Where [student_id]=" & Slink_id & ";")
                            If MaxRowSV2 = -1 Then
                                OpenSV2("SELECT * FROM [tbl_sign_link_pickup2] Where [student_id]=" & Slink_id & ";")
                                If MaxRowSV2 = -1 Then GoTo Portrait_Passed
                            End If
                        End If
                        GoTo Current_Passed1
                    End If
Portrait_Passed:
100:

                    ' In report mode 1, a Student_id already in the temporary table is not added
                    ' again. The scan is linear, so the work grows with the square of the row
                    ' count.
                    If Class_Manager_Report_Mode = 1 Then
                        For X As Integer = 0 To Temp_Master_Table.Rows.Count - 1
                            If Slink_id = Temp_Master_Table.Rows(X).Item("Student_id") Then GoTo Current_Passed1
                        Next
                    End If

                    ' Argument order follows the 15 columns of Temp_Master_Table, ending with
                    ' Department_ID, Dept_Position and Medical.
                    Temp_Master_Table.Rows.Add(Position1, Surname, Class_Person_id, Class_name, Slink_id, Per_part_Person_id, Show_it, Class_id, Custody, Protection, Violence, Per_part_Surname_Person_id, Department_id, Dept_Position, Medical)

Current_Passed1:
SKIP:
110:
                Next p
            End If

            ' The offline branch runs the same filter chain with different keys. Surname and Given
            ' come straight from ViewSV, and rows are looked up by student id with LRow instead of
            ' by person id with LRow3.
            If Load_Students_Offline_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then
                Dim P As Integer
                Dim Students_id_Sec3 As Integer
                Dim Temp_Details_Row As Object
                Dim Class_Person_id As String

                Dim Show_it As Integer
                Dim Per_part_Person_id As Integer

                For p = 0 To MaxRowSV
                    Application.DoEvents()

                    Students_id_Sec3 = ViewSV("Student_id", p)

                    If Load_Option = 4 Then
                        If LRow6("Student_id=" & Str(Students_id_Sec3)).length > 0 Then GoTo SKIP2
                    End If

                    Surname = ViewSV("Surname", p)

                    ' The " (v)" suffix marks offline students in the Name column.
                    Class_Person_id = ViewSV("Given", p) & " (v)"


                    If Load_Option < 4 Then
                        Class_name = ViewSV("Class_G", p)
                        Class_id = ViewSV("Class_id", p)
                        Position1 = ViewSV("position1", p)
                        Dept_Position = ViewSV("Dept_Position", p)
                        Department_id = ViewSV("Department_id", p)
                    Else
                        Class_name = ""
                        Class_id = 0
                        Position1 = 0
                        Department_id = 0
                        Dept_Position = 0
                    End If

                    ' Offline records carry no person id, so Person_id is stored as 0.
                    Per_part_Person_id = 0
                    Medical = ViewSV("Medical", p)

                    Custody = ViewSV("Custody_alert", p)
                    Protection = ViewSV("Protection_Order", p)
                    Violence = ViewSV("Family_Violence", p)


                    Show_it = 2


                    If Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Students_No_Notes = -1 Or Students_With_notes = -1 Then


                        If Current_Filter_Medical = -1 AndAlso Medical = 1 Then
                            GoTo Portrait_Passed2
                        End If
Custody2:
                        If Current_Filter_Custody = -1 AndAlso Custody = 1 Then
                            GoTo Portrait_Passed2
                        End If
Protection2:
                        If Current_Filter_Protection = -1 AndAlso Protection = 1 Then
                            GoTo Portrait_Passed2
                        End If
Violence2:
                        If Current_Filter_Violence = -1 AndAlso Violence = 1 Then
                            GoTo Portrait_Passed2
                        End If
                        'Portrait,Missing_Mobile,Missing_Email, Student_No_Notes,Students_With_Notes, student_Missing_Pickups
Portrait2:
                        ' Offline photos are named by student id with an SnS_ prefix, so student 7
                        ' is checked as Portrait_Path & "SnS_7.jpg".
                        If Current_Filter_Portrait = -1 AndAlso System.IO.File.Exists(Portrait_Path & "SnS_" & Students_id_Sec3 & ".jpg") = False Then
                            GoTo Portrait_Passed2
                        End If
Missing_Mobile2:
                        If Current_Filter_Missing_Mobile = -1 Then
                            ' Offline contact details use the Mobile and email columns of the LRow
                            ' result instead of Mobile_phone and Personal_email.
                            Temp_Details_Row = LRow("Student_id=" & Str(Students_id_Sec3))
                            If Temp_Details_Row.length > 0 Then
                                If Len(Vrow(Temp_Details_Row(0)("Mobile"))) = 0 Then GoTo Portrait_Passed2
                            End If
                        End If


Missing_Email2:
                        If Current_Filter_Missing_Email = -1 Then
                            Temp_Details_Row = LRow("Student_id=" & Str(Students_id_Sec3))
                            If Temp_Details_Row.length > 0 Then
                                If Len(Vrow(Temp_Details_Row(0)("email"))) = 0 Then GoTo Portrait_Passed2
                            End If
                        End If

Students_With_Notes2:
                        If Students_With_notes = -1 Then
                            If Len(ViewSV("Notes", p)) > 0 Then GoTo Portrait_Passed2
                        End If
Student_No_Notes2:
                        If Students_No_Notes = -1 Then
                            If Len(ViewSV("Notes", p)) = 0 Then GoTo Portrait_Passed2
                        End If

student_Missing_Pickups2:
                        If current_Filter_Missing_pickups = -1 Then
                            ' Offline pickups are checked in the third and fourth link tables,
                            ' with the same rule: the student is kept only when both return no
                            ' rows.
                            OpenSV2("SELECT * FROM [tbl_sign_link_pickup3] Where [student_id]=" & Students_id_Sec3 & ";")
                            If MaxRowSV2 = -1 Then
                                OpenSV2("SELECT * FROM [tbl_sign_link_pickup4] Where [student_id]=" & Students_id_Sec3 & ";")
                                If MaxRowSV2 = -1 Then GoTo Portrait_Passed2
                            End If
                        End If
                        GoTo Current_Passed2
                    End If
Portrait_Passed2:
200:


                    ' The duplicate scan also covers online rows added earlier. A student id
                    ' present in both sources keeps only its online row.
                    If Class_Manager_Report_Mode = 1 Then
                        For X As Integer = 0 To Temp_Master_Table.Rows.Count - 1
                            If Students_id_Sec3 = Temp_Master_Table.Rows(X).Item("Student_id") Then GoTo Current_Passed2
                        Next
                    End If

                    ' Surname_id, Department_ID and Dept_Position are written as 0 even though
                    ' Dept_Position was read. Under the Dept_Position sort, offline rows therefore
                    ' come before any row with a higher Dept_Position.
                    Temp_Master_Table.Rows.Add(Position1, Surname, Class_Person_id, Class_name, Students_id_Sec3, Per_part_Person_id, Show_it, Class_id, Custody, Protection, Violence, 0, 0, 0, Medical)

Current_Passed2:
SKIP2:
210:
                Next p

            End If


            Application.DoEvents()


            ' The department and position order applies only in report mode 0 with an option other
            ' than 4; every other case sorts by name only.
            If Class_Manager_Report_Mode = 0 Then
                If Load_Option <> 4 Then
                    Temp_Master_Table.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
                Else
                    Temp_Master_Table.DefaultView.Sort = "Surname ASC,Name ASC"
                End If
            Else
                Temp_Master_Table.DefaultView.Sort = "Surname ASC,Name ASC"
            End If

            Dim Row_Count As Integer = Temp_Master_Table.Rows.Count

            ' DefaultView yields rows in the sort order set above. Indexes 0 to 11 and 14 are
            ' copied, so Department_ID (12) and Dept_Position (13) are dropped.
            For Each Drv As DataRowView In Temp_Master_Table.DefaultView
                Master_Table.Rows.Add(Drv(0), Drv(1), Drv(2), Drv(3), Drv(4), Drv(5), Drv(6), Drv(7), Drv(8), Drv(9), Drv(10), Drv(11), Drv(14))
            Next

        Catch ex As Exception

            ' An exception before the copy leaves Master_Table with its columns but no rows. Shown
            ' still continues after this method returns, so the form still closes.
            err("Pre Flight Load Students", ex, "")

        End Try

    End Sub
    ''' <summary>
    ''' The two scaling helpers bracket InitializeComponent, one running before the controls exist
    ''' and one after, so that order must be kept.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
