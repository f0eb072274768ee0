''' <summary>
''' Builds the shared Startup_Shutdown.Master_Table of students for a pre-flight status report, then
''' closes itself. On Load the filter and selection settings are copied out of Startup_Shutdown pass
''' fields. On Shown, Load_Students reads online and then offline attendance records and keeps the
''' rows that pass the alert filters. It looks up each kept student's sign-in row to set in and out
''' flags, sorts the rows in a local table and writes one summary row per student to Master_Table.
''' The form then waits until the timer passes the target set in Load before closing, and disposes
''' itself once the close has finished.
''' </summary>
Public Class Pre_Flight_Students_Reports_Status_Run


    ''' <summary>
    ''' Filter switches copied from Startup_Shutdown on Load, where -1 means the filter is on. Only
    ''' the medical, custody, protection and violence switches are matched against row values; the
    ''' other switches only count towards whether any filter is on.
    ''' </summary>
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim Current_Filter_Portrait As Integer

    Dim Current_Filter_Missing_Mobile As Integer
    Dim Current_Filter_Missing_Email As Integer
    Dim current_Filter_Missing_pickups As Integer
    Dim Current_Filter_Medical As Integer

    Dim Students_No_Notes As Integer
    Dim Students_With_notes As Integer

    ''' <summary>
    ''' Date filter and load option passed to both New_Department_Module loaders; a -1 result from a
    ''' loader enables its half of Load_Students.
    ''' </summary>
    Dim Sign_loading_Date_Filter As String
    Dim Load_Option As Integer


    ''' <summary>
    ''' Timer reading after which Shown may close the form, set 0.2 above the reading taken in Load.
    ''' </summary>
    Dim tm_delay As Single
    ''' <summary>
    ''' Sign_Date_Id placed in the query WHERE clause when pass26 is -1.
    ''' </summary>
    Dim Sign_in_Out_Date_id As Integer
    ''' <summary>
    ''' Holds the last sign date read and carries over between rows, so rows without a sign-in
    ''' record store Null_Date instead.
    ''' </summary>
    Dim Date_in As Date
    ''' <summary>
    ''' Never assigned, so it keeps the default Date of year 1, which the Year &gt; 2000 tests treat
    ''' as no time.
    ''' </summary>
    Dim Null_Date As Date
    Dim In_Time As Date
    Dim out_Time As Date

    Public Sub New()
        ' Scaling mode is set before the designer controls are created, and the rescale runs
        ' after, so that it applies to the built controls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ' load data into sign in out screen

    Private Sub Sign_Load_Now_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes

    End Sub

    Private Sub Sign_Load_Now_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load runs before Shown, so these fields are filled before Load_Students reads them.
        Current_Filter_Custody = Startup_Shutdown.pass5
        Current_Filter_Protection = Startup_Shutdown.pass6
        Current_Filter_Violence = Startup_Shutdown.pass7
        Current_Filter_Portrait = Startup_Shutdown.pass8
        Current_Filter_Medical = Startup_Shutdown.pass36

        Current_Filter_Missing_Mobile = Startup_Shutdown.pass16
        Current_Filter_Missing_Email = Startup_Shutdown.pass17
        current_Filter_Missing_pickups = Startup_Shutdown.pass22
        Sign_in_Out_Date_id = Startup_Shutdown.pass27
        Students_No_Notes = Startup_Shutdown.pass23
        Students_With_notes = Startup_Shutdown.pass24

        Sign_loading_Date_Filter = Startup_Shutdown.PassB

        Load_Option = Startup_Shutdown.pass9

        tm_delay = CommonFunction.timer + 0.2
    End Sub

    Private Sub Sign_Load_Now_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets the form paint before the blocking load starts.
        Application.DoEvents()
        Load_Students()
        ' Exits once the timer passes tm_delay, or when it reads more than one below it, as when
        ' the timer restarts from zero. For example, with tm_delay at 100.2, a reading of 100.3
        ' exits on the first test and a reading of 5 exits on the second, so the wait cannot hang.
        Do Until tm_delay < CommonFunction.timer() Or CommonFunction.timer() < tm_delay - 1
            Application.DoEvents()
        Loop
        Me.Close()

    End Sub

    Public Sub Load_Students()
        Dim Last_name As String
        Dim Student_Id As Integer
        Dim Person_Id As Integer
        Dim Student_Name As String
        Dim Class_Name As String
        Dim Surname_id As Integer

        Dim Class_id As Integer

        Dim Query_Code As String
        Dim Query_Code_value As String
        Dim Row_cnt As Integer
        Dim sign_in As Object
        Dim New_mode As Integer
        Dim Position1 As Integer
        Dim Dept_Position As Integer
        Dim gflag As Integer, kflag As Integer

        Dim Medical_Note As Integer

        Dim Custody_Field As Integer
        Dim Protection_Field As Integer
        Dim Violence_Field As Integer


        Dim Student_Id_Field As Integer
        Dim Selected_Students_Data As DataTable


        Try
            Last_name = ""
            ' Clear then Reset empties the shared table of columns and rows before its five output
            ' columns are rebuilt.
            Startup_Shutdown.Master_Table.Columns.Clear()
            Startup_Shutdown.Master_Table.Reset()

            Startup_Shutdown.Master_Table.Columns.Add("Surname", GetType(System.String))
            Startup_Shutdown.Master_Table.Columns.Add("Name", GetType(System.String))
            Startup_Shutdown.Master_Table.Columns.Add("Output_Name", GetType(System.String))
            Startup_Shutdown.Master_Table.Columns.Add("Student_Id", GetType(System.String))
            Startup_Shutdown.Master_Table.Columns.Add("Activity", GetType(System.Int32))


            ' Used for Data Table Creation 
            Selected_Students_Data = New DataTable
            ' Local staging table for sorting. The mode column gets 1 for online and 2 for offline
            ' rows, and Time_In and Time_Out hold -1 for set and 0 for not set.
            Selected_Students_Data.Columns.Add("Position1", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Surname", GetType(System.String))
            Selected_Students_Data.Columns.Add("Name", GetType(System.String))
            Selected_Students_Data.Columns.Add("Student_Id", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Person_Id", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("mode", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Time_In", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Time_Out", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Class_Name", GetType(System.String))
            Selected_Students_Data.Columns.Add("Dept_Position", GetType(System.Int32))
            Selected_Students_Data.Columns.Add("Date_in", GetType(System.DateTime))

            ' add names

            If New_Department_Module.Load_Students_Online_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then
                If Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Then
                    ' The personal details table is opened only when a missing mobile or missing
                    ' email filter is on.
                    DB_Family_View_Single3.OpenSV3("Tbl_Personal_Details")
                End If

                ' With pass26 at -1, records are selected by the single Sign_Date_Id. Otherwise
                ' the PassC text is the condition, and a class filter, when present, is joined in
                ' front of it with And.
                If Startup_Shutdown.pass26 = -1 Then
                    If Len(Startup_Shutdown.Sign_Class_Filter) = 0 Then
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Online_Records] Where Sign_Date_Id= " & CStr(Sign_in_Out_Date_id) & ";")
                    Else
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Online_Records] Where " & Startup_Shutdown.Sign_Class_Filter & " And Sign_Date_Id= " & CStr(Sign_in_Out_Date_id) & ";")
                    End If
                Else
                    If Len(Startup_Shutdown.Sign_Class_Filter) = 0 Then
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Online_Records] Where " & Startup_Shutdown.PassC & ";")
                    Else
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Online_Records] Where " & Startup_Shutdown.Sign_Class_Filter & " And " & Startup_Shutdown.PassC & ";")
                    End If
                End If


                ' Runs from 0 to MaxRowSV inclusive and reads each row through
                ' DB_Family_View_Single.
                For Row_cnt = 0 To Startup_Shutdown.MaxRowSV
                    Application.DoEvents()

                    Person_Id = DB_Family_View_Single.ViewSV("person_id", Row_cnt)
                    Student_Id = DB_Family_View_Single.ViewSV("Student_id", Row_cnt)


                    ' Online rows read no Surname column here, so the surname stored for the row
                    ' is whatever Last_name holds after this call.
                    Common_Run_Code.Find_Run_Code_Surname(Last_name, Row_cnt, 0)
                    Surname_id = DB_Family_View_Single.ViewSV("Surname_id", Row_cnt)
                    Student_Name = DB_Family_View_Single.ViewSV("Name", Row_cnt)
                    Class_Name = DB_Family_View_Single.ViewSV("Class_G", Row_cnt)
                    Class_id = DB_Family_View_Single.ViewSV("Class_id", Row_cnt)
                    Position1 = DB_Family_View_Single.ViewSV("Position1", Row_cnt)
                    Dept_Position = DB_Family_View_Single.ViewSV("Dept_Position", Row_cnt)
                    Medical_Note = DB_Family_View_Single.ViewSV("medical", Row_cnt)
                    Custody_Field = DB_Family_View_Single.ViewSV("Custody_alert", Row_cnt)
                    Protection_Field = DB_Family_View_Single.ViewSV("Protection_Order", Row_cnt)
                    Violence_Field = DB_Family_View_Single.ViewSV("Family_Violence", Row_cnt)

                    Student_Id_Field = 1

                    ' A row is kept when no filter is on, or when one of the medical, custody,
                    ' protection or violence filters is on and its field equals 1. For example,
                    ' with only the custody filter on, a row with Custody_alert = 1 is kept and a
                    ' row with 0 is skipped.
                    If Not (Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Students_No_Notes = -1 Or Students_With_notes = -1) OrElse ((Current_Filter_Medical = -1 AndAlso Medical_Note = 1) OrElse (Current_Filter_Custody = -1 AndAlso Custody_Field = 1) OrElse (Current_Filter_Protection = -1 AndAlso Protection_Field = 1) OrElse (Current_Filter_Violence = -1 AndAlso Violence_Field = 1)) Then

