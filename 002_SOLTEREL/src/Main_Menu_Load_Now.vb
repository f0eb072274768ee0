Imports System.IO

Public Class Main_Menu_Load_Now
    '--------------------------------------------------------------
    'FORM NAME:         MAIN_MENU_LOAD_NOW.FRM
    '--------------------------------------------------------------
    'FORM PURPOSE:      Loads Form
    '--------------------------------------------------------------
    'VARIABLES PASSED:  Current_Filter_Custody - The alert filter check for the state of the filter
    '
    '                   Current_Filter_Protection - The alert filter check for the state of the filter
    '
    '                   Current_Filter_Violence - The alert filter check for the state of the filter
    '
    '                   Current_Filter_Portrait - The alert filter check for the state of the filter
    '
    '                   Current_Filter_Medical - The alert filter check for the state of the filter
    '
    '                   Sign_loading_Date_Filter - The date string we use to define the filter search
    '--------------------------------------------------------------
    'FORM UNLOADS:      By Itself
    '--------------------------------------------------------------

    '--------------------------------
    ''Form Variable Declarations
    '--------------------------------
    ''Filter variables
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim Current_Filter_Portrait As Integer
    Dim Current_Filter_Medical As Integer
    ''LOad Options
    Dim Sign_loading_Date_Filter As String
    Dim Load_Option As Integer
    Dim tm_delay As Single

    Private Sub Sign_Load_Now_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' after ShowDialog returns: Mono's ShowDialog fails on a form disposed while it closes
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Load_Now_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''0----zz Carry over filters
        Current_Filter_Medical = Startup_Shutdown.pass12
        ' Filter states are copied once at load, and -1 turns a filter on. Later changes to the
        ' Startup_Shutdown values do not affect this run.
        Current_Filter_Custody = Startup_Shutdown.pass5
        Current_Filter_Protection = Startup_Shutdown.pass6
        Current_Filter_Violence = Startup_Shutdown.pass7
        Current_Filter_Portrait = Startup_Shutdown.pass8
        ''
        ''
        ''1----zz Filter date
        Sign_loading_Date_Filter = Startup_Shutdown.PassB
        ''
        ''2----zz Load option
        Load_Option = Startup_Shutdown.pass9
        '
        tm_delay = timer() + 0.2
    End Sub

    Private Sub Sign_Load_Now_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Lets the progress window paint before the load blocks the thread.
        Application.DoEvents()
        Load_Students()
        Fix_Enableds()
        '
        While tm_delay >= timer() And timer() >= tm_delay - 1
            ' Keeps the window open until tm_delay, which is at least 0.2 seconds after the Load
            ' event, even when the load finishes sooner.
            Application.DoEvents()
        End While
        '
        Me.Close()
    End Sub

    Public Sub Load_Students()
        ''
        ''On Load
        Dim Portrait_Row As Integer
        ''0----a Launch
        Try
            ' Load_Option 4 is the no-class view. It sets a fixed caption, zeroes the class and
            ' position fields, skips students matched by LRow6, and sorts by name only.
            If Load_Option <> 4 Then
                ''1----a Heading caption
                DirectCast(Me.Owner, Class_Room_Manager).Department_Label.Text = Startup_Shutdown.PassC
                ''
            Else
                DirectCast(Me.Owner, Class_Room_Manager).Department_Label.Text = "Students Not in a Class"
            End If
            ''2----a Alert label
            ''3----a Clear the list
            DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Clear()
            ''
            ''4----a Hide the preview image
            ''5----a Reset alert label
            DirectCast(Me.Owner, Class_Room_Manager).Alert_label.BackColor = DirectCast(Me.Owner, Class_Room_Manager).TabPage1.BackColor
            ' Clears any alert text and colour left over from the previous student list.
            DirectCast(Me.Owner, Class_Room_Manager).Alert_label.Text = ""
            ''
            ''6----a Set up listview and textboxes
            Dim Data_table = New DataTable
            ''7----a Student data table
            Data_table.Columns.Add("Position1", GetType(Integer))
            ' Rows are added by position and later read by index, so this column order is fixed: 0
            ' Position1, 1 Surname, 2 Name, 3 Class_Name, 4 Student_Id, 5 Person_Id, 6 Mode, 7
            ' Class_id, 8 Custody, 9 Protection, 10 Violence, 11 Notes, 12 Department_ID, 13
            ' Dept_Position, 14 Medical. Inserting a column shifts every row(n) read below.
            Data_table.Columns.Add("Surname", GetType(String))
            Data_table.Columns.Add("Name", GetType(String))
            Data_table.Columns.Add("Class_Name", GetType(String))
            Data_table.Columns.Add("Student_Id", GetType(Integer))
            Data_table.Columns.Add("Person_Id", GetType(Integer))
            Data_table.Columns.Add("Mode", GetType(Integer))
            Data_table.Columns.Add("Class_id", GetType(Integer))
            Data_table.Columns.Add("Custody", GetType(Integer))
            Data_table.Columns.Add("Protection", GetType(Integer))
            Data_table.Columns.Add("Violence", GetType(Integer))
            Data_table.Columns.Add("Notes", GetType(String))
            Data_table.Columns.Add("Department_ID", GetType(Integer))
            Data_table.Columns.Add("Dept_Position", GetType(Integer))
            Data_table.Columns.Add("Medical", GetType(Integer))
            ''8----a Set up data table
            ''9----a Sort check
            ''10---a Datagridview column 0 width adjust
            DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).Width = 563
            ''11---a Portrait check
            ''12---a Portrait column width adjust
            If Startup_Shutdown.pass3 = 0 Then
                ' With portraits off, the grid rows are added with no image, which matches the
                ' branch below where pass3 is not -1.
                DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Visible = False
            Else
                DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Visible = True
                Select Case Startup_Shutdown.pass4
                    Case 1
                        ''13---a Picture width
                        DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Width = 68
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Height = 50
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Width = 67
                        ''
                    Case 2
                        ''14---a Picture width
                        DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Width = 100
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Height = 75
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Width = 100
                        ''
                    Case 3
                        ''15---a Picture width
                        DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Width = 134
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Height = 100
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Width = 133
                        ''
                End Select
                ' The name column starts at 563 and gives up the portrait width. For example,
                ' pass4 = 2 gives 563 - 100 = 463. If pass4 is not 1 to 3, the portrait column
                ' keeps whatever width it already had.
                DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).Width =
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).Width -
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(1).Width
            End If
            ''
            ''16---a Run online student load process
            Dim Student_Load_Mode As Integer = New_Department_Module.Load_Students_Online_Records(Sign_loading_Date_Filter, Load_Option)
            ' Rows are read only when the load call returns -1. Any other value skips the online
            ' pass.
            If Student_Load_Mode = -1 Then
                ''17---a Load students - set progress bar
                ''18---a Load students - run progress bar
                ''
                ''19---a Load students - reset progress bar
                If MaxRowSV > -1 Then
                    ' The loop runs i from 0 to MaxRowSV, so setting Maximum to MaxRowSV keeps
                    ' Value in range. For example, 25 rows give MaxRowSV 24 and Value 0 to 24.
                    ' With no rows, MaxRowSV is -1, the loop does not run and Maximum is 0.
                    ProgressBar.Maximum = MaxRowSV
                Else
                    ProgressBar.Maximum = 0
                End If

                ' The For bound is read once at loop entry, so the OpenSV2 calls inside, which
                ' report through MaxRowSV2, do not change the iteration count.
                For i = 0 To MaxRowSV
                    ProgressBar.Value = i
                    Application.DoEvents()
                    Dim Student_ID As Integer = ViewSV("Student_id", i)
                    ''20---a Load current student exclusion check
                    If Load_Option = 4 Then
                        ' Under Load_Option 4, a student is skipped when LRow6 returns any match
                        ' for its Student_id.
                        If LRow6("Student_id=" & Str(Student_ID)).length > 0 Then
                            GoTo Next_Entry
                        End If
                    End If
                    ''
                    ''21---a Load students - assign student info
                    Dim SurnameSV As String = ViewSV("Surname", i)
                    Dim NameSV As String = ViewSV("Name", i)
                    ''a Declare variables
                    Dim CLass_name As String
                    Dim CLass_id As Integer
                    Dim Position1 As Integer
                    Dim Dept_Position As Integer
                    Dim Department_id As Integer
                    ' Class fields are read only when a class applies. Under option 4 they are
                    ' zero or empty, which makes the position sort keys equal.
                    If Load_Option <> 4 Then
                        ''
                        ''b Load students - Class filter
                        CLass_name = ViewSV("Class_G", i)
                        CLass_id = ViewSV("Class_id", i)
                        Position1 = ViewSV("Position1", i)
                        Dept_Position = ViewSV("Dept_Position", i)
                        Department_id = ViewSV("Department_id", i)
                    Else
                        CLass_name = ""
                        CLass_id = 0
                        Position1 = 0
                        Dept_Position = 0
                        Department_id = 0
                        ''
                    End If
                    Dim person_ID As Integer = ViewSV("person_id", i)
                    Dim Medical_Rec As Integer = ViewSV("Medical", i)
                    Dim Custody_Rec As Integer = ViewSV("Custody_alert", i)
                    Dim Protection_Order As Integer = ViewSV("Protection_Order", i)
                    Dim Family_Violence As Integer = ViewSV("Family_Violence", i)
                    Dim Notes_Rec As String = ViewSV("Notes", i)
                    Dim Student_Type As Integer = 1
                    ''c Load students - Teacher Select Check 
                    ''22---a Load students - Pickup person check
                    If Load_Option = 3 Then
                        ''
                        OpenSV2("SELECT * FROM [tbl_sign_link_pickup1] Where [student_id]=" & CStr(Student_ID) & ";")
                        ' Under Load_Option 3 a student is skipped if it has any row in pickup1.
                        ' If it has none there, it is skipped when it has a row in pickup2. Only
                        ' students linked in neither table are kept.
                        If MaxRowSV2 = -1 Then
                            OpenSV2("SELECT * FROM [tbl_sign_link_pickup2] Where [student_id]=" & CStr(Student_ID) & ";")
                            If MaxRowSV2 > -1 Then
                                GoTo Next_Entry
                            End If
                        Else
                            GoTo Next_Entry
                        End If
                    End If
                    ''d Load students - filter portrait, Custody_alert, Protection_Order, Family_Violence
                    If Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or
                       Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Then
                        ''
                        ''23---a Load students - medical Record check
                        If Current_Filter_Medical = -1 Then
                            If Medical_Rec = 1 Then
                                GoTo Add_Entry
                            End If
                        End If
                        ''a Load students - Custody Record check
                        If Current_Filter_Custody = -1 Then
                            If Custody_Rec = 1 Then
                                GoTo Add_Entry
                            End If
                        End If
                        ''b Load students - Protection Order Record check
                        If Current_Filter_Protection = -1 Then
                            If Protection_Order = 1 Then
                                GoTo Add_Entry
                            End If
                        End If
                        ''c Load students - Family Violence Record check
                        If Current_Filter_Violence = -1 Then
                            If Family_Violence = 1 Then
                                GoTo Add_Entry
                            End If
                        End If
                        ' The portrait filter works the other way round from the alert checks: a
                        ' student is added only when no portrait file exists. Online records look
                        ' up the file by person_ID, so this name must match the one built when
                        ' rows are shown.
                        If Current_Filter_Portrait = -1 Then
                            ''24---a Load students - portrait exist check
                            Dim student_person As Integer = ViewSV("Student_id", Portrait_Row)
                            If File.Exists(Startup_Shutdown.Portrait_Path & CStr(person_ID) & ".jpg") Then
                                ''portrait found so bypass
                                GoTo Next_Entry
                            Else
                                ''no portrait found so add
                                GoTo Add_Entry
                            End If
                        End If
                        GoTo Next_Entry
                    End If
