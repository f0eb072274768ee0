' Builds a sorted list of pickup adults in the shared Master_Table and then closes itself. On Load
' it copies the filter and mode settings from shared values. On Shown it runs Load_Pickups, waits
' out the rest of a 0.2-second minimum display, and closes, and Dispose is deferred until closing
' is done. Load_Pickups reads online pickup adults (Mode 1) and offline parents (Mode 2) through
' the shared SV view. It keeps the rows that pass the missing-data filters and, for some load
' options, have a matching student, and copies them into Master_Table in surname and name order.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Data
Imports System.Data.SqlClient
Imports MailBee.Mime
Imports System.Threading.Thread
Imports System.Windows.Forms.ToolStripItem
Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography

Public Class Pre_Flight_Pickups_1_Run

    Private Sub Sign_Load_Now_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Sub New()
        ' The scaling calls bracket InitializeComponent, so the first one takes effect before the
        ' controls are created and the second one after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Each of the four filters is active when it equals -1. Active filters are OR-ed, so a row is
    ''' kept if it lacks any one of the checked items.
    ''' </summary>
    Dim Current_Filter_Missing_PIN As Integer
    Dim Current_Filter_Portrait As Integer
    Dim Current_Filter_Missing_Mobile As Integer
    Dim Current_Filter_Missing_Email As Integer
    ''' <summary>
    ''' When this is non-empty, the online section is skipped and the text is appended as the WHERE
    ''' clause of the offline query.
    ''' </summary>
    Dim Sign_loading_Date_Filter As String

    ''' <summary>
    ''' Load_Option 2 skips online adults. Option 3 asks the missing-student checks, and options
    ''' below 3 load the student lookups.
    ''' </summary>
    Dim Load_Option As Integer
    Dim tm_delay As Single
    ''' <summary>
    ''' An off-screen list that Report_Find_Students_For_pickup fills for one adult at a time. It is
    ''' read through ListItemD2, with column 1 holding the student id and column 2 the kind.
    ''' </summary>
    Dim Pickup As New ListBox

    Private Sub Sign_Load_Now_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Current_Filter_Portrait = pass8
        Current_Filter_Missing_PIN = pass5
        Current_Filter_Missing_Mobile = pass16
        Current_Filter_Missing_Email = pass17
        Sign_loading_Date_Filter = PassB
        Load_Option = pass9
        ' This sets the earliest closing time, which is 0.2 seconds after the form loads.
        tm_delay = DateAndTime.Timer() + 0.2
    End Sub


    Private Sub Sign_Load_Now_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        Call Load_Pickups()


        ' For example, if Timer is 100.0 at load, tm_delay is 100.2 and the loop spins while Timer
        ' stays between 99.2 and 100.2. If the load took longer, the loop exits at once. If Timer
        ' wraps past midnight, the lower bound fails and the loop ends instead of waiting a whole
        ' day.
        While tm_delay >= DateAndTime.Timer() And DateAndTime.Timer() >= tm_delay - 1
            Application.DoEvents()
        End While


        Me.Close()


    End Sub

    Sub Load_Pickups()
        Dim i As Integer
        Dim AAA As String
        Dim Single_sur As Integer
        Dim Single_Adult As Integer
        Dim Single_Person As Integer
        Dim Single_Student As Integer
        Dim Single_Name As String


        Try

            AAA = ""

            ' Reset drops the old rows and schema, so the columns are rebuilt every run.
            Master_Table.Columns.Clear()
            Master_Table.Reset()

            Master_Table.Columns.Add("Surname", GetType(String))
            Master_Table.Columns.Add("Name", GetType(String))
            Master_Table.Columns.Add("Adult_Id", GetType(Integer))
            Master_Table.Columns.Add("Person_Id", GetType(Integer))
            Master_Table.Columns.Add("Mode", GetType(Integer))
            Master_Table.Columns.Add("Surname_id", GetType(Integer))

            ' Rows are collected here first, so they can be sorted before being copied into
            ' Master_Table.
            Dim temp_Table As New DataTable

            temp_Table.Columns.Add("Surname", GetType(String))
            temp_Table.Columns.Add("Name", GetType(String))
            temp_Table.Columns.Add("Adult_Id", GetType(Integer))
            temp_Table.Columns.Add("Person_Id", GetType(Integer))
            temp_Table.Columns.Add("Mode", GetType(Integer))
            temp_Table.Columns.Add("Surname_id", GetType(Integer))


            If Load_Option <> 2 And Len(Sign_loading_Date_Filter) = 0 Then

                DB_Family_View_Single.OpenSV("Qry_Sign_Find_Online_Pickup_Surname_Id")


                If Load_Option = 1 Then
                    Call Load_Pickup_Students_Online_Records()
                    Call Load_Pickup_Students_Offline_Records()

                    OpenSV4("Qry_Sign_1_Online_Parent_Pickup_Online_Students")
                    OpenSV5("Qry_Sign_2_Online_Parent_Pickup_Offline_Students")
                End If

                If MaxRowSV > -1 Then
                    For i = 0 To MaxRowSV

                        Application.DoEvents()
                        Single_Person = ViewSV("person_id", i)
                        Single_Adult = ViewSV("adult_id", i)
                        Single_sur = ViewSV("Surname_id", i)

                        ' For option 3, only adults for whom Find_If_Missing_Student_pickup_online
                        ' returns True get past this check.
                        If Load_Option <> 3 OrElse Find_If_Missing_Student_pickup_online(Single_Adult) <> False Then
                            ' For example, with only the portrait filter active, an adult whose
                            ' portrait file exists is dropped, and an adult without one is kept.
                            If Not (Current_Filter_Portrait = -1 Or Current_Filter_Missing_PIN = -1 _
                                Or Current_Filter_Missing_Mobile = -1 _
                                Or Current_Filter_Missing_Email = -1) OrElse (Current_Filter_Portrait = -1 AndAlso File.Exists(Portrait_Path & Single_Person & ".jpg") = False) _
                                OrElse (Current_Filter_Missing_PIN = -1 AndAlso Len(ViewSV("pin", i)) = 0) OrElse (Current_Filter_Missing_Mobile = -1 AndAlso Find_If_Missing_Pickup_Online_Mobile(Single_Person) = -1) _
                                OrElse (Current_Filter_Missing_Email = -1 AndAlso Find_If_Missing_Pickup_Online_Email(Single_Person) = -1) Then