100:

                        If Startup_Shutdown.Class_Manager_Report_Mode = 1 Then
                            ' used for class managername
                            For Student_Flag_Counter As Integer = 0 To (Selected_Students_Data.Rows.Count - 1)
                                If Student_Id = Selected_Students_Data.Rows(Student_Flag_Counter)("Student_id") Then
                                End If
                            Next

                        End If


                        ' Flags are reset for each row so that one student's sign-in state never
                        ' carries into the next.
                        gflag = 0
                        kflag = 0
                        ' Finds the sign-in rows for this student and class; only the first match
                        ' is read.
                        sign_in = DataRow_Retrieve_Data.LRow2("Student_id=" & Str(Student_Id) & " AND Class_ID=" & Str(Class_id))

                        If sign_in.length > 0 Then
                            New_mode = 0

                            Date_in = DB_Common.Vrow(sign_in(0)("Sign_Date"))
                            In_Time = DB_Common.Vrow(sign_in(0)("Sign_In"))
                            out_Time = DB_Common.Vrow(sign_in(0)("Sign_Out"))


                            ' Year > 2000 separates a real time from an empty date of year 1.
                            If In_Time.Year > 2000 Then
                                gflag = -1
                            End If

                            If out_Time.Year > 2000 Then
                                kflag = -1
                            End If

                        Else
                            In_Time = Null_Date
                            out_Time = Null_Date

                            New_mode = -1

                        End If

                        If New_mode = 0 Then
                            Selected_Students_Data.Rows.Add(Position1, Last_name, Student_Name, Student_Id, Person_Id, Student_Id_Field, gflag, kflag, Class_Name, Dept_Position, Date_in)
                        Else
                            ' Null_Date is used because Date_in may still hold an earlier row's
                            ' date.
                            Selected_Students_Data.Rows.Add(Position1, Last_name, Student_Name, Student_Id, Person_Id, Student_Id_Field, gflag, kflag, Class_Name, Dept_Position, Null_Date)
                        End If

                    End If