Add_Entry:
                    ''25---a Load students - count number of students valid entrys  
100:
                    ''
                    ''26---a Load students - Add listview item 
                    ''
                    Data_table.Rows.Add(Position1, SurnameSV, NameSV, CLass_name, Student_ID, person_ID, Student_Type, CLass_id, Custody_Rec, Protection_Order, Family_Violence, Notes_Rec, Department_ID, Dept_Position, Medical_Rec)
Next_Entry:
110:
                Next
            End If
            ''
            ''-------------------------------------------------------------------------
            ''26---a Run offline student load process
            Student_Load_Mode = New_Department_Module.Load_Students_Offline_Records(Sign_loading_Date_Filter, Load_Option)
            ' The offline pass reuses MaxRowSV and ViewSV, so the progress bar maximum is set
            ' again here. Rows from both passes go into the same Data_table and are sorted
            ' together.
            If Student_Load_Mode = -1 Then
                ''26---a Load students - set progress bar
                ''27---a Load students - run progress bar
                ''
                ''28---a Load students - reset progress bar
                If MaxRowSV > -1 Then
                    ProgressBar.Maximum = MaxRowSV
                Else
                    ProgressBar.Maximum = 0
                End If

                For i = 0 To MaxRowSV
                    ProgressBar.Value = i
                    Application.DoEvents()
                    Dim Student_ID As Integer = ViewSV("Student_id", i)
                    ''29---a Load current student exclusion check
                    If Load_Option = 4 Then
                        If LRow6("Student_id=" & Str(Student_ID)).length > 0 Then
                            GoTo Next_Entry1
                        End If
                    End If
                    ''
                    ''30---a Load students - assign student info
                    Dim SurnameSV As String = ViewSV("Surname", i)
                    ' The " (v)" suffix is part of the Name value, so it also takes part in the
                    ' Surname,Name sort and appears in the grid's name column.
                    Dim NameSV As String = ViewSV("Given", i) & " (v)"
                    ''a Declare variables
                    Dim CLass_name As String
                    Dim CLass_id As Integer
                    Dim Position1 As Integer
                    Dim Dept_Position As Integer
                    Dim Department_id As Integer
                    If Load_Option <> 4 Then
                        ''
                        ''b Load students - Class filter
                        CLass_name = ViewSV("Class_G", i)
                        CLass_id = ViewSV("Class_id", i)
                        Position1 = ViewSV("position1", i)
                        Dept_Position = ViewSV("Dept_Position", i)
                        Department_id = ViewSV("Department_id", i)
                    Else
                        CLass_name = ""
                        CLass_id = 0
                        Position1 = 0
                        Dept_Position = 0
                        Department_id = 0
                        ''
                    End If
                    ' Offline records carry no person id. Zero is stored, and their portraits are
                    ' found by Student_ID instead.
                    Dim person_ID As Integer = 0
                    Dim Medical_Rec As Integer = ViewSV("Medical", i)
                    Dim Custody_Rec As Integer = ViewSV("Custody_alert", i)
                    Dim Protection_Order As Integer = ViewSV("Protection_Order", i)
                    Dim Family_Violence As Integer = ViewSV("Family_Violence", i)
                    Dim Notes_Rec As String = ViewSV("Notes", i)
                    ' Mode 2 makes the portrait lookup below use the "SnS_" file name.
                    Dim Student_Type As Integer = 2
                    ''c Load students - Teacher Select Check 
                    ''31---a Load students - Pickup person check
                    If Load_Option = 3 Then
                        ''
                        OpenSV2("SELECT * FROM [tbl_sign_link_pickup3] Where [student_id]=" & CStr(Student_ID) & ";")
                        ' Same pickup rule as the online pass, but it checks the pickup3 and
                        ' pickup4 tables.
                        If MaxRowSV2 = -1 Then
                            OpenSV2("SELECT * FROM [tbl_sign_link_pickup4] Where [student_id]=" & CStr(Student_ID) & ";")
                            If MaxRowSV2 > -1 Then
                                GoTo Next_Entry1
                            End If
                        Else
                            GoTo Next_Entry1
                        End If
                    End If
                    ''d Load students - filter portrait, Custody_alert, Protection_Order, Family_Violence
                    If Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or
                       Current_Filter_Protection = -1 Or Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Then
                        ''
                        ''32---a Load students - medical Record check
                        If Current_Filter_Medical = -1 Then
                            If Medical_Rec = 1 Then
                                GoTo Add_Entry1
                            End If
                        End If
                        ''a Load students - Custody Record check
                        If Current_Filter_Custody = -1 Then
                            If Custody_Rec = 1 Then
                                GoTo Add_Entry1
                            End If
                        End If
                        ''b Load students - Protection Order Record check
                        If Current_Filter_Protection = -1 Then
                            If Protection_Order = 1 Then
                                GoTo Add_Entry1
                            End If
                        End If
                        ''c Load students - Family Violence Record check
                        If Current_Filter_Violence = -1 Then
                            If Family_Violence = 1 Then
                                GoTo Add_Entry1
                            End If
                        End If
                        If Current_Filter_Portrait = -1 Then
                            ''33---a Load students - portrait exist check
                            If File.Exists(Startup_Shutdown.Portrait_Path & "SnS_" & CStr(Student_ID) & ".jpg") Then
                                ''portrait found so bypass
                                GoTo Next_Entry1
                            Else
                                ''no portrait found so add
                                GoTo Add_Entry1
                            End If
                        End If
                        GoTo Next_Entry1
                    End If
