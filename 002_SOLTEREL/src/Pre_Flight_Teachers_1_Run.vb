''' <summary>
''' Shows itself briefly while it gathers teachers into the shared Master_Table, then closes. Load
''' copies the portrait, mobile and email filter flags and the load option from the shared pass
''' values. Shown lets the form paint, runs Load_Teachers, then waits out a display of roughly 0.2
''' seconds before closing. Load_Teachers reads online teacher rows through ViewSV and drops some by
''' load option and report mode. It keeps those that pass the filters in a local table, sorts that
''' table, and copies its first eight columns into Master_Table.
''' </summary>
Public Class Pre_Flight_Teachers_1_Run
    'Sign Load Now
    Dim Current_Filter_Portrait As Integer
    Dim Current_Filter_Missing_Mobile As Integer
    Dim Current_Filter_Missing_Email As Integer
    Dim Load_Option As Integer
    Dim tm_delay As Single

    Private Sub Sign_Load_Now_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Private Sub Sign_Load_Now_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Flags use -1 for on and are copied once, at load.
        Current_Filter_Portrait = pass8
        Current_Filter_Missing_Mobile = pass16
        Current_Filter_Missing_Email = pass17
        Dim Missing_Pickups_by_Dept = PassB
        Load_Option = pass9

        ' Earliest close time, about 0.2 seconds after load.
        tm_delay = timer() + 0.2

    End Sub
    Private Sub Sign_Load_Now_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Application.DoEvents()

        Call Load_Teachers()

        ' Same wait as the student form: it ends at the deadline, or when timer() falls more than
        ' a second below the deadline, as after a counter restart.
        Do Until tm_delay < timer() Or timer() < tm_delay - 1
            Application.DoEvents()
        Loop
        Me.Close()
    End Sub
    Sub Load_Teachers()
        Dim Surname As String
        Dim person_id As Integer
        Dim Teacher_id As Integer
        Dim Name As String
        Dim Surname_id As Integer
        Dim class_g As String
        Dim class_id As Integer
        Dim Position1 As Integer
        Dim Dept_Position As Integer
        Dim Department_ID As Integer
        Dim Portrait As Integer
        Dim Missing_Portrait As Integer
        Dim Missing_Email As Integer
        Dim Missing_Pickup As Integer
        Dim Missing_Email_Date As Date
        Dim Missing_Portrait_Date As Date
        Dim Missing_Email_Days As Integer
        Dim Missing_Portrait_Days As Integer
        Dim Include_Subject As Integer
        Dim Subject_name As String
        Dim Dept_Code As String
        Dim message As String
        Dim c As Integer
        Try
            Surname = ""


            ' Master_Table is emptied, reset and rebuilt with eight columns whose order must match
            ' the positional copy at the end.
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

            ' The staging table has the same first eight columns plus Department_ID and
            ' Dept_Position, which are used only for sorting.
            Dim asTable As New System.Data.DataTable
            asTable.Columns.Add("Position1", GetType(Integer))
            asTable.Columns.Add("Surname", GetType(String))
            asTable.Columns.Add("Name", GetType(String))
            asTable.Columns.Add("Class_Name", GetType(String))
            asTable.Columns.Add("Teacher_Id", GetType(Integer))
            asTable.Columns.Add("Person_Id", GetType(Integer))
            asTable.Columns.Add("Class_id", GetType(Integer))
            asTable.Columns.Add("Surname_id", GetType(Integer))
            asTable.Columns.Add("Department_ID", GetType(Integer))
            asTable.Columns.Add("Dept_Position", GetType(Integer))


            If Load_Teachers_Online_Records(Load_Option) = -1 Then
                For c = 0 To MaxRowSV
                    Application.DoEvents()
                    person_id = ViewSV("person_id", c)
                    Teacher_id = ViewSV("Teacher_id", c)

                    If Load_Option = 2 Then
                        ' With load option 2, a teacher for whom this lookup returns any row is
                        ' skipped entirely.
                        If DataRow_Retrieve_Data.LRow6("Teacher_id=" + Str(Teacher_id)).length > 0 Then
                            GoTo Continue_Jump
                        End If
                    End If

                    Find_Run_Code_Surname(Surname, c, 0)

                    Surname_id = ViewSV("Surname_id", c)
                    Name = ViewSV("Name", c)
                    ' Only load option 1 reads class and department data. Other options get empty
                    ' or zero values, so those rows sort on names alone.
                    If Load_Option = 1 Then

                        class_g = ViewSV("Class_G", c)
                        class_id = ViewSV("Class_id", c)
                        Position1 = ViewSV("Position1", c)
                        Dept_Position = ViewSV("Dept_Position", c)
                        Department_ID = ViewSV("Department_id", c)
                    Else
                        class_g = ""
                        class_id = 0
                        Position1 = 0
                        Department_ID = 0
                        Dept_Position = 0
                    End If

                    ' With no flag at -1, every teacher is kept. Otherwise a teacher is kept when
                    ' any active check fails: no "<person_id>.jpg" under Portrait_Path, or a
                    ' mobile or email lookup returning -1. OrElse runs the file check and the
                    ' lookups only for active flags. For example, with only the portrait flag on,
                    ' person 42 is kept when Portrait_Path & "42.jpg" does not exist.
                    If Not (Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1) OrElse (Current_Filter_Portrait = -1 AndAlso System.IO.File.Exists(Portrait_Path & person_id & ".jpg") = False) OrElse (Current_Filter_Missing_Mobile = -1 AndAlso Find_If_Missing_Teacher_Online_Mobile(person_id) = -1) OrElse (Current_Filter_Missing_Email = -1 AndAlso Find_If_Missing_Teacher_Online_Email(person_id) = -1) Then

100:
                        ' In report mode 1 each teacher is added once: a linear scan of the rows
                        ' already staged skips repeats, so later class rows of the same teacher
                        ' are dropped.
                        If Class_Manager_Report_Mode = 1 Then
                            For v As Integer = 0 To (asTable.Rows.Count - 1)
                                If Teacher_id = asTable.Rows(v)("Teacher_id") Then
                                    GoTo Continue_Jump
                                End If
                            Next
                        End If

                        asTable.Rows.Add(Position1, Surname, Name, class_g, Teacher_id, person_id, class_id, Surname_id, Department_ID, Dept_Position)
                    End If
Continue_Jump:
110:
                Next
            End If


            'Sort and Show
            Application.DoEvents()


            ' Department and position order applies only in report mode 0 with load option 1,
            ' where those values were loaded. Every other case sorts by surname and name.
            If Class_Manager_Report_Mode = 0 Then

                If Load_Option = 1 Then
                    asTable.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
                Else
                    asTable.DefaultView.Sort = "Surname ASC,Name ASC"
                End If
            Else

                asTable.DefaultView.Sort = "Surname ASC,Name ASC"
            End If
            For Each ctrlr As System.Data.DataRowView In asTable.DefaultView
                ' Copies by position, so Surname_id is the last column kept, and Department_ID and
                ' Dept_Position are left behind.
                Master_Table.Rows.Add(ctrlr(0), ctrlr(1), ctrlr(2), ctrlr(3), ctrlr(4), ctrlr(5), ctrlr(6), ctrlr(7))
            Next

        Catch ex As Exception
            message = ""

            ' Failures are reported through err with an empty message. Rows already copied stay in
            ' Master_Table.
            err("Pre Flight Load Teachers", ex, message, 0)
        End Try
    End Sub

 

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