110:
                Next


            End If

            If New_Department_Module.Load_Students_Offline_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then


                If Startup_Shutdown.pass26 = -1 Then
                    If Len(Startup_Shutdown.Sign_Class_Filter) = 0 Then
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Offline_Records] Where Sign_Date_Id= " & CStr(Sign_in_Out_Date_id) & ";")
                    Else
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Offline_Records] Where " & Startup_Shutdown.Sign_Class_Filter & " And Sign_Date_Id= " & CStr(Sign_in_Out_Date_id) & ";")


                    End If
                Else

                    If Len(Startup_Shutdown.Sign_Class_Filter) = 0 Then
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Offline_Records] Where " & Startup_Shutdown.PassC & ";")
                    Else
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Attendance_Offline_Records] Where " & Startup_Shutdown.Sign_Class_Filter & " And " & Startup_Shutdown.PassC & ";")

                    End If
                End If

                For Row_cnt = 0 To Startup_Shutdown.MaxRowSV
                    Application.DoEvents()

                    Student_Id = DB_Family_View_Single.ViewSV("Student_id", Row_cnt)
                    Last_name = DB_Family_View_Single.ViewSV("Surname", Row_cnt)
                    ' The " (v)" suffix marks offline names in the output, and Person_Id is 0
                    ' because these rows carry no person id.
                    Student_Name = DB_Family_View_Single.ViewSV("Given", Row_cnt) & " (v)"
                    Class_Name = DB_Family_View_Single.ViewSV("Class_G", Row_cnt)
                    Class_id = DB_Family_View_Single.ViewSV("Class_id", Row_cnt)
                    Position1 = DB_Family_View_Single.ViewSV("position1", Row_cnt)
                    Dept_Position = DB_Family_View_Single.ViewSV("Dept_Position", Row_cnt)
                    Person_Id = 0
                    Medical_Note = DB_Family_View_Single.ViewSV("medical", Row_cnt)
                    Custody_Field = DB_Family_View_Single.ViewSV("Custody_alert", Row_cnt)
                    Protection_Field = DB_Family_View_Single.ViewSV("Protection_Order", Row_cnt)
                    Violence_Field = DB_Family_View_Single.ViewSV("Family_Violence", Row_cnt)


                    Student_Id_Field = 2
                    ' Applies the same keep rule as the online loop, with a skip written as GoTo
                    ' 210, which jumps straight to Next.
                    If Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Students_No_Notes = -1 Or Students_With_notes = -1 Then

                        If Not ((Current_Filter_Medical = -1 And Medical_Note = 1) Or (Current_Filter_Custody = -1 And Custody_Field = 1) Or (Current_Filter_Protection = -1 And Protection_Field = 1) Or (Current_Filter_Violence = -1 And Violence_Field = 1)) Then
                            GoTo 210
                        End If


                    End If