Add_Entry1:
                    ''34---a Load students - count number of students valid entrys  
200:
                    ''
                    ''35---a Load students - Add listview item 
                    ''
                    Data_table.Rows.Add(Position1, SurnameSV, NameSV, CLass_name, Student_ID, person_ID, Student_Type, CLass_id, Custody_Rec, Protection_Order, Family_Violence, Notes_Rec, Department_ID, Dept_Position, Medical_Rec)
Next_Entry1:
210:
                Next
            End If
            ' Fills the bar even when neither pass ran, or when only the online pass ran.
            ProgressBar.Value = ProgressBar.Maximum
            Application.DoEvents()
            ''36--a Sorting check
            If Load_Option <> 4 Then
                ' pass10 = -1 sorts by department position, then class position, then name. Any
                ' other value sorts by surname first. Under Load_Option 4 every position is zero,
                ' so only names are used.
                If Startup_Shutdown.pass10 = -1 Then
                    ''a Sort with position
                    Data_table.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
                Else
                    ''b Sort with surname
                    Data_table.DefaultView.Sort = "Surname ASC,Name ASC,Dept_Position ASC,Position1 ASC"
                End If
            Else
                ''b Sort with surname
                Data_table.DefaultView.Sort = "Surname ASC,Name ASC"
                ''
            End If
            ''37--a Listview control start point
            Dim Position_From_View As Integer = -1
            ''38--a Create the sorted data table 
            For Each row As DataRowView In Data_table.DefaultView
                ''39--a Select data - class name & teacher name
                Dim Datacombo As String
                If Load_Option <> 4 Then
                    If Startup_Shutdown.Sign_Class_Filter_Type = 1 Then
                        If Startup_Shutdown.pass10 = -1 Then
                            ' Class-first format, for example "5B \ Surname Name". The header set
                            ' in Fix_Enableds must follow the same order.
                            Datacombo = row(3) & " \ " & row(1) & " " & row(2)
                        Else
                            Datacombo = row(1) & " " & row(2) & " \ " & row(3)
                            ''
                        End If
                    Else
                        Datacombo = row(1) & " " & row(2)
                    End If
                Else
                    Datacombo = row(1) & " " & row(2)
                    ''
                End If
                ''40--a Select data - portrait
                Dim Portrait_check As Integer
                Dim student_portrait_image As String
                If Startup_Shutdown.pass3 = -1 Then
                    ' row(6) is Mode: 1 for online records, 2 for offline ones. Online portraits
                    ' are named by person id and offline ones by "SnS_" plus student id, the same
                    ' names the portrait filters use.
                    If CDbl(Val(row(6))) = 1 Then
                        student_portrait_image = Startup_Shutdown.Portrait_Path & row(5) & ".jpg"
                    Else
                        student_portrait_image = Startup_Shutdown.Portrait_Path & "SnS_" & row(4) & ".jpg"
                    End If
                    ' A missing file shows the blank image and leaves the row at its default
                    ' height.
                    If File.Exists(student_portrait_image) Then
                        ' Preview_image is used as the loader: its Image is passed into the grid
                        ' row. When the loop ends, it holds the last portrait loaded.
                        load_Asset_Image(DirectCast(Me.Owner, Class_Room_Manager).Preview_image, student_portrait_image)
                        Portrait_check = 0
                    Else
                        DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Image = My.Resources.Assets_Blank_Image
                        Portrait_check = -1
                    End If
                    ''
                    ''41--a Select data
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Add(Datacombo, DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Image, row(4), row(5), row(6), row(7), row(8), row(9), row(10), row(1), row(2), row(3), row(11), row(14))
                    ''42--a Portrait check add image
                    Position_From_View += 1
                    If Portrait_check = 0 Then
                        ' Only rows with a found portrait are made as tall as the preview size.
                        ' Rows showing the blank image keep the default row height.
                        DirectCast(Me.Owner, Class_Room_Manager).Students.Rows(Position_From_View).Height = DirectCast(Me.Owner, Class_Room_Manager).Preview_image.Height
                    End If
                Else
                    ''text only
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Add(Datacombo, Nothing, row(4), row(5), row(6), row(7), row(8), row(9), row(10), row(1), row(2), row(3), row(11), row(14))
                    ''
                End If
            Next
        Catch ex As Exception 'RUN AN ERR.
            Dim errorstring As String = ""
            ' Any exception stops the rest of the load. Rows already added stay in the grid, and
            ' Shown still calls Fix_Enableds afterwards.
            err("Load in for Main Menu", ex, errorstring, 0)
        End Try
        ''

    End Sub
    ''' <summary>
    ''' Sets the grid header to match the Datacombo formats built in Load_Students. A change to one
    ''' needs the same change in the other.
    ''' </summary>
    Public Sub Fix_Enableds()
        ''
        ''1----a Reset coumn heading if needed
        If Load_Option = 4 Then
            ' No-class rows show the name only, with no class part.
            DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).HeaderText = "Name"
        Else
            If Startup_Shutdown.Sign_Class_Filter_Type = 1 Then
                If Startup_Shutdown.pass10 = -1 Then
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).HeaderText = "Class \ Name"
                Else
                    DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).HeaderText = "Name \ Class"
                End If
            Else
                ' Without the class-first filter type, rows show only the name, so the class name
                ' is shown once in the header instead.
                DirectCast(Me.Owner, Class_Room_Manager).Students.Columns(0).HeaderText = "Name (Class = " & Startup_Shutdown.Sign_Class_Name & ")"
            End If
        End If
        ''2----a Portrait
        ''3----a Currently selected image
        DirectCast(Me.Owner, Class_Room_Manager).Image_Preview.Visible = False
        ''a Enable & Disable for empty list
        If DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Count > 0 Then
            ''b Enable Items
            DirectCast(Me.Owner, Class_Room_Manager).Notes_label.Enabled = True
            DirectCast(Me.Owner, Class_Room_Manager).Student_Notes.Enabled = True
            DirectCast(Me.Owner, Class_Room_Manager).Student_Button_Panel.Enabled = True
            DirectCast(Me.Owner, Class_Room_Manager).Students.Enabled = True
            DirectCast(Me.Owner, Class_Room_Manager).Students.EnableHeadersVisualStyles = True
            DirectCast(Me.Owner, Class_Room_Manager).Students.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            DirectCast(Me.Owner, Class_Room_Manager).Students.ClearSelection()
            '
        Else
            ''c Disable Items
            DirectCast(Me.Owner, Class_Room_Manager).Notes_label.Enabled = False
            DirectCast(Me.Owner, Class_Room_Manager).Student_Notes.Enabled = False
            DirectCast(Me.Owner, Class_Room_Manager).Student_Button_Panel.Enabled = False
            DirectCast(Me.Owner, Class_Room_Manager).Students.Enabled = False
            DirectCast(Me.Owner, Class_Room_Manager).Students.EnableHeadersVisualStyles = False
            DirectCast(Me.Owner, Class_Room_Manager).Students.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            DirectCast(Me.Owner, Class_Room_Manager).Students.ClearSelection()
            '
        End If
        ' Selection was cleared above, so the first row is selected and focused again here. This
        ' only happens when rows exist, because Rows(0) needs at least one row.
        If DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Count > 0 Then
            ''d Set the highligt point information
            ''e Set Point
            DirectCast(Me.Owner, Class_Room_Manager).Student_Button_Panel.Enabled = True
            ''f Set Point
            DirectCast(Me.Owner, Class_Room_Manager).Students.Rows(0).Selected = True
            DirectCast(Me.Owner, Class_Room_Manager).Students.Focus()
        End If
        ' An empty list leaves the controls above disabled and tells the user.
        If DirectCast(Me.Owner, Class_Room_Manager).Students.Rows.Count = 0 Then
            ''
            ''Message loop to alert end user
            MsgBox("No Students Found", MsgBoxStyle.Information, Pc)
            ''
        End If
    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click
    End Sub
End Class
