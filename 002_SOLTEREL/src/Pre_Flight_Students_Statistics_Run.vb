''' <summary>
''' Shows itself briefly while it gathers students into the shared Master_Table, then closes. Load
''' copies the filter flags and the load option from the shared pass values into fields. Shown lets
''' the form paint, runs Load_Students, then waits out the rest of a display of roughly 0.2 seconds
''' before closing. Load_Students reads online rows and then offline rows through ViewSV, keeps in a
''' local table those that pass the alert filters, sorts that table, and rebuilds Master_Table from
''' the sorted view.
''' </summary>
Public Class Pre_Flight_Students_Statistics_Run
    'Sign Load Now
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim Current_Filter_Portrait As Integer
    Dim Current_Filter_Medical As Integer
    Dim Current_Filter_Missing_Mobile As Integer
    Dim Current_Filter_Missing_Email As Integer
    Dim current_Filter_Missing_pickups As Integer
    Dim Sign_loading_Date_Filter As String
    Dim Load_Option As Integer
    Dim tm_delay As Single
    Dim Sign_in_Out_Date_id As Integer
    Dim Date_in As Date
    Dim Null_Date As Date

    Private Sub Sign_Load_Now_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Private Sub Sign_Load_Now_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filter flags use -1 for on. They are copied once here, so changes to the pass values
        ' after Load do not affect this run.
        Current_Filter_Custody = pass5
        Current_Filter_Protection = pass6
        Current_Filter_Violence = pass7
        Current_Filter_Medical = pass36
        Current_Filter_Portrait = pass8
        Current_Filter_Missing_Mobile = pass16
        Current_Filter_Missing_Email = pass17
        current_Filter_Missing_pickups = pass22
        Sign_loading_Date_Filter = ""

        ' Load_Option is handed to both record loaders.
        Load_Option = pass9

        ' Sets the earliest close time about 0.2 seconds ahead, so the form stays up at least that
        ' long even when loading is instant.
        tm_delay = timer() + 0.2

    End Sub
    Private Sub Sign_Load_Now_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Processes pending messages so the form is painted before the synchronous load takes over
        ' the UI thread.
        Application.DoEvents()

        Call Load_Students()

        ' Waits for the deadline. The second test ends the wait if timer() has dropped more than a
        ' second below the deadline, so a counter that restarts, as at midnight, cannot hold the
        ' loop open.
        Do Until tm_delay < timer() Or timer() < tm_delay - 1
            Application.DoEvents()
        Loop
        Me.Close()
    End Sub
    Sub Load_Students()
        Dim Surname As String
        Dim person_id As Integer
        Dim student_id As Integer
        Dim Name As String
        Dim Surname_id As Integer
        Dim class_g As String
        Dim class_id As Integer
        Dim Position1 As Integer
        Dim Dept_Position As Integer
        Dim medical As Integer
        Dim Custody_alert As Integer
        Dim Protection_Order As Integer
        Dim Family_Violence As Integer
        Dim mode_ As Integer
        Dim Portrait As Integer
        Dim Missing_Portrait As Integer
        Dim Missing_Email As Integer
        Dim Missing_Pickup As Integer
        Dim Missing_Email_Date As Date
        Dim Missing_Portrait_Date As Date
        Dim Missing_Email_Days As Integer
        Dim Missing_Portrait_Days As Integer
        Dim Dept_Code As String
        Dim message As String
        Dim Current_Filter_No_Pref_Officer As Integer
        Dim Current_Filter_No_Pref_Depart As Integer
        Dim v As Integer
        Dim Inform_Class As Integer
        Dim mode_description As String
        Dim Child_in_mind As String
        Dim c As Integer
        Try
            Surname = ""
            ' Master_Table is shared state. It is emptied, reset and given the six output columns
            ' before any row is added, so it holds only this run's schema and rows.
            Master_Table.Columns.Clear()
            Master_Table.Reset()
            Master_Table.Columns.Add("Surname", GetType(String))
            Master_Table.Columns.Add("Name", GetType(String))
            Master_Table.Columns.Add("Output_Name", GetType(String))
            Master_Table.Columns.Add("Student_Id", GetType(String))
            Master_Table.Columns.Add("Class_Id", GetType(Integer))
            Master_Table.Columns.Add("Mode", GetType(Integer))


            ' Local staging table that holds every kept row together with the sort keys Position1
            ' and Dept_Position, which Master_Table does not carry.
            Dim asTable As New System.Data.DataTable
            asTable.Columns.Add("Position1", GetType(Integer))
            asTable.Columns.Add("Surname", GetType(String))
            asTable.Columns.Add("Name", GetType(String))
            asTable.Columns.Add("Student_Id", GetType(Integer))
            asTable.Columns.Add("Person_Id", GetType(Integer))
            asTable.Columns.Add("Mode", GetType(Integer))
            asTable.Columns.Add("Class_Name", GetType(String))
            asTable.Columns.Add("Dept_Position", GetType(Integer))
            asTable.Columns.Add("Class_Id", GetType(Integer))


            ' Online pass. A return of -1 from the loader gates the loop, which reads ViewSV rows
            ' from index 0 to MaxRowSV inclusive.
            If Load_Students_Online_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then
                If Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Then
                    OpenSV3("Tbl_Personal_Details")
                End If
                For c = 0 To MaxRowSV
                    Application.DoEvents()
                    person_id = ViewSV("person_id", c)
                    student_id = ViewSV("Student_id", c)

                    ' In the online pass no ViewSV column sets Surname; it is obtained only
                    ' through this call for row c.
                    Find_Run_Code_Surname(Surname, c, 0)

                    Surname_id = ViewSV("Surname_id", c)
                    Name = ViewSV("Name", c)
                    class_g = ViewSV("Class_G", c)
                    class_id = ViewSV("Class_id", c)
                    Position1 = ViewSV("Position1", c)
                    Dept_Position = ViewSV("Dept_Position", c)

                    medical = ViewSV("Medical", c)
                    Custody_alert = ViewSV("Custody_alert", c)

                    Protection_Order = ViewSV("Protection_Order", c)
                    Family_Violence = ViewSV("Family_Violence", c)
                    ' Mode 1 marks online rows, and offline rows use 2.
                    mode_ = 1

                    ' If no filter flag is -1, every row is kept. Otherwise a row is kept only
                    ' when an active medical, custody, protection or violence flag meets a value
                    ' of 1 on the row. For example, with only Current_Filter_Medical = -1, a row
                    ' with Medical = 1 is kept, but a row whose only alert is Custody_alert = 1 is
                    ' not. The portrait, mobile, email and pickup flags only switch off the
                    ' keep-all case.
                    If Not (Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Current_Filter_No_Pref_Officer = -1 Or Current_Filter_No_Pref_Depart = -1) Or (Current_Filter_Medical = -1 And medical = 1) Or (Current_Filter_Custody = -1 And Custody_alert = 1) Or (Current_Filter_Protection = -1 And Protection_Order = 1) Or (Current_Filter_Violence = -1 And Family_Violence = 1) Then