200:

                    gflag = 0
                    kflag = 0
                    ' Same lookup and flag logic as the online loop; Surname here comes straight
                    ' from the record.
                    sign_in = DataRow_Retrieve_Data.LRow2("Student_id=" & Str(Student_Id) & " AND Class_ID=" & Str(Class_id))

                    If sign_in.length > 0 Then
                        New_mode = 0

                        Date_in = DB_Common.Vrow(sign_in(0)("Sign_Date"))
                        In_Time = DB_Common.Vrow(sign_in(0)("Sign_In"))
                        out_Time = DB_Common.Vrow(sign_in(0)("Sign_Out"))


                        If In_Time.Year > 2000 Then
                            gflag = -1
                        End If

                        If out_Time.Year > 2000 Then
                            kflag = -1
                        End If


                    Else
                        In_Time = Null_Date
                        out_Time = Null_Date

                        New_mode = -1

                    End If

                    If New_mode = 0 Then
                        Selected_Students_Data.Rows.Add(Position1, Last_name, Student_Name, Student_Id, Person_Id, Student_Id_Field, gflag, kflag, Class_Name, Dept_Position, Date_in)
                    Else
                        Selected_Students_Data.Rows.Add(Position1, Last_name, Student_Name, Student_Id, Person_Id, Student_Id_Field, gflag, kflag, Class_Name, Dept_Position, Null_Date)
                    End If

210:
                Next

            End If

            Application.DoEvents()
            ' With pass26 at -1 all rows share one date, so Date_in leads the sort only in the
            ' other mode. pass28 at -1 adds the department and position ordering ahead of the
            ' names.
            If Startup_Shutdown.pass26 = -1 Then
                If Startup_Shutdown.pass28 = -1 Then
                    Selected_Students_Data.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
                Else
                    Selected_Students_Data.DefaultView.Sort = "Surname ASC,Name ASC"

                End If
            Else
                If Startup_Shutdown.pass28 = -1 Then
                    Selected_Students_Data.DefaultView.Sort = "Date_in ASC, Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
                Else
                    Selected_Students_Data.DefaultView.Sort = "Date_in ASC, Surname ASC,Name ASC"

                End If
            End If
            ' Walks the sorted view, so Master_Table rows come out in the chosen order.
            For Each row As DataRowView In Selected_Students_Data.DefaultView


                ' Without a class filter the class name prefixes each label, as in "Class \
                ' Surname Name".
                If Len(Startup_Shutdown.Sign_Class_Filter) = 0 Then
                    Query_Code_value = row("Class_Name") & " \ " & row("Surname") & " " & row("Name")
                Else
                    Query_Code_value = row("Surname") & " " & row("Name")
                End If

                ' A short date and time prefix is added only when pass26 is 0 and a real sign date
                ' exists.
                If Startup_Shutdown.pass26 = 0 Then
                    Date_in = row("Date_IN")
                    If Date_in.Year > 2000 Then
                        Query_Code_value = Common_Dates.Date_Short_Time(row("Date_IN")) & " \ " & Query_Code_value
                    End If

                End If


                ' The flags are Int32, and True converts to -1 in this comparison. For example,
                ' Time_In = -1 with Time_Out = 0 gives Activity 2, while both at 0 gives 4.
                If row("Time_Out") = True And row("Time_In") = True Then
                    New_mode = 1
                ElseIf row("Time_In") = True Then
                    New_mode = 2
                ElseIf row("Time_Out") = True Then
                    New_mode = 3
                Else
                    New_mode = 4
                End If

70:

                ' Activity is 1 for both in and out, 2 for in only, 3 for out only, and 4 for
                ' neither.
                Startup_Shutdown.Master_Table.Rows.Add(row("Surname"), row("Name"), Query_Code_value, row("Student_id"), New_mode)


            Next

        Catch ex As Exception

            ' On any error the failure is reported with an empty query string, and Master_Table
            ' keeps whatever rows were added before the error.
            Query_Code = ""
            Error_Control.err("Pre Flight Load Students", ex, Query_Code, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
