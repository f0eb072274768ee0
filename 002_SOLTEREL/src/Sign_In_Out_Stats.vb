''' <summary>
''' Shows, for one sign-in date, which students and visitors have signed in, signed out, done both
''' or done neither, for all classes or for one chosen class. Load fills the class list and reads
''' the date id and label from the shared pass1 and PassA values. Shown then sets the loaded flag
''' and calls Load_Students, which is also called when the class choice or the All box changes.
''' Load_Students reads the online student roster and the offline visitor roster, each with that
''' date's sign records. It merges and sorts them in a DataTable and splits the rows across four
''' list boxes with totals. The four SelectedIndexChanged handlers share change_Select so that only
''' one list keeps a selection and only its properties button is enabled.
''' </summary>
Public Class Sign_In_Out_Stats
    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1; the handlers and Load_Students test
    ''' it so that selection events raised while the class list is being filled do not run queries
    ''' early.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Copied from pass1 at load; every sign-record query in Load_Students filters Sign_Date_Id on
    ''' it.
    ''' </summary>
    Dim Sign_in_Out_Date_id As Integer
    ''' <summary>
    ''' Set to -1 while one list's handler clears the other three; that clearing raises their own
    ''' SelectedIndexChanged, and the guard makes them return without overwriting the first
    ''' handler's button states.
    ''' </summary>
    Dim change_Select As Integer
    Dim Null_Date

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Sign_In_Out_Stats_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub Sign_In_Out_Stats_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    'load records
    Private Sub Sign_In_Out_Stats_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Proc_name1 As String, ctr As Integer
        Try
            LoadHelp(Me)
            ' PassA and pass1 must be set by the caller before the form loads, since they are read
            ' only here.
            Sign_Label.Text = PassA
            Sign_in_Out_Date_id = pass1
            ' A department id of -1 means no department filter, so the whole class query is
            ' loaded.
            If Sign_Department_Id = -1 Then
                OpenSV("qry_Sign_Class_load")
            Else
                OpenSV("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & Sign_Department_Id & ";")
            End If
            ' The loop runs to MaxRowSV inclusive, so MaxRowSV is the last row index. Each class
            ' is added with Class_G as its text and Class_id as the value ListItemD reads back
            ' later. Because loaded is still 0, any selection event raised here does not load
            ' students.
            For ctr = 0 To MaxRowSV
                Call ListBuild(Class_Active, ViewSV("Class_G", ctr), ViewSV("Class_id", ctr))
            Next
        Catch ex As Exception
            Proc_name1 = ""
            Call err("Sign In / Out Stats Load records", ex, Proc_name1, 0)
        End Try
    End Sub
    Private Sub Class_Active_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Class_Active.SelectedIndexChanged
        If loaded Then
            btn_Class_property.Enabled = True
            Load_Students()
        End If
    End Sub
    Private Sub btn_Class_property_Click(sender As System.Object, e As System.EventArgs) Handles btn_Class_property.Click
        ' Manage_Teacher receives the selected class id through pass1, or -1 when no class is
        ' selected.
        If Class_Active.SelectedIndex > -1 Then
            pass1 = ListItemD(Class_Active, -1)
        Else
            pass1 = (-1)
        End If
        Manage_Teacher.ShowDialog()
    End Sub
    Private Sub All_Class_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles All_Class.CheckedChanged
        If loaded Then
            ' Setting SelectedIndex here also raises Class_Active_SelectedIndexChanged, which
            ' calls Load_Students itself before the call below.
            If All_Class.Checked Then
                Class_Active.Enabled = False
                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = (-1)
                End If
            Else
                Class_Active.Enabled = True
                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = 0
                End If
            End If
            Load_Students()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the four lists from scratch on every call, so it can be rerun after any filter
    ''' change.
    ''' </summary>
    Sub Load_Students()
        Dim ctr As Integer, Class_filter As Integer
        Dim Stud_name As String, ItemData As Integer, StudentID As Integer, Surname As String
        Dim Position1 As Integer, OnLine As Integer, person_id As Integer, Class_G As String, Class_Id As Integer
        Dim n As Object
        Dim In_Rows As Integer, n1 As Integer, n2 As Integer, n3 As Integer
        Dim Current_Stud_Name As String
        Dim Position1_I As Integer
        Dim Surname_I As String
        Dim Given_I As String
        Dim Person_Id_I As Integer
        Dim Student_Id_I As Integer
        Dim Mode_I As Integer
        Dim Time_in_I As Integer
        Dim Time_out_I As Integer
        Dim Class_G_I As String
        Dim Class_filter_S As String
        Dim proc_name As String
        Dim Time_In1 As Date, Time_out1 As Date
        Dim Dept_filter_s As String
        Dim SignerFilter As String
        Dim table As DataTable
        Try
            If loaded = 0 Then Exit Sub
            Call CursorBusy()
            Surname = ""
            Signed_Out.Items.Clear()
            Signed_In.Items.Clear()
            Signed_Not.Items.Clear()
            Signed_In_Out.Items.Clear()
            ' A single class must be chosen unless All is checked. Otherwise the lists stay empty
            ' and the user is prompted to choose one.
            If Not All_Class.Checked Then
                If Class_Active.SelectedIndex = -1 Then
                    MsgBox("Please select which Class you wish to view first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                Else
                    Class_Id = ListItemD(Class_Active, -1)
                    ' Sign_Class_Filter later decides both the WHERE clauses and whether class
                    ' names appear in the list text.
                    Sign_Class_Filter = " Class_Id = " & Class_Id
                End If
            Else
                Sign_Class_Filter = ""
            End If
            ' Time_In and Time_Out hold flags here, 0 or -1, not times.
            table = New DataTable
            table.Columns.Add("Position1", GetType(Integer))
            table.Columns.Add("Surname", GetType(String))
            table.Columns.Add("Name", GetType(String))
            table.Columns.Add("Student_Id", GetType(Integer))
            table.Columns.Add("Person_Id", GetType(Integer))
            table.Columns.Add("mode", GetType(Integer))
            table.Columns.Add("Time_In", GetType(Integer))
            table.Columns.Add("Time_Out", GetType(Integer))
            table.Columns.Add("Class_Name", GetType(String))
            If Sign_Department_Id > -1 Then
                Dept_filter_s = " Department_ID=" & Sign_Department_Id
            Else
                Dept_filter_s = ""
            End If
            ' Four query forms come from the two filters. For example, department 3 and class 12
            ' give "... Where  Department_ID=3 AND  Class_Id = 12;".
            If Len(Sign_Class_Filter) = 0 Then
                If Len(Dept_filter_s) = 0 Then
                    OpenSV("Qry_Sign_Load_OnLine_Students_With_Class")
                Else
                    OpenSV("SELECT * FROM Qry_Sign_Load_OnLine_Students_With_Class Where " & Dept_filter_s)
                End If
                ' The second result set holds that date's sign records, which LRow2 searches once
                ' for each roster row below.
                OpenSV2("SELECT * FROM [Tbl_Sign_ONline] Where Sign_Date_Id= " & Sign_in_Out_Date_id & ";")
            Else
                If Len(Dept_filter_s) = 0 Then
                    OpenSV("SELECT * FROM [Qry_Sign_Load_OnLine_Students_With_Class] Where " & Sign_Class_Filter & ";")
                Else
                    OpenSV("SELECT * FROM [Qry_Sign_Load_OnLine_Students_With_Class] Where " & Dept_filter_s & " AND " & Sign_Class_Filter & ";")
                End If
                OpenSV2("SELECT * FROM [Tbl_Sign_ONline] Where " & Sign_Class_Filter & "And Sign_Date_Id= " & Sign_in_Out_Date_id & ";")
            End If
            For ctr = 0 To MaxRowSV
                Position1 = ViewSV("Position1", ctr)
                ' The surname is set through Find_Run_Code_Surname for row ctr, instead of being
                ' read from a column as in the visitor loop.
                Call Find_Run_Code_Surname(Surname, ctr, 0)
                Stud_name = ViewSV("Name", ctr)
                StudentID = ViewSV("Student_id", ctr)
                person_id = ViewSV("person_id", ctr)
                Class_G = ViewSV("Class_G", ctr)
                Class_Id = ViewSV("Class_id", ctr)
                OnLine = 1              'Student
                In_Rows = 0
                n1 = 0 : n2 = 0
                ' Only the first matching sign record is used. A Sign_In or Sign_Out whose year is
                ' after 2000 counts as a real time and sets its flag to -1. For example, an
                ' in-year of 2021 and an out-year of 1999 give n1 = -1 and n2 = 0.
                n = LRow2("Student_id=" & Str(StudentID) & " AND Class_ID=" & Str(Class_Id))
                If n.length > 0 Then
                    Time_In1 = Vrow(n(0)("Sign_In"))
                    Time_out1 = Vrow(n(0)("Sign_Out"))
                    If Time_In1.Year > 2000 Then n1 = (-1)
                    If Time_out1.Year > 2000 Then n2 = (-1)
                Else
                    Time_In1 = Null_Date
                    Time_out1 = Null_Date
                End If
                ' The values must follow the column order added above.
                table.Rows.Add(Position1, Surname, Stud_name, StudentID, person_id, OnLine, n1, n2, Class_G)
            Next
            If Len(Sign_Class_Filter) = 0 Then
                If Len(Dept_filter_s) = 0 Then
                    OpenSV("Qry_Sign_Load_OffLine_Students_With_Class")
                Else
                    OpenSV("SELECT * FROM Qry_Sign_Load_OffLine_Students_With_Class Where " & Dept_filter_s)
                End If
                OpenSV2("SELECT * FROM [Tbl_Sign_Offline] Where Sign_Date_Id= " & Sign_in_Out_Date_id & ";")
            Else
                If Len(Dept_filter_s) = 0 Then
                    OpenSV("SELECT * FROM [Qry_Sign_Load_OffLine_Students_With_Class] Where " & Sign_Class_Filter & ";")
                Else
                    OpenSV("SELECT * FROM [Qry_Sign_Load_OffLine_Students_With_Class] Where " & Dept_filter_s & " AND " & Sign_Class_Filter & ";")
                End If
                OpenSV2("SELECT * FROM [Tbl_Sign_Offline] Where " & Sign_Class_Filter & "And Sign_Date_Id= " & Sign_in_Out_Date_id & ";")
            End If
            ' Visitors come from the offline roster and sign table. Mode 2 marks them, and that
            ' value reaches ListBuild15 as row(5).
            For ctr = 0 To MaxRowSV
                Position1 = ViewSV("position1", ctr)
                Surname = ViewSV("Surname", ctr)
                ' The "(v)" suffix marks visitors in the merged lists.
                Stud_name = ViewSV("Given", ctr) & "(v)"                            'Given
                StudentID = ViewSV("Student_id", ctr)
                Class_G = ViewSV("Class_G", ctr)
                Class_Id = ViewSV("Class_id", ctr)
                person_id = 0           'Student_id = 0 for Visitors in OffLine table
                OnLine = 2              'Visitor
                n1 = 0 : n2 = 0
                n = LRow2("Student_id=" & Str(StudentID) & " AND Class_ID=" & Str(Class_Id))
                If n.length > 0 Then
                    Time_In1 = Vrow(n(0)("Sign_In"))
                    Time_out1 = Vrow(n(0)("Sign_Out"))
                    If Time_In1.Year > 2000 Then n1 = (-1)
                    If Time_out1.Year > 2000 Then n2 = (-1)
                Else
                    Time_In1 = Null_Date
                    Time_out1 = Null_Date
                End If
                table.Rows.Add(Position1, Surname, Stud_name, StudentID, person_id, OnLine, n1, n2, Class_G)
            Next
            ' Students and visitors are merged into one order: position first, then surname, then
            ' name.
            table.DefaultView.Sort = "Position1 ASC,Surname ASC,Name ASC"
            For Each row As DataRowView In table.DefaultView
                ' With all classes shown, each entry is prefixed by its class, as in "7B \ Smith
                ' John". With one class, only "Smith John" is shown.
                If Len(Sign_Class_Filter) = 0 Then
                    Current_Stud_Name = row(8) & " \ " & row(1) & " " & row(2)
                Else
                    Current_Stud_Name = row(1) & " " & row(2)
                End If
                ' A -1 flag equals True and 0 equals False. Both flags send a row to
                ' Signed_In_Out, only Time_Out to Signed_Out, only Time_In to Signed_In, and
                ' neither to Signed_Not.
                If (row(7) = True) And (row(6) = True) Then
                    ' ListBuild15 receives the display text plus the student id, person id and
                    ' mode columns.
                    Call ListBuild15(Signed_In_Out, Current_Stud_Name, row(3), row(4), row(5))
                ElseIf row(7) = True Then
                    Call ListBuild15(Signed_Out, Current_Stud_Name, row(3), row(4), row(5))
                ElseIf row(6) = True Then
                    Call ListBuild15(Signed_In, Current_Stud_Name, row(3), row(4), row(5))
                Else
                    Call ListBuild15(Signed_Not, Current_Stud_Name, row(3), row(4), row(5))
                End If
100:
            Next
            ' The totals are counted from the lists after filling, so they match exactly what is
            ' shown.
            In_Out_Total.Text = "Total = " & Signed_In_Out.Items.Count
            In_Total.Text = "Total = " & Signed_In.Items.Count
            Not_Total.Text = "Total = " & Signed_Not.Items.Count
            Out_Total.Text = "Total = " & Signed_Out.Items.Count
        Catch ex As Exception
            proc_name = ""  'Load_Students
            Call err("Stats Load Records", ex, proc_name, 0)
        Finally
            ' This also runs on the early Exit Sub when no class is selected, so the busy cursor
            ' is always restored.
            Call CursorFree()
        End Try
    End Sub
    Private Sub Sign_In_Out_Stats_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' This runs only the first time the form is shown. DoEvents lets the form paint before the
        ' first query.
        If loaded <> -1 Then
            loaded = -1
            Application.DoEvents()
            Load_Students()
        End If
    End Sub

    Private Sub Signed_In_properties_Click(sender As System.Object, e As System.EventArgs) Handles Signed_In_properties.Click
        Call Student_properties(Signed_In)
    End Sub

    Private Sub Signed_Out_Properties_Click(sender As System.Object, e As System.EventArgs) Handles Signed_Out_Properties.Click
        Call Student_properties(Signed_Out)
    End Sub

    Private Sub Sign_In_Out_properties_Click(sender As System.Object, e As System.EventArgs) Handles Signed_In_Out_properties.Click
        Call Student_properties(Signed_In_Out)
    End Sub

    Private Sub Signed_In_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Signed_In.DoubleClick
        Signed_In_properties.PerformClick()
    End Sub

    Private Sub Signed_In_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Signed_In.SelectedIndexChanged
        ' The guard is reset to 0 only after the other lists and all four buttons are updated.
        If change_Select <> -1 Then
            change_Select = -1
            Signed_Out.SelectedIndex = (-1)
            Signed_In_Out.SelectedIndex = (-1)
            Signed_Not.SelectedIndex = (-1)
            Signed_In_properties.Enabled = True
            Signed_Out_Properties.Enabled = False
            Signed_In_Out_properties.Enabled = False
            Signed_Not_properties.Enabled = False
            change_Select = 0
        End If
    End Sub

    Private Sub Signed_Out_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Signed_Out.DoubleClick
        Signed_Out_Properties.PerformClick()
    End Sub
    Private Sub Signed_Out_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Signed_Out.SelectedIndexChanged
        If change_Select <> -1 Then
            change_Select = -1
            Signed_In.SelectedIndex = (-1)
            Signed_In_Out.SelectedIndex = (-1)
            Signed_Not.SelectedIndex = (-1)
            Signed_In_properties.Enabled = False
            Signed_Out_Properties.Enabled = True
            Signed_In_Out_properties.Enabled = False
            Signed_Not_properties.Enabled = False
            change_Select = 0
        End If
    End Sub

    Private Sub Signed_In_Out_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Signed_In_Out.DoubleClick
        Signed_In_Out_properties.PerformClick()
    End Sub
    Private Sub Signed_In_Out_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Signed_In_Out.SelectedIndexChanged
        If change_Select <> -1 Then
            change_Select = -1
            Signed_In.SelectedIndex = (-1)
            Signed_Out.SelectedIndex = (-1)
            Signed_Not.SelectedIndex = (-1)
            Signed_In_properties.Enabled = False
            Signed_Out_Properties.Enabled = False
            Signed_In_Out_properties.Enabled = True
            Signed_Not_properties.Enabled = False
            change_Select = 0
        End If
    End Sub

    Private Sub Signed_Not_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Signed_Not.DoubleClick
        Call Signed_Not_properties.PerformClick()
    End Sub
    Private Sub Signed_Not_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Signed_Not.SelectedIndexChanged
        If change_Select <> -1 Then
            change_Select = -1
            Signed_In.SelectedIndex = (-1)
            Signed_Out.SelectedIndex = (-1)
            Signed_In_Out.SelectedIndex = (-1)
            Signed_In_properties.Enabled = False
            Signed_Out_Properties.Enabled = False
            Signed_In_Out_properties.Enabled = False
            Signed_Not_properties.Enabled = True
            change_Select = 0
        End If
    End Sub

    Private Sub Signed_Not_properties_Click(sender As System.Object, e As System.EventArgs) Handles Signed_Not_properties.Click
        Call Student_properties(Signed_Not)
    End Sub
End Class