100:
                        If Load_Option = 1 Then
                            mode_description = " Online"
                        Else
                            mode_description = ""
                        End If

                        If Inform_Class = 0 Then
                            asTable.Rows.Add(Position1, Surname, Name, student_id, person_id, mode_, class_g, Dept_Position, class_id)
                        Else
                            asTable.Rows.Add(Position1, Surname, Name, student_id, person_id, mode_, class_g, Dept_Position, class_id)
                        End If
                    End If
110:
                Next
            End If

            ' Offline pass, gated and looped the same way as the online pass.
            If Load_Students_Offline_Records(Sign_loading_Date_Filter, Load_Option) = -1 Then
                For c = 0 To MaxRowSV
                    Application.DoEvents()
                    student_id = ViewSV("Student_id", c)
                    Surname = ViewSV("Surname", c)
                    ' Offline names get a " (v)" suffix and person_id is set to 0 below, so
                    ' offline rows differ from online ones by name as well as by Mode 2.
                    Name = ViewSV("Given", c) & " (v)"

                    class_g = ViewSV("Class_G", c)
                    class_id = ViewSV("Class_id", c)
                    Position1 = ViewSV("position1", c)
                    Dept_Position = ViewSV("Dept_Position", c)

                    person_id = 0

                    medical = ViewSV("Medical", c)
                    Custody_alert = ViewSV("Custody_alert", c)
                    Protection_Order = ViewSV("Protection_Order", c)
                    Family_Violence = ViewSV("Family_Violence", c)
                    mode_ = 2

                    ' Same keep rule as the online pass.
                    If Not (Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Current_Filter_Missing_Mobile = -1 Or Current_Filter_Missing_Email = -1 Or current_Filter_Missing_pickups = -1 Or Current_Filter_No_Pref_Officer = -1 Or Current_Filter_No_Pref_Depart = -1) Or (Current_Filter_Medical = -1 And medical = 1) Or (Current_Filter_Custody = -1 And Custody_alert = 1) Or (Current_Filter_Protection = -1 And Protection_Order = 1) Or (Current_Filter_Violence = -1 And Family_Violence = 1) Then
200:
                    mode_description = ""
                    If Inform_Class = 0 Then
                        asTable.Rows.Add(Position1, Surname, Name, student_id, person_id, mode_, class_g, Dept_Position, class_id)
                    Else
                        asTable.Rows.Add(Position1, Surname, Name, student_id, person_id, mode_, class_g, Dept_Position, class_id)
                    End If
                    End If
210:
                Next
            End If

            Application.DoEvents()
            'Sort and Show
            If pass24 = -1 Then
                ' When pass24 = -1, rows are grouped by department and position before names. Any
                ' other value sorts by surname and name first.
                asTable.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
            Else
                asTable.DefaultView.Sort = "Surname ASC,Name ASC,Dept_Position ASC,Position1 ASC"
            End If
            For Each ctrlr As System.Data.DataRowView In asTable.DefaultView
                ' Builds the display name as class, backslash, surname and name, giving for
                ' example "7B \ Surname Given (v)" for an offline row.
                Child_in_mind = ctrlr("Class_Name") & " \ " & ctrlr("Surname") & " " & ctrlr("Name")

                ' Rows are copied in sorted-view order. This copy is where the order is fixed,
                ' since Master_Table itself is not sorted.
                Master_Table.Rows.Add(ctrlr("Surname"), ctrlr("Name"), Child_in_mind, ctrlr("Student_id"), ctrlr("Class_id"), ctrlr("Mode"))
            Next
        Catch ex As Exception
            message = ""

            ' Any failure is reported through err with an empty message. Rows already copied into
            ' Master_Table stay there.
            err("Pre Flight Load Students", ex, message, 0)
        End Try
    End Sub

  
    Public Sub New()
        ' The first scaling call runs before the designer controls exist and the second runs after
        ' them, so the two must stay on either side of InitializeComponent.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