100:                            If Load_Option = 1 Then

                                    ' With option 1, the adult is kept only if at least one listed
                                    ' student is found by the Student_id lookup: LRow6 when the
                                    ' kind is 1, LRow3 otherwise. The first hit jumps to Skip, and
                                    ' finding none jumps to skip3.
                                    Call Report_Find_Students_For_pickup(Single_Adult, Pickup)

                                    For x2 = 0 To Pickup.Items.Count - 1
                                        Single_Student = ListItemD2(Pickup, 1, x2)
                                        If CInt(ListItemD2(Pickup, 2, x2)) = 1 Then
                                            If LRow6("Student_id=" & Str(Single_Student)).length > 0 Then
                                                GoTo Skip
                                            End If
                                        Else
                                            If LRow3("Student_id=" & Str(Single_Student)).length > 0 Then
                                                GoTo Skip
                                            End If
                                        End If

                                    Next x2
                                    GoTo skip3
                                End If
Skip:

105:                            Call Find_Run_Code_Surname(AAA, i, 0)

                                ' The trailing space is added to every surname in both sections,
                                ' so sorting stays consistent. Mode 1 marks an online adult.
                                temp_Table.Rows.Add(AAA & " ", ViewSV("Name", i), ViewSV("Adult_id", i), ViewSV("person_id", i), 1, Single_sur)
                            End If

                        End If
skip3:
110:
                    Next
                End If
            End If

            If Len(Sign_loading_Date_Filter) = 0 Then
                DB_Family_View_Single.OpenSV("Tbl_Sign_parent_offline")
            Else
                ' The filter text becomes the whole WHERE condition of the SQL.
                DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_parent_offline] Where " & Sign_loading_Date_Filter & ";")
            End If
            If Load_Option < 3 Then
                Call Load_Pickup_Students_Online_Records()
                Call Load_Pickup_Students_Offline_Records()
                OpenSV4("Qry_Sign_3_Offline_Parent_Pickup_Online_Students")
                OpenSV5("Qry_Sign_4_Offline_Parent_Pickup_Offline_Students")
            End If

            If MaxRowSV > -1 Then
                For i = 0 To MaxRowSV

                    Application.DoEvents()
                    Single_Adult = ViewSV("adult_id", i)
                    If Load_Option <> 3 OrElse Find_If_Missing_Student_pickup_offline(Single_Adult) <> False Then

                        ' Offline parents are checked on their own columns, and their portrait is
                        ' named SnP_ plus the adult id.
                        If Not (Current_Filter_Portrait = -1 Or Current_Filter_Missing_PIN = -1 _
                            Or Current_Filter_Missing_Mobile = -1 _
                            Or Current_Filter_Missing_Email = -1) OrElse (Current_Filter_Portrait = -1 AndAlso File.Exists(Portrait_Path & "SnP_" & Single_Adult & ".jpg") = False) _
                            OrElse (Current_Filter_Missing_PIN = -1 AndAlso Len(ViewSV("pin", i)) = 0) OrElse (Current_Filter_Missing_Mobile = -1 AndAlso Len(ViewSV("mobile", i)) = 0) _
                            OrElse (Current_Filter_Missing_Email = -1 AndAlso Len(ViewSV("email", i)) = 0) Then
120:                        If Load_Option < 2 Then

                                ' Here the student check runs for options 0 and 1. The lookups,
                                ' however, were loaded for any option below 3.
                                Call Report_Find_Students_For_pickup(Single_Adult, Pickup)

                                For x2 = 0 To Pickup.Items.Count - 1
                                    Single_Student = ListItemD2(Pickup, 1, x2)
                                    If CInt(ListItemD2(Pickup, 2, x2)) = 1 Then
                                        If LRow6("Student_id=" & Str(Single_Student)).length > 0 Then
                                            GoTo SkipB
                                        End If
                                    Else
                                        If LRow3("Student_id=" & Str(Single_Student)).length > 0 Then
                                            GoTo SkipB
                                        End If
                                    End If

                                Next x2
                                GoTo SkipC
                            End If
SkipB:

125:                        temp_Table.Rows.Add(ViewSV("Surname", i) & " ", ViewSV("Given", i) & " (v)", ViewSV("Adult_id", i), 0, 2, 0)
                        End If
                    End If
SkipC:
130:
                Next
            End If

            Application.DoEvents()
            ' The sorted DefaultView gives the order, so Master_Table ends up sorted by Surname
            ' and then Name.
            temp_Table.DefaultView.Sort = "Surname ASC,Name ASC"
            For Each DRV As DataRowView In temp_Table.DefaultView
                Master_Table.Rows.Add(DRV(0), DRV(1), DRV(2), DRV(3), DRV(4), DRV(5))
            Next


        Catch ex As Exception
            Single_Name = ""
            ' Any failure hands the exception to Err with an empty name. Master_Table keeps
            ' whatever rows had already been copied.
            Err("Sign_load_Pickup_People", ex, Single_Name, 0)
        End Try


    End Sub

    Private Sub ProgressBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressBar.Click

    End Sub
End Class
