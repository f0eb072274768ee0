' Fills the owning A_Sign_In form's Students grid with the students for one sign-in/out date while
' this form shows a progress bar, then closes itself. Load records the date id from pass2 and a
' short deadline, and Shown runs Load_Students, warns if no rows came out, waits for the deadline
' and closes. Load_Students reads two record sets, online then offline, into a local table and
' attaches each student's sign times and pickups from LRow2. It drops rows by the pass5 filter,
' sorts by the pass10 order and copies the sorted rows into the grid, with photos when pass3 asks
' for them. Every grid access casts Owner to A_Sign_In, so the form must be shown with such an
' owner.
Imports System.IO

Public Class Sign_In_Out_Load_Now
    Dim Sign_loading_Date_Filter As String
    Dim Load_Option As Integer
    ''' <summary>
    ''' Deadline in timer() units, set on Load to 0.2 beyond the load time; Shown keeps the form
    ''' open until timer() passes it.
    ''' </summary>
    Dim tm_delay As Single
    ''' <summary>
    ''' Date id taken from pass2 on Load and handed to both record loaders.
    ''' </summary>
    Dim Sign_in_Out_Date_id As Integer
    ''' <summary>
    ''' Scratch values overwritten for each matched row in Load_Students; they carry nothing between
    ''' rows.
    ''' </summary>
    Dim In_Time As Date
    Dim out_Time As Date
    Private Sub Sign_Load_Now_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' after ShowDialog returns: Mono's ShowDialog fails on a form disposed while it closes
    End Sub
    Private Sub Sign_Load_Now_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' pass2 is read here, before Shown starts loading, so the caller must set it before
        ' showing the form.
        Sign_in_Out_Date_id = pass2
        tm_delay = timer() + 0.2
    End Sub
    Public Sub New()
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Load_Now_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Lets the form paint before Load_Students blocks the UI thread.
        Application.DoEvents()
        Load_Students()
        Fix_Enableds()
        ' Example: Load at 100.0 gives tm_delay 100.2, and the loop spins while 99.2 <= timer() <=
        ' 100.2. If loading already took longer, it exits at once. A drop of more than a second
        ' below the deadline also ends it.
        While tm_delay >= timer() And timer() >= tm_delay - 1
            Application.DoEvents()
        End While
        ' Closing raises FormClosing, which queues the Dispose.
        Close()
    End Sub
    Sub Load_Students()
        Try

            Dim Pickup_In As String = ""
            Dim Pickup_Out As String = ""
            Dim l10 As String = ""
            Dim surname As String = ""
            Dim Name As String
            Dim Class_g As String
            Dim Position As Integer
            Dim Student_ID As Integer
            Dim Person_ID As Integer
            Dim Class_ID As Integer
            Dim Medical As Integer
            Dim Custody_Alert As Integer
            Dim Protection_Order As Integer
            Dim Family_Violence As Integer
            Dim xx As Object
            Dim Sign_In As String
            Dim Sign_Out As String
            Dim Dept_Position As Integer
            Dim Code_Run As Integer
            Dim X2 As Integer
            Dim Photo_ID As String
            Dim Exit_Me2 As Integer

            ' Clearing first lets X2, counted up from -1 below, match each newly added row's
            ' index.
            CType(Owner, A_Sign_In).Students.Rows.Clear()

            CType(Owner, A_Sign_In).Students.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            CType(Owner, A_Sign_In).Students.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' Staging table whose column order fixes the DRV(n) indexes used later, e.g. DRV(4) is
            ' Student_Id, DRV(6) Mode, DRV(16) Medical; inserting or reordering columns shifts
            ' every one of them.
            Dim Students_Table As New DataTable

            Students_Table.Columns.Add("Position1", GetType(Integer))
            Students_Table.Columns.Add("Surname", GetType(String))
            Students_Table.Columns.Add("Name", GetType(String))
            Students_Table.Columns.Add("Class_Name", GetType(String))
            Students_Table.Columns.Add("Student_Id", GetType(Integer))
            Students_Table.Columns.Add("Person_Id", GetType(Integer))
            Students_Table.Columns.Add("Mode", GetType(Integer))
            Students_Table.Columns.Add("Class_id", GetType(Integer))
            Students_Table.Columns.Add("Custody", GetType(Integer))
            Students_Table.Columns.Add("Protection", GetType(Integer))
            Students_Table.Columns.Add("Violence", GetType(Integer))
            Students_Table.Columns.Add("Time_In", GetType(String))
            Students_Table.Columns.Add("Time_Out", GetType(String))
            Students_Table.Columns.Add("Pickup_In", GetType(String))
            Students_Table.Columns.Add("Pickup_Out", GetType(String))
            Students_Table.Columns.Add("Dept_Position", GetType(Integer))
            Students_Table.Columns.Add("Medical", GetType(Integer))

            If Sign_Class_Filter_Type = 0 Then
                ' Filter type 0 lists a single class, so its name goes in the header and each row
                ' shows only the student's name.
                CType(Owner, A_Sign_In).Students.Columns(0).HeaderText = "Name (Class = " & Sign_Class_Name & ")"
            Else
                If pass10 = -1 Then
                    CType(Owner, A_Sign_In).Students.Columns(0).HeaderText = "Class \ Name"
                Else
                    CType(Owner, A_Sign_In).Students.Columns(0).HeaderText = "Name \ Class"
                End If
            End If
            CType(Owner, A_Sign_In).Students.Columns(0).Width = 550
            ' pass3 switches the photo column; pass4 picks one of three sizes, and any other value
            ' leaves the widths as they were.
            If pass3 = 0 Then
                CType(Owner, A_Sign_In).Students.Columns(4).Visible = False
            Else
                CType(Owner, A_Sign_In).Students.Columns(4).Visible = True

                Select Case pass4
                    Case 1
                        CType(Owner, A_Sign_In).Students.Columns(4).Width = 68
                        CType(Owner, A_Sign_In).Preview_image.Height = 50
                        CType(Owner, A_Sign_In).Preview_image.Width = 67
                    Case 2
                        CType(Owner, A_Sign_In).Students.Columns(4).Width = 100
                        CType(Owner, A_Sign_In).Preview_image.Height = 75
                        CType(Owner, A_Sign_In).Preview_image.Width = 100
                    Case 3
                        CType(Owner, A_Sign_In).Students.Columns(4).Width = 134
                        CType(Owner, A_Sign_In).Preview_image.Height = 100
                        CType(Owner, A_Sign_In).Preview_image.Width = 133
                End Select

                ' The photo width comes out of the name column, e.g. pass4 = 2 leaves 550 - 100 =
                ' 450.
                CType(Owner, A_Sign_In).Students.Columns(0).Width -= CType(Owner, A_Sign_In).Students.Columns(4).Width
            End If

            ' Both loaders fill the shared MaxRowSV/ViewSV set; this pass must finish reading it
            ' before the offline loader replaces it below.
            Load_Students_Sign_IN_Out_Online_Records(Sign_in_Out_Date_id)
            ' MaxRowSV is the last row index, -1 when empty; then the loop runs zero times and
            ' Maximum stays 0.
            If MaxRowSV > -1 Then
                ProgressBar.Maximum = MaxRowSV
            Else
                ProgressBar.Maximum = 0
            End If

            For i = 0 To MaxRowSV
                ProgressBar.Value = i

                ' Unlike the offline pass, the surname here comes from Find_Run_Code_Surname, not
                ' from ViewSV.
                Find_Run_Code_Surname(surname, i, 0)

                Name = ViewSV("Name", i)
                Class_g = ViewSV("Class_G", i)
                Class_ID = ViewSV("Class_id", i)
                Position = ViewSV("Position1", i)
                Dept_Position = ViewSV("Dept_Position", i)
                Student_ID = ViewSV("Student_id", i)
                Person_ID = ViewSV("person_id", i)
                Medical = ViewSV("Medical", i)
                Custody_Alert = ViewSV("Custody_alert", i)
                Protection_Order = ViewSV("Protection_Order", i)
                Family_Violence = ViewSV("Family_Violence", i)
                ' Code_Run 1 marks online rows; it is stored as Mode and later picks the photo
                ' file name.
                Code_Run = 1
                Pickup_In = ""
                Pickup_Out = ""
                ' Str$ puts a leading space before non-negative numbers, giving e.g. "Student_id=
                ' 42 AND Class_ID= 7"; only the first match, xx(0), is used.
                xx = LRow2("Student_id=" & Str$(Student_ID) & " AND Class_ID=" & Str$(Class_ID))
                If xx.length > 0 Then
                    Pickup_In = Vrow(xx(0)("Pickup_in"))
                    Pickup_Out = Vrow(xx(0)("Pickup_Out"))
                    If Pickup_In = vbNullString Then Pickup_In = ""
                    If Pickup_Out = vbNullString Then Pickup_Out = ""
                    In_Time = Vrow(xx(0)("Sign_In"))
                    out_Time = Vrow(xx(0)("Sign_Out"))
                    ' A year of 2000 or earlier, such as the Date default of year 1, counts as not
                    ' signed and shows blank.
                    If In_Time.Year > 2000 Then
                        Sign_In = In_Time.ToString("h:mm tt")
                    Else
                        Sign_In = ""
                    End If

                    If out_Time.Year > 2000 Then
                        Sign_Out = out_Time.ToString("h:mm tt")
                    Else
                        Sign_Out = ""
                    End If
                Else
                    Sign_In = ""
                    Sign_Out = ""
                End If

                ' pass5 = 2 keeps only students not yet signed in, and pass5 = 3 keeps only those
                ' not yet signed out; any other value keeps everyone.
                If pass5 <> 2 OrElse Len(Sign_In) <= 0 Then
                    If pass5 <> 3 OrElse Len(Sign_Out) <= 0 Then
                        Students_Table.Rows.Add(Position, surname, Name, Class_g, Student_ID, Person_ID, Code_Run, Class_ID, Custody_Alert, Protection_Order, Family_Violence, Sign_In, Sign_Out, Pickup_In, Pickup_Out, Dept_Position, Medical)

                    End If
                End If
100:
            Next
            Load_Students_Sign_IN_Out_Offline_Records(Sign_in_Out_Date_id)
            If MaxRowSV > -1 Then
                ProgressBar.Maximum = MaxRowSV
            Else
                ProgressBar.Maximum = 0
            End If
            For i = 0 To MaxRowSV
                ProgressBar.Value = i

                surname = ViewSV("Surname", i)
                ' Offline rows get " (v)" after the given name and Person_ID 0, since they have no
                ' person record to name a photo by.
                Name = ViewSV("Given", i) & " (v)"
                Student_ID = ViewSV("Student_id", i)
                Class_g = ViewSV("Class_G", i)
                Class_ID = ViewSV("Class_id", i)
                Position = ViewSV("position1", i)
                Dept_Position = ViewSV("Dept_Position", i)
                Person_ID = 0
                Medical = ViewSV("Medical", i)
                Custody_Alert = ViewSV("Custody_alert", i)
                Protection_Order = ViewSV("Protection_Order", i)
                Family_Violence = ViewSV("Family_Violence", i)
                ' Code_Run 2 makes the photo lookup use the "SnS_" Student_Id file name.
                Code_Run = 2
                Pickup_In = ""
                Pickup_Out = ""
                xx = LRow2("Student_id=" & Str$(Student_ID) & " AND Class_ID=" & Str$(Class_ID))
                If xx.length > 0 Then
                    Pickup_In = Vrow(xx(0)("Pickup_in"))
                    Pickup_Out = Vrow(xx(0)("Pickup_Out"))
                    If Pickup_In = vbNullString Then Pickup_In = ""
                    If Pickup_Out = vbNullString Then Pickup_Out = ""
                    In_Time = Vrow(xx(0)("Sign_In"))
                    out_Time = Vrow(xx(0)("Sign_Out"))
                    If In_Time.Year > 2000 Then
                        Sign_In = In_Time.ToString("h:mm tt")
                    Else
                        Sign_In = ""
                    End If
                    If out_Time.Year > 2000 Then
                        Sign_Out = out_Time.ToString("h:mm tt")
                    Else
                        Sign_Out = ""
                    End If
                Else
                    Sign_In = ""
                    Sign_Out = ""
                End If

                If pass5 <> 2 OrElse Len(Sign_In) <= 0 Then
                    If pass5 <> 3 OrElse Len(Sign_Out) <= 0 Then
                        Students_Table.Rows.Add(Position, surname, Name, Class_g, Student_ID, Person_ID, Code_Run, Class_ID, Custody_Alert, Protection_Order, Family_Violence, Sign_In, Sign_Out, Pickup_In, Pickup_Out, Dept_Position, Medical)

                    End If
                End If
150:
            Next
            ' Forces a full bar even when both sets were empty.
            ProgressBar.Value = ProgressBar.Maximum
            'Students_Table
            If pass10 = -1 Then
                ' pass10 = -1 orders by department and class position before names; otherwise
                ' names come first. The header chosen earlier follows the same choice.
                Students_Table.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
            Else
                Students_Table.DefaultView.Sort = "Surname ASC,Name ASC,Dept_Position ASC,Position1 ASC"
            End If
            X2 = -1
            For Each DRV As DataRowView In Students_Table.DefaultView

                ' Filter type 1 shows the class beside the name, in the same order as the sort.
                If Sign_Class_Filter_Type = 1 Then
                    If pass10 = -1 Then
                        Class_g = DRV(3) & " \ " & DRV(1) & " " & DRV(2)
                    Else
                        Class_g = DRV(1) & " " & DRV(2) & " \ " & DRV(3)
                    End If
                Else
                    Class_g = DRV(1) & " " & DRV(2)
                End If
                ' Alert arguments are Medical, Custody, Protection and Violence, taken from
                ' staging columns 16, 8, 9 and 10.
                l10 = Find_Sign_In_Out_Alters(DRV(16), DRV(8), DRV(9), DRV(10))
                If pass3 = True Then
                    If Val(DRV(6)) = 1 Then
                        ' Online rows use Person_Id.jpg and offline rows use SnS_Student_Id.jpg,
                        ' both under Portrait_Path.
                        Photo_ID = Portrait_Path & DRV(5) & ".jpg"
                    Else
                        Photo_ID = Portrait_Path & "SnS_" & DRV(4) & ".jpg"
                    End If

                    If File.Exists(Photo_ID) = True Then
                        ' The single Preview_image control serves as the loader for every row, and
                        ' its current Image is what the grid cell receives below.
                        Load_Asset_Image(CType(Owner, A_Sign_In).Preview_image, Photo_ID)
                        Exit_Me2 = 0
                    Else
                        CType(Owner, A_Sign_In).Preview_image.Image = My.Resources.Assets_Blank_Image
                        Exit_Me2 = -1
                    End If
                    ' Grid column order: display text, alerts, times in and out, photo,
                    ' Student_Id, Person_Id, Mode, the three alerts, surname, name, 0, Class_id,
                    ' class name, pickups in and out, Medical.
                    CType(Owner, A_Sign_In).Students.Rows.Add(Class_g, l10, DRV(11), DRV(12), CType(Owner, A_Sign_In).Preview_image.Image, DRV(4), DRV(5), DRV(6), DRV(8), DRV(9), DRV(10), DRV(1), DRV(2), 0, DRV(7), DRV(3), DRV(13), DRV(14), DRV(16))
                    X2 = X2 + 1
                    If Exit_Me2 = 0 Then
                        ' Rows grow to the photo height only when a real photo loaded; blank-image
                        ' rows keep their auto size.
                        CType(Owner, A_Sign_In).Students.Rows(X2).Height = CType(Owner, A_Sign_In).Preview_image.Height
                    End If
                Else
                    ' Without photos the image cell gets Nothing and the row keeps its default
                    ' height.
                    CType(Owner, A_Sign_In).Students.Rows.Add(Class_g, l10, DRV(11), DRV(12), Nothing, DRV(4), DRV(5), DRV(6), DRV(8), DRV(9), DRV(10), DRV(1), DRV(2), 0, DRV(7), DRV(3), DRV(13), DRV(14), DRV(16))
                End If
            Next

        Catch ex As Exception
            Dim ss As String = ""
            ' Any failure is passed to Err, and rows already added to the grid stay there.
            Err("Load in for Sign In/Out", ex, ss, 0)
        End Try
    End Sub
    Sub Fix_Enableds()
        ' Called after loading, so an empty grid, whether empty from the start or emptied by the
        ' pass5 filter, gets a notice before the form closes.
        If CType(Owner, A_Sign_In).Students.Rows.Count = 0 Then
            MsgBox("No Students Found", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub

End Class
