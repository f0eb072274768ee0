' Loads and saves people for a sign-in/out screen (students, pickup adults and teachers), moving
' values between WinForms controls and database rows. Reads use OpenSV/ViewSV and their numbered
' twins, treating MaxRowSV as the last row index, with -1 for none; writes use OpenSE, AddRowSE or
' EditSE, then SaveSE. After writing, each person save sends a ☺-separated cloud record led by a
' type code when Cloud_Active is -1. List and combo entries carry ids in numbered slots that
' builders (ListBuild15, comboBuild12) and readers (ListitemD15, ComboItemD12) must agree on, and
' modal property forms are fed through the shared pass1, pass2, pass3 and PassA values.
Imports TXTextControl
Imports System.ServiceProcess
Imports System.ServiceProcess.ServiceBase
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Net.Mail

Module Sign_Common_Load_Save
    ''' <summary>
    ''' Marks the students linked to a pickup adult. It unchecks every item in Link_Files and
    ''' Student_Db, works out Adult_id and Mode from the chosen pickup list, then feeds each linked
    ''' student_id to Search_Fields with Link_Files. list_chosen picks how the pickup entry is read:
    ''' 1 reads the three ListitemD15 slots, 2 maps a family-file person to an online adult row, and
    ''' 3 takes the ListItemD value as the adult id.
    ''' </summary>
    Public Sub Pickup_Link_find_Students(pickup As ListBox, list_chosen As Integer, Link_Files As CheckedListBox, Student_Db As CheckedListBox, Student_Visitor As ListBox)
        Dim Adult_id As Integer, Family_Id As Integer, student_id As Integer, Mode As Integer

        ' Both lists are cleared first so that nothing from an earlier selection carries over into
        ' this one.
        For k42 = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(k42, False)
        Next
        For k42 = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(k42, False)
        Next

        ' Slot 3 of the ListitemD15 entry decides the branch below, so any value other than 1
        ' sends this adult to the pickup2/pickup4 tables.
        If list_chosen = 1 Then
            Adult_id = ListitemD15(pickup, 1)
            Family_Id = ListitemD15(pickup, 2)
            Mode = ListitemD15(pickup, 3)

        End If

        If list_chosen = 2 Then
            ' Slot 2 of the ListItemD2 entry is looked up as Person_id in Tbl_Sign_Parent_Online.
            ' With no match the method returns, with both lists already unchecked.
            Family_Id = CommonClass.ListItemD2(pickup, 2)
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Person_id]=" & Family_Id & ";")
            If MaxRowSV <= -1 Then Exit Sub
            ' Only row 0 is read, and this branch always sets Mode 1.
            Adult_id = ViewSV("adult_id", 0)
            Mode = 1

        End If
        If list_chosen = 3 Then
            ' The value ListItemD returns for -1 is used as Adult_id, and Mode 2 routes it to the
            ' pickup2 and pickup4 link tables.
            Adult_id = ListItemD(pickup, -1)
            Mode = 2

        End If

        ' Mode 1 reads links from Tbl_Sign_link_pickup1 and pickup3, and any other Mode reads from
        ' pickup2 and pickup4. If list_chosen is none of 1 to 3, Mode and Adult_id stay 0 and the
        ' Else branch runs with Adult_id 0.
        If Mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup1] Where [Adult_id]=" & Adult_id & ";")
            ' The loop runs from 0 to MaxRowSV, so an adult with no link rows (MaxRowSV -1) makes
            ' no calls. Each query's rows are read in full before the next OpenSV, because
            ' MaxRowSV and ViewSV then refer to the newer query.
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
            ' The second table for Mode 1 is read the same way and its ids also go to
            ' Search_Fields, so a student linked through both tables is passed twice.
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup3] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
        Else
            ' Mode 2, or any Mode other than 1, reads Tbl_Sign_link_pickup2 and then pickup4.
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup2] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup4] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Pickup_Link_find_Students, including the list_chosen cases and the table choice
    ''' by Mode, except that every linked student_id goes to Search_Fields2 instead of
    ''' Search_Fields.
    ''' </summary>
    Public Sub Pickup_Link_find_Students4(pickup As ListBox, list_chosen As Integer, Link_Files As CheckedListBox, Student_Db As CheckedListBox, Student_Visitor As ListBox)
        Dim Adult_id As Integer, Family_Id As Integer, student_id As Integer, Mode As Integer

        For k42 = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(k42, False)
        Next
        For k42 = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(k42, False)
        Next

        If list_chosen = 1 Then
            Adult_id = ListitemD15(pickup, 1)
            Family_Id = ListitemD15(pickup, 2)
            Mode = ListitemD15(pickup, 3)

        End If

        If list_chosen = 2 Then
            Family_Id = CommonClass.ListItemD2(pickup, 2)
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Person_id]=" & Family_Id & ";")
            If MaxRowSV <= -1 Then Exit Sub
            Adult_id = ViewSV("adult_id", 0)
            Mode = 1

        End If
        If list_chosen = 3 Then
            Adult_id = ListItemD(pickup, -1)
            Mode = 2

        End If

        ' As above, Mode 1 pairs pickup1 with pickup3, and every other mode pairs pickup2 with
        ' pickup4.
        If Mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup1] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup3] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup2] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup4] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Takes adult_id and mode directly instead of reading them from a pickup list. It unchecks
    ''' both lists, then passes every student linked in the mode's two tables to Search_Fields.
    ''' </summary>
    Public Sub Pickup_Link_find_Students2(adult_id As Integer, person_id As Integer, mode As Integer, Link_Files As CheckedListBox, Student_Db As CheckedListBox, Student_Visitor As ListBox)
        Dim student_id As Integer

        For k42 = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(k42, False)
        Next
        For k42 = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(k42, False)
        Next

        ' Mode here is the mode parameter, since Visual Basic names ignore case, so the caller
        ' decides the table pair: 1 gives pickup1/pickup3, and anything else gives
        ' pickup2/pickup4.
        If Mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup1] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup3] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup2] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup4] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields(Mode, student_id, Link_Files)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as Pickup_Link_find_Students2, but routes each linked student_id to Search_Fields2.
    ''' </summary>
    Public Sub Pickup_Link_find_Students3(adult_id As Integer, person_id As Integer, mode As Integer, Link_Files As CheckedListBox, Student_Db As CheckedListBox, Student_Visitor As ListBox)
        Dim student_id As Integer

        For k42 = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(k42, False)
        Next
        For k42 = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(k42, False)
        Next

        If Mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup1] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup3] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup2] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
            OpenSV("SELECT * FROM [Tbl_Sign_link_pickup4] Where [Adult_id]=" & Adult_id & ";")
            For k42 = 0 To MaxRowSV
                student_id = ViewSV("student_id", k42)
                Search_Fields2(Mode, student_id, Link_Files)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sets the PIN label, button caption and cancel button from whether a PIN exists. A non-empty
    ''' string shows the assigned state and enables cancelling. An empty string, and Nothing (for
    ''' which Len returns 0), shows the unset state and disables cancel.
    ''' </summary>
    Public Sub Setup_PIN_Mode(PIN As String, Pin_Status As Label, btn_Pin As Button, Btn_Cancel_Pin As Button)
        If Len(PIN) > 0 Then
            Pin_Status.Text = "P.I.N. has been Assigned"
            btn_Pin.Text = "Change" & Carriage_R & "P.I.N."
            Btn_Cancel_Pin.Enabled = True
        Else
            Pin_Status.Text = "Currently NO P.I.N."
            btn_Pin.Text = "Set P.I.N."
            Btn_Cancel_Pin.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fills Student with online and offline students, sorted by surname then name, after applying
    ''' the load filters. Student_load_Option 1 keeps only students with a class link, 2 keeps only
    ''' those linked to class Student_load_Class_Filter, 3 keeps only those with no class link, and
    ''' 4 applies no class test. Student_load_No_pickups = -1 also drops anyone with a pickup link.
    ''' Each entry goes to ListBuild15 with Id, Family_Id and Mode (1 online, 2 offline).
    ''' </summary>
    Public Sub Load_Link_Create_Students_Link(Student As ListBox, Student_load_Option As Integer, Student_load_Class_Filter As Integer, Student_load_No_pickups As Integer)

        Dim student_id As Integer, Name_Student As String, error_location As Integer
        Dim FamilyRow As Integer

        Try
            Student.Items.Clear()
            ' dm is a staging table that lets the two sources be merged and sorted together before
            ' the list box is filled. Its column order matches the row(0) to row(4) reads at the
            ' end.
            Dim dm As New DataTable
            dm.Columns.Add("Surname", GetType(System.String))
            dm.Columns.Add("Name", GetType(System.String))
            dm.Columns.Add("Id", GetType(System.Int32))
            dm.Columns.Add("Family_Id", GetType(System.Int32))
            dm.Columns.Add("Mode", GetType(System.Int32))

            ' Options 1 through 4 all open the same online student query, so the option only
            ' changes the filtering inside the loop.
            If Student_load_Option = 4 Then OpenSV("Qry_Sign_Load_OnLine_Students")
            If Student_load_Option = 1 Or Student_load_Option = 2 Or Student_load_Option = 3 Then OpenSV("Qry_Sign_Load_OnLine_Students")
            ' OpenSV2 holds class links and OpenSV3/OpenSV4 hold pickup links alongside the
            ' student rows, so LRow2, LRow3 and LRow4 can test each student while the loop keeps
            ' reading ViewSV.
            OpenSV2("tbl_Sign_Link_Class1")
            ' The pickup tables are opened only when the no-pickups filter is on. The AndAlso in
            ' the last test means LRow3 and LRow4 are called only in that case.
            If Student_load_No_pickups = -1 Then
                OpenSV3("tbl_Sign_Link_pickup1")
                OpenSV4("tbl_Sign_Link_pickup2")
            End If
            ' k15 walks every online row, and the nested tests decide whether the row reaches dm.
            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)
                ' Str puts a leading space before non-negative numbers, so student 42 gives the
                ' filter text 'Student_id= 42'. Each nested If rejects one case; this first one
                ' makes options 1 and 2 require at least one class link row.
                If Not ((Student_load_Option = 1 Or Student_load_Option = 2) AndAlso LRow2("Student_id=" & Str(student_id)).length = 0) Then
                    ' Option 3 is the reverse: a student with any class link is skipped.
                    If Not (Student_load_Option = 3 AndAlso LRow2("Student_id=" & Str(student_id)).length > 0) Then
                        ' Option 2 also needs a link to the chosen class. For example, with filter
                        ' 7, a student linked only to class 3 passes the first test but fails
                        ' here.
                        If Not (Student_load_Option = 2 AndAlso LRow2("Student_id=" & Str(student_id) & " AND Class_id =" & Student_load_Class_Filter).length = 0) Then
                            ' With No_pickups set to -1, a link in either pickup table is enough
                            ' to skip the student.
                            If Not (Student_load_No_pickups = -1 AndAlso (LRow3("Student_id=" & Str(student_id)).length > 0 OrElse LRow4("Student_id=" & Str(student_id)).length > 0)) Then
                                ' The trailing space on Surname becomes the separator when row(0)
                                ' and row(1) are joined for display. Online rows take surname_id
                                ' as Family_Id and Mode 1.
                                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Name", k15), ViewSV("student_id", k15), ViewSV("surname_id", k15), 1)

                            End If
                        End If
                    End If
                End If
100:            error_location = 100
            Next

            ' The second pass does the same for offline students, using the class2 and
            ' pickup3/pickup4 link tables in place of class1 and pickup1/pickup2.
            If Student_load_Option = 4 Then OpenSV("Tbl_Sign_Student_Offline")
            If Student_load_Option = 1 Or Student_load_Option = 2 Or Student_load_Option = 3 Then OpenSV("Tbl_Sign_Student_Offline")
            OpenSV2("tbl_Sign_Link_Class2")
            If Student_load_No_pickups = -1 Then
                OpenSV3("tbl_Sign_Link_pickup3")
                OpenSV4("tbl_Sign_Link_pickup4")
            End If
            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)
                If Not ((Student_load_Option = 1 Or Student_load_Option = 2) AndAlso LRow2("Student_id=" & Str(student_id)).length = 0) Then
                    If Not (Student_load_Option = 3 AndAlso LRow2("Student_id=" & Str(student_id)).length > 0) Then
                        If Not (Student_load_Option = 2 AndAlso LRow2("Student_id=" & Str(student_id) & " AND Class_id =" & Student_load_Class_Filter).length = 0) Then
                            If Not (Student_load_No_pickups = -1 AndAlso (LRow3("Student_id=" & Str(student_id)).length > 0 OrElse LRow4("Student_id=" & Str(student_id)).length > 0)) Then
                                ' Offline rows use the Given column with ' (v)' appended,
                                ' Family_Id 0 and Mode 2, so a student stored with Surname X and
                                ' Given Y is shown as 'X Y (v)'.
                                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Given", k15) & " (v)", ViewSV("Student_Id", k15), 0, 2)

                            End If
                        End If
                    End If
                End If
110:            error_location = 110
            Next

            ' Sorting the DefaultView interleaves online and offline students by surname and name
            ' before they are added, so the list order does not follow the source tables.
            dm.DefaultView.Sort = "Surname ASC,Name ASC"
            For Each row As DataRowView In dm.DefaultView

                ' row(0) & row(1) is the display text, and row(2), row(3) and row(4) become
                ' ListBuild15 slots 1, 2 and 3. Slot 2 holds surname_id here but person_id in
                ' Load_Link_Create_Students_Link2, and Student_properties reads it as person_id.
                ListBuild15(Student, (row(0) & row(1)), row(2), row(3), row(4))

            Next
        Catch ex As Exception
            ' The list is cleared first and filled only after sorting, so a failure in either loop
            ' leaves it empty before err is called with an empty name.
            Name_Student = ""
            err("Sign In/Out Load Sub - Create Students ", ex, Name_Student)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same filtering as Load_Link_Create_Students_Link, with an extra Person_ID
    ''' column. Each entry goes to ListBuild4 with Id, Family_Id, Mode and person_id, and person_id
    ''' is 0 for offline students.
    ''' </summary>
    Public Sub Load_Link_Create_Students_Link3(Student As ListBox, Student_load_Option As Integer, Student_load_Class_Filter As Integer, Student_load_No_pickups As Integer)

        Dim student_id As Integer, Name_Student As String, error_location As Integer
        Dim person_id As Integer
        Dim FamilyRow As Integer

        Try
            Student.Items.Clear()
            Dim dm As New DataTable
            dm.Columns.Add("Surname", GetType(System.String))
            dm.Columns.Add("Name", GetType(System.String))
            dm.Columns.Add("Id", GetType(System.Int32))
            dm.Columns.Add("Family_Id", GetType(System.Int32))
            dm.Columns.Add("Mode", GetType(System.Int32))
            dm.Columns.Add("Person_ID", GetType(System.Int32))

            If Student_load_Option = 4 Then OpenSV("Qry_Sign_Load_OnLine_Students")
            If Student_load_Option = 1 Or Student_load_Option = 2 Or Student_load_Option = 3 Then OpenSV("Qry_Sign_Load_OnLine_Students")
            OpenSV2("tbl_Sign_Link_Class1")
            If Student_load_No_pickups = -1 Then
                OpenSV3("tbl_Sign_Link_pickup1")
                OpenSV4("tbl_Sign_Link_pickup2")
            End If
            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)
                ' person_id is read for every online row before filtering, but it is stored only
                ' for rows that pass.
                person_id = ViewSV("Person_id", k15)
                If Not ((Student_load_Option = 1 Or Student_load_Option = 2) AndAlso LRow2("Student_id=" & Str(student_id)).length = 0) Then
                    If Not (Student_load_Option = 3 AndAlso LRow2("Student_id=" & Str(student_id)).length > 0) Then
                        If Not (Student_load_Option = 2 AndAlso LRow2("Student_id=" & Str(student_id) & " AND Class_id =" & Student_load_Class_Filter).length = 0) Then
                            If Not (Student_load_No_pickups = -1 AndAlso (LRow3("Student_id=" & Str(student_id)).length > 0 OrElse LRow4("Student_id=" & Str(student_id)).length > 0)) Then
                                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Name", k15), ViewSV("student_id", k15), ViewSV("surname_id", k15), 1, person_id)

                            End If
                        End If
                    End If
                End If
100:            error_location = 100
            Next

            If Student_load_Option = 4 Then OpenSV("Tbl_Sign_Student_Offline")
            If Student_load_Option = 1 Or Student_load_Option = 2 Or Student_load_Option = 3 Then OpenSV("Tbl_Sign_Student_Offline")
            OpenSV2("tbl_Sign_Link_Class2")
            If Student_load_No_pickups = -1 Then
                OpenSV3("tbl_Sign_Link_pickup3")
                OpenSV4("tbl_Sign_Link_pickup4")
            End If
            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)
                If Not ((Student_load_Option = 1 Or Student_load_Option = 2) AndAlso LRow2("Student_id=" & Str(student_id)).length = 0) Then
                    If Not (Student_load_Option = 3 AndAlso LRow2("Student_id=" & Str(student_id)).length > 0) Then
                        If Not (Student_load_Option = 2 AndAlso LRow2("Student_id=" & Str(student_id) & " AND Class_id =" & Student_load_Class_Filter).length = 0) Then
                            If Not (Student_load_No_pickups = -1 AndAlso (LRow3("Student_id=" & Str(student_id)).length > 0 OrElse LRow4("Student_id=" & Str(student_id)).length > 0)) Then
                                ' Offline students carry both Family_Id 0 and Person_ID 0.
                                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Given", k15) & " (v)", ViewSV("Student_Id", k15), 0, 2, 0)

                            End If
                        End If
                    End If
                End If
110:            error_location = 110
            Next

            dm.DefaultView.Sort = "Surname ASC,Name ASC"
            For Each row As DataRowView In dm.DefaultView

                ' row(5) supplies the extra person_id value that the five-argument ListBuild15
                ' call elsewhere does not take.
                ListBuild4(Student, (row(0) & row(1)), row(2), row(3), row(4), row(5))

            Next

        Catch ex As Exception
            Name_Student = ""
            err("Sign In/Out Load Sub - Create Students 3 ", ex, Name_Student)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every online and offline student with no class or pickup filtering. Online entries
    ''' carry person_id in slot 2, which is the value Student_properties reads as person_id; offline
    ''' entries carry 0.
    ''' </summary>
    Public Sub Load_Link_Create_Students_Link2(Student As ListBox, Student_load_Option As Integer, Student_load_Class_Filter As Integer, Student_load_No_pickups As Integer)

        Dim student_id As Integer, Name_Student As String, error_location As Integer
        Dim FamilyRow As Integer

        Try
            Student.Items.Clear()
            Dim dm As New DataTable
            dm.Columns.Add("Surname", GetType(System.String))
            dm.Columns.Add("Name", GetType(System.String))
            dm.Columns.Add("Id", GetType(System.Int32))
            dm.Columns.Add("Family_Id", GetType(System.Int32))
            dm.Columns.Add("Mode", GetType(System.Int32))


            OpenSV("Qry_Sign_Load_OnLine_Students")

            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)


                ' Here the Family_Id slot gets person_id, unlike the filtered loader, which stores
                ' surname_id.
                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Name", k15), student_id, ViewSV("person_id", k15), 1)

100:            error_location = 100
            Next

            OpenSV("Tbl_Sign_Student_Offline")

            ' Offline rows are also added without any filtering, each with the ' (v)' suffix and
            ' Mode 2.
            For k15 = 0 To MaxRowSV
                student_id = ViewSV("Student_id", k15)

                dm.Rows.Add(ViewSV("Surname", k15) & " ", ViewSV("Given", k15) & " (v)", student_id, 0, 2)

110:            error_location = 110
            Next

            ' Sorting happens on the staging table, so online and offline names are interleaved
            ' alphabetically.
            dm.DefaultView.Sort = "Surname ASC,Name ASC"
            For Each row As DataRowView In dm.DefaultView

                ListBuild15(Student, (row(0) & row(1)), row(2), row(3), row(4))

            Next
        Catch ex As Exception
            Name_Student = ""
            err("Sign In/Out Load Sub - Create Students ", ex, Name_Student)
        End Try
    End Sub


    ''' <summary>
    ''' Checks the pickup adults linked to an offline student and reports in top_l the smallest
    ''' index checked in Pickup_PC. Both lists are unchecked first. Online parents are matched in
    ''' Pickup_PC by ListItemD2 slot 2, and offline parents in Pickup_Visitor by ListItemD. top_l
    ''' starts at 10000 and stays there when no Pickup_PC item is checked.
    ''' </summary>
    Public Sub Sign_Load_Student_Offline_Pickup_Into_Listboxes(student_id As Integer, ByRef top_l As Integer, Pickup_PC As CheckedListBox, Pickup_Visitor As CheckedListBox)

        Dim adult_id As Integer, pick As Integer
        Dim Name_pick As String, n As Integer
        Try
            ' 10000 is the start value that the first Pickup_PC match replaces, as long as the
            ' list holds fewer than 10000 items.
            top_l = 10000
            For n = 0 To Pickup_PC.Items.Count - 1
                Pickup_PC.SetItemChecked(n, False)
            Next
            For n = 0 To Pickup_Visitor.Items.Count - 1
                Pickup_Visitor.SetItemChecked(n, False)
            Next


            ' This pass uses the OpenSV2 row set, with MaxRowSV2 as its last index.
            OpenSV2("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Online] Where [Student_id]=" & student_id & ";")
            For k42 = 0 To MaxRowSV2
                ' The person_id column of the online-parent query is compared against slot 2 of
                ' each Pickup_PC entry.
                adult_id = ViewSV2("person_id", k42)
                For pick = 0 To Pickup_PC.Items.Count - 1
                    If ListItemD2(Pickup_PC, 2, pick) = adult_id Then
                        Pickup_PC.SetItemChecked(pick, True)
                        ' Keeps the minimum: with matches at index 12 then 5, top_l goes 10000,
                        ' then 12, then 5, and a later match at 9 leaves it at 5. Exit For stops
                        ' at the first matching item either way.
                        If top_l <= pick Then Exit For
                        top_l = pick
                        Exit For
                    End If
                Next
            Next
            ' Offline parents are matched by adult_id against Pickup_Visitor and never change
            ' top_l.
            OpenSV2("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Offline] Where [Student_id]=" & student_id & ";")
            For k42 = 0 To MaxRowSV2
                adult_id = ViewSV2("adult_id", k42)
                For pick = 0 To Pickup_Visitor.Items.Count - 1
                    If ListItemD(Pickup_Visitor, pick) = adult_id Then
                        Pickup_Visitor.SetItemChecked(pick, True)
                        Exit For
                    End If
                Next
            Next

        Catch ex As Exception
            Name_pick = ""
            err("Sign In/Out Load Sub - Sign_Load_Student_Offline_Pickup_Into_Listboxes", ex, Name_pick)
        End Try

    End Sub
    ''' <summary>
    ''' Online-student version. It unchecks three lists, then for each online parent linked to the
    ''' student checks the first matching entry in Pickup_Family_File. Only if none matches does it
    ''' look in Pickup_Pc, where top_l records the smallest checked index as in the offline version.
    ''' Offline parents are then checked in Pickup_Visitor.
    ''' </summary>
    Public Sub Sign_Load_Student_Online_Pickup_Into_Listboxes(id As Integer, ByRef top_l As Integer, Pickup_Family_File As CheckedListBox, Pickup_Pc As CheckedListBox, Pickup_Visitor As CheckedListBox)

        Dim student_id As Integer, adult_id As Integer, pick As Integer, person_id As Integer
        Dim Name_pick As String, error_location As Integer, n As Integer
        Try
            top_l = 10000

            For n = 0 To Pickup_Pc.Items.Count - 1
                Pickup_Pc.SetItemChecked(n, False)
            Next
            For n = 0 To Pickup_Family_File.Items.Count - 1
                Pickup_Family_File.SetItemChecked(n, False)
            Next

            For n = 0 To Pickup_Visitor.Items.Count - 1
                Pickup_Visitor.SetItemChecked(n, False)
            Next


            ' The student row is looked up by id and its Student_id is used for the link query.
            ' With no row, the online-parent pass is skipped.
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & id & ";")
            If MaxRowSV > -1 Then

                student_id = ViewSV("Student_id", 0)

                OpenSV2("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Online] Where [Student_id]=" & student_id & ";")
                For k42 = 0 To MaxRowSV2
                    person_id = ViewSV2("person_id", k42)

                    ' A match in the family list jumps past the Pickup_Pc search, so a parent is
                    ' never checked in both lists and family-list matches leave top_l unchanged.
                    For pick = 0 To Pickup_Family_File.Items.Count - 1
                        If ListItemD2(Pickup_Family_File, 2, pick) = person_id Then
                            Pickup_Family_File.SetItemChecked(pick, True)
                            GoTo cont_on_line_link_pickups
                        End If
                    Next

                    For pick = 0 To Pickup_Pc.Items.Count - 1
                        If ListItemD2(Pickup_Pc, 2, pick) = person_id Then
                            Pickup_Pc.SetItemChecked(pick, True)
                            If top_l <= pick Then Exit For
                            top_l = pick
                            Exit For
                        End If
                    Next
' Target of the family-list jump; the loop then moves on to the next parent.
cont_on_line_link_pickups:
100:                error_location = 100
                Next

            End If

            ' The offline-parent pass repeats the student lookup and is skipped when the id has no
            ' online row.
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & id & ";")
            If MaxRowSV > -1 Then

                student_id = ViewSV("Student_id", 0)
                OpenSV2("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Offline] Where [Student_id]=" & student_id & ";")
                For k42 = 0 To MaxRowSV2
                    adult_id = ViewSV2("adult_id", k42)

                    For pick = 0 To Pickup_Visitor.Items.Count - 1
                        If ListItemD(Pickup_Visitor, pick) = adult_id Then
                            Pickup_Visitor.SetItemChecked(pick, True)
                            Exit For
                        End If
                    Next
                Next

            End If

        Catch ex As Exception
            Name_pick = ""
            err("Sign In/Out Load Sub - Sign_Load_Student_Online_Pickup_Into_Listboxes", ex, Name_pick)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts (mode 1) or updates (any other mode) an offline student row from the form controls,
    ''' then sends a type-2 cloud record if Cloud_Active is -1. On insert, Student_id is set ByRef
    ''' and copied to New_Offline_Student_Id. An unknown birth year typed as XXXX is stored as 1800,
    ''' which Load_Data_Offline_Student_Person turns back into XXXX.
    ''' </summary>
    Public Sub Save_Data_OffLine_Student_person(mode As Integer, ByRef Student_id As Integer, Surname As TextBox, Given As TextBox, Student_title As ComboBox, Student_Birthdate As TextBox, phone As TextBox, Mobile As TextBox, Email As TextBox, Comments As TextBox, Street As TextBox, Suburb As TextBox, Post As TextBox, Added_Date As DateTimePicker, Custody_Alert As CheckBox, Protection As CheckBox, Violence As CheckBox, medical As CheckBox)
        Dim row2 As Integer, comments_text As String, error_location As Integer, Cloud_Line As String
        Dim dblDate As String, Add_cloud As String

        Try
            ' Notes go through Class_Notes_Test once, and both the row and the cloud record use
            ' the result.
            comments_text = Class_Notes_Test(Comments.Text)
            Cloud_Line = ""
            dblDate = ""
            Add_cloud = ""
            If mode = 1 Then

100:            error_location = 100

                OpenSE("Tbl_Sign_Student_Offline")
                ' If get_unique_id returns anything other than -1, control jumps straight to
                ' SaveSE without adding a row and Student_id keeps its incoming value. With -1,
                ' row2 becomes the new id.
                If get_unique_id(row2, 88) <> -1 Then GoTo SkipAdd1
                Student_id = row2
                ' New_Offline_Student_Id is set before SaveSE runs, so it holds the new id even if
                ' the save then throws.
                New_Offline_Student_Id = Student_id

                AddRowSE()

                RowDataSE("Student_id", row2)

                RowDataSE("Surname", Trim(Surname.Text))
                RowDataSE("Title", Trim(Student_title.Text))
                dblDate = Trim(Student_Birthdate.Text)

                ' Example: '12/05/XXXX' has length 10, so Left1 is given 6 and the text becomes
                ' '12/05/1800'.
                If InStr(1, dblDate, "XXXX") > 0 Then dblDate = Left1(dblDate, Len(dblDate) - 4) & "1800"
                RowDataSE("BirthDate", dblDate)
                RowDataSE("Given", Trim(Given.Text))
                RowDataSE("Phone", Trim(phone.Text))
                RowDataSE("Mobile", Trim(Mobile.Text))
                RowDataSE("Email", Trim(Email.Text))
                RowDataSE("Notes", comments_text)
                RowDataSE("Street", Trim(Street.Text))
                RowDataSE("Suburb", Trim(Suburb.Text))
                RowDataSE("Post", Trim(Post.Text))
                ' The added column gets the picker value formatted by Date_Short_Time.
                RowDataSE("added", Date_Short_Time(Added_Date.Value))
                RowDataSE("Custody_Alert", Custody_Alert.Checked)
                RowDataSE("Protection_order", Protection.Checked)
                RowDataSE("Family_Violence", Violence.Checked)
                RowDataSE("medical", medical.Checked)

                ' Stamp type 1 marks an insert and type 2 an edit; the same stamp ends the cloud
                ' record.
                Cloud_Stamp = Cloud_Class_Date_TimeStamp(1)
                UpdateRowSE()
                ' Jumps to the SkipAdd1 label inside the Else block, so inserts share the single
                ' SaveSE call with edits.
                GoTo SkipAdd1
            Else
                OpenSE("SELECT * FROM [tbl_Sign_Student_Offline] Where [Student_id]=" & Student_id & ";")
                ' When no row has this Student_id, control jumps back to label 100 and runs the
                ' insert path, so saving a missing record creates a new row with a fresh id.
                If MaxRowSE = -1 Then GoTo 100

                error_location = 300

                ' Edits write each field to row 0 of the row set opened by id, mirroring the
                ' insert path field for field.
                EditSE("Surname", 0, Trim(Surname.Text))
                EditSE("Given", 0, Trim(Given.Text))
                dblDate = Trim(Student_Birthdate.Text)
                If InStr(1, dblDate, "XXXX") > 0 Then dblDate = Left1(dblDate, Len(dblDate) - 4) & "1800"
                EditSE("Title", 0, Trim(Student_title.Text))
                EditSE("BirthDate", 0, dblDate)
                EditSE("Phone", 0, Trim(phone.Text))
                EditSE("Mobile", 0, Trim(Mobile.Text))
                EditSE("Email", 0, Trim(Email.Text))
                EditSE("Notes", 0, comments_text)
                EditSE("Street", 0, Trim(Street.Text))
                EditSE("Suburb", 0, Trim(Suburb.Text))
                EditSE("Post", 0, Trim(Post.Text))
                EditSE("added", 0, Date_Short_Time(Added_Date.Value))

                EditSE("Custody_Alert", 0, Custody_Alert.Checked)
                EditSE("Protection_order", 0, Protection.Checked)
                EditSE("Family_Violence", 0, Violence.Checked)
                EditSE("medical", 0, medical.Checked)

                Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)

' Both paths meet here; an insert arrives by GoTo with its row already added and updated.
SkipAdd1:

                Try

                    ' Errors from SaveSE go to the outer handler, so the cloud step below is skipped.
                    SaveSE()

                Catch ex As Exception
                    Throw
                End Try
            End If

            ' Cloud_Active -1 is the Visual Basic True value. Booleans concatenated into the line
            ' become 'True' or 'False'.
            If Cloud_Active = -1 Then
                ' Field order is the only structure of this ☺-separated record: type 2, id, mode,
                ' names, title, birth date, contact and address fields, added date, four flags,
                ' notes and stamp. Inserting a field shifts every later position.
                Cloud_Line = "2"
                Cloud_Line = Cloud_Line & "☺" & Student_id
                Cloud_Line = Cloud_Line & "☺" & mode
                Cloud_Line = Cloud_Line & "☺" & Trim(Surname.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Given.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Student_title.Text)

                ' Convert_Date_For_Cloud is called only with non-empty birth date text; an empty
                ' date gives an empty field.
                If Len(dblDate) > 0 Then
                    ' dblDate is the stored text, so an unknown year goes out with 1800 in place
                    ' of XXXX.
                    Cloud_Line = Cloud_Line & "☺" & Convert_Date_For_Cloud(dblDate)
                Else
                    Cloud_Line = Cloud_Line & "☺" & ""
                End If
                Cloud_Line = Cloud_Line & "☺" & Trim(phone.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Mobile.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Email.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Street.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Suburb.Text)
                Cloud_Line = Cloud_Line & "☺" & Trim(Post.Text)
                Cloud_Line = Cloud_Line & "☺" & Convert_Date_For_Cloud(Added_Date.Value)
                Cloud_Line = Cloud_Line & "☺" & Custody_Alert.Checked
                Cloud_Line = Cloud_Line & "☺" & Protection.Checked
                Cloud_Line = Cloud_Line & "☺" & Violence.Checked
                Cloud_Line = Cloud_Line & "☺" & medical.Checked

                Cloud_Line = Cloud_Line & "☺" & Prepare_Comments_For_Cloud(comments_text)
                Cloud_Line = Cloud_Line & "☺" & Cloud_Stamp
                Create_Cloud_People_Record(Cloud_Line)
            End If

        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Save_Data_OffLine_Student_person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Inserts (mode 1) or updates an offline pickup adult, then sends a type-6 cloud record when
    ''' Cloud_Active is -1. The projector box is saved as Pickup_ID, and PIN arrives as a plain
    ''' string. On insert, the new id goes to the ByRef Adult_id and to New_Offline_Pickup_Id.
    ''' </summary>
    Public Sub Save_Data_OffLine_Pickup_person(mode As Integer, ByRef Adult_id As Integer, Surname As TextBox, Given As TextBox, Pickup_Title As ComboBox, phone As TextBox, Mobile As TextBox, Email As TextBox, PIN As String, Comments As TextBox, Street As TextBox, Suburb As TextBox, Post As TextBox, Added_Date As DateTimePicker, projector As TextBox)


        Dim row2 As Integer, row3 As Integer, comments_text As String, error_location As Integer, Adult_mode_change As Integer
        Dim Add_cloud As String
        Try
            comments_text = Class_Notes_Test(Comments.Text)

            If mode = 1 Then

100:            error_location = 200

                ' The insert opens the whole table to add a row, while the edit opens only the
                ' matching row.
                OpenSE("Tbl_Sign_Parent_Offline")
                ' As with students, a result other than -1 skips the add and goes to SkipAdd1,
                ' leaving Adult_id as passed in.
                If get_unique_id(row2, 89) <> -1 Then GoTo SkipAdd1
                Adult_id = row2
                New_Offline_Pickup_Id = row2
                AddRowSE()
                RowDataSE("Pickup_ID", Trim(projector.Text))
                RowDataSE("Adult_id", row2)

                RowDataSE("Surname", Trim(Surname.Text))
                RowDataSE("Given", Trim(Given.Text))
                RowDataSE("Title", Trim(Pickup_Title.Text))
                RowDataSE("Phone", Trim(phone.Text))
                RowDataSE("Mobile", Trim(Mobile.Text))
                RowDataSE("Email", Trim(Email.Text))
                RowDataSE("Notes", comments_text)
                RowDataSE("PIN", PIN)
                RowDataSE("Street", Trim(Street.Text))
                RowDataSE("Suburb", Trim(Suburb.Text))
                RowDataSE("Post", Trim(Post.Text))
                RowDataSE("added", Date_Short_Time(Added_Date.Value))
                Cloud_Stamp = Cloud_Class_Date_TimeStamp(1)
                UpdateRowSE()

            Else

                OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Adult_id & ";")
                ' If no row has this adult_id, control returns to label 100, turning the edit into
                ' an insert with a new id.
                If MaxRowSE = -1 Then GoTo 100
                error_location = 300

                EditSE("Surname", 0, Trim(Surname.Text))
                EditSE("Given", 0, Trim(Given.Text))
                EditSE("Pickup_ID", 0, Trim(projector.Text))
                EditSE("Title", 0, Trim(Pickup_Title.Text))
                EditSE("Phone", 0, Trim(phone.Text))
                EditSE("Mobile", 0, Trim(Mobile.Text))
                EditSE("Email", 0, Trim(Email.Text))
                EditSE("Notes", 0, comments_text)
                EditSE("PIN", 0, PIN)
                EditSE("Street", 0, Trim(Street.Text))
                EditSE("Suburb", 0, Trim(Suburb.Text))
                EditSE("Post", 0, Trim(Post.Text))
                EditSE("added", 0, Date_Short_Time(Added_Date.Value))
                Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)

            End If
SkipAdd1:
            ' SaveSE runs for both paths. A failure is rethrown, so the outer Catch reports it and
            ' the type-6 record is not sent.
            Try
                SaveSE()

            Catch ex As Exception
                Throw

            End Try

            If Cloud_Active = -1 Then
                ' Type-6 record: id, mode, names and title, phones, email, trimmed PIN, address,
                ' added date, notes, Pickup_ID and stamp, in that fixed order.
                Create_Cloud_People_Record("6" & "☺" & Adult_id & "☺" & mode & "☺" & Trim(Surname.Text) & "☺" & Trim(Given.Text) & "☺" & Trim(Pickup_Title.Text) & "☺" & Trim(phone.Text) & "☺" & Trim(Mobile.Text) & "☺" & Trim(Email.Text) & "☺" & Trim(PIN) & "☺" & Trim(Street.Text) & "☺" & Trim(Suburb.Text) & "☺" & Trim(Post.Text) & "☺" & Convert_Date_For_Cloud(Added_Date.Value) & "☺" & Prepare_Comments_For_Cloud(comments_text) & "☺" & Trim(projector.Text) & "☺" & Cloud_Stamp)
            End If
        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Save_Data_OffLine_Pickup_person", ex, Add_cloud)
        End Try


    End Sub

    ''' <summary>
    ''' Creates or updates the tbl_Sign_Parent_Online row, keyed by person_id, that holds notes,
    ''' PIN, Pickup_ID and SMS/email contact choices for an online pickup adult. A new row gets an
    ''' Adult_id from get_unique_id with 89, the same call used for offline pickups, and passes it
    ''' back ByRef. An edit leaves Adult_id as given. A type-5 cloud record follows when
    ''' Cloud_Active is -1.
    ''' </summary>
    Public Sub Save_Data_Online_Pickup_person(person_id As Integer, ByRef Adult_id As Integer, Comments As TextBox, Sms_Options As ComboBox, Mobile_Alternative As CheckBox, Alternative_Mobile As TextBox, Email_Options As ComboBox, Email_Alternative As CheckBox, Alternative_Email As TextBox, pin As String, projector As TextBox)
        Dim row2 As Integer, Comments_text As String, error_location As Integer, Adult_mode_change As Integer
        Dim SmS_Option_1 As Integer, SmS_Person_id_1 As Integer, Email_Option_1 As Integer, Email_Person_id_1 As Integer
        Dim Add_cloud As String

        Try
            Comments_text = Class_Notes_Test(Comments.Text)

            OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
            ' If this person has no settings row yet, the insert path runs.
            If MaxRowSE = -1 Then
                ' With a result other than -1, nothing is added or saved here.
                If get_unique_id(row2, 89) = -1 Then

                    AddRowSE()

                    RowDataSE("person_id", person_id)

                    RowDataSE("Adult_id", row2)

                    RowDataSE("Notes", Comments_text)
                    RowDataSE("PIN", pin)
                    RowDataSE("Pickup_ID", Trim(projector.Text))
                    RowDataSE("Alternative_Mobile", Trim(Alternative_Mobile.Text))
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(1)

                    ' Contact choices are written only when the alternative box is unchecked. A
                    ' checked box leaves these columns unset on insert and unchanged on edit, and
                    ' the cloud record then sends 0 for both.
                    If Mobile_Alternative.Checked = False Then
                        If Sms_Options.SelectedIndex > -1 Then
                            ' Slots 1 and 2 of the selected comboBuild12 entry are the option code
                            ' and the person id; for example, a family mobile entry gives option 1
                            ' and person 0. With nothing selected, both are stored as 0.
                            SmS_Option_1 = ComboItemD12(Sms_Options, 1)
                            SmS_Person_id_1 = ComboItemD12(Sms_Options, 2)

                        Else
                            SmS_Option_1 = 0
                            SmS_Person_id_1 = 0

                        End If

                        RowDataSE("Contact_Mobile_Option", SmS_Option_1)
                        RowDataSE("Contact_Mobile_Person_ID", SmS_Person_id_1)
                    End If
                    RowDataSE("Alternative_Email", Trim(Alternative_Email.Text))
                    If Email_Alternative.Checked = False Then
                        If Email_Options.SelectedIndex > -1 Then
                            Email_Option_1 = ComboItemD12(Email_Options, 1)
                            Email_Person_id_1 = ComboItemD12(Email_Options, 2)

                        Else
                            Email_Option_1 = 0
                            Email_Person_id_1 = 0


                        End If

                        RowDataSE("Contact_Email_Option", Email_Option_1)
                        RowDataSE("Contact_Email_Person_ID", Email_Person_id_1)

                    End If
                    ' Adult_id is assigned before UpdateRowSE and SaveSE, so the caller holds the
                    ' new id even if the save throws.
                    Adult_id = row2

                    UpdateRowSE()

                    Try
                        SaveSE()

                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Else
                ' Edit path: row 0 of the row set opened by person_id is changed in place.
                EditSE("Notes", 0, Comments_text)
                EditSE("PIN", 0, pin)
                EditSE("Pickup_ID", 0, Trim(projector.Text))
                EditSE("Alternative_Mobile", 0, Trim(Alternative_Mobile.Text))
                Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                If Mobile_Alternative.Checked = False Then
                    If Sms_Options.SelectedIndex > -1 Then
                        SmS_Option_1 = ComboItemD12(Sms_Options, 1)
                        SmS_Person_id_1 = ComboItemD12(Sms_Options, 2)

                    Else
                        SmS_Option_1 = 0
                        SmS_Person_id_1 = 0
                    End If

                    EditSE("Contact_Mobile_Option", 0, SmS_Option_1)
                    EditSE("Contact_Mobile_Person_ID", 0, SmS_Person_id_1)
                End If
                EditSE("Alternative_Email", 0, Trim(Alternative_Email.Text))
                If Email_Alternative.Checked = False Then
                    If Email_Options.SelectedIndex > -1 Then
                        Email_Option_1 = ComboItemD12(Email_Options, 1)
                        Email_Person_id_1 = ComboItemD12(Email_Options, 2)

                    Else
                        Email_Option_1 = 0
                        Email_Person_id_1 = 0
                    End If

                    EditSE("Contact_Email_Option", 0, Email_Option_1)
                    EditSE("Contact_Email_Person_ID", 0, Email_Person_id_1)

                End If
                Try
                    SaveSE()

                Catch ex As Exception
                    Throw
                End Try

            End If


            If Cloud_Active = -1 Then
                ' Type-5 record: Adult_id, person_id, PIN, Pickup_ID, alternative mobile and
                ' email, the two alternative flags as True/False, the SMS and email option/person
                ' pairs, notes and stamp.
                Create_Cloud_People_Record("5" & "☺" & Adult_id & "☺" & person_id & "☺" & pin & "☺" & Trim(projector.Text) & "☺" & Trim(Alternative_Mobile.Text) & "☺" & Trim(Alternative_Email.Text) & "☺" & Mobile_Alternative.Checked & "☺" & Email_Alternative.Checked & "☺" & SmS_Option_1 & "☺" & SmS_Person_id_1 & "☺" & Email_Option_1 & "☺" & Email_Person_id_1 & "☺" & Prepare_Comments_For_Cloud(Comments_text) & "☺" & Cloud_Stamp)
            End If

        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Save_Data_Online_Pickup_person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the property dialog for the selected student. Slots 1 to 3 of the ListitemD15 entry
    ''' are read as Student_Id, person_id and Mode, matching lists built by
    ''' Load_Link_Create_Students_Link2. Mode 1 opens the online dialog keyed by person_id, and any
    ''' other mode opens the offline one keyed by Student_Id.
    ''' </summary>
    Public Sub Student_properties(student As ListBox)

        Dim person_id As Integer, Student_Id As Integer, Mode As Integer
        Dim Name_Student As String, error_location As Integer, Given_Name As String, Surname As String

        Try

            ' With nothing selected, a message is shown and the method returns before any slot is
            ' read.
            If student.SelectedIndex = -1 Then
                MsgBox("Please Select a Student first before entering their properties", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If


            Student_Id = ListitemD15(student, 1)
            person_id = ListitemD15(student, 2)
            Mode = ListitemD15(student, 3)

            If Mode = 1 Then
                OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & person_id & ";")
                If MaxRowSV > -1 Then
                    PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                Else
                    ' A person missing from Qry_Registry_Connect_People stops here without opening
                    ' a dialog.
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub

                End If
                ' PassA and pass1 to pass3 are set before ShowDialog and pass3 is read after it,
                ' so they carry values into and out of the modal form.
                pass1 = person_id
                pass3 = 0

                Property_Student_OnLine.ShowDialog()
            Else
                pass1 = Student_Id

                OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & Student_Id & ";")
                If MaxRowSV > -1 Then

                    Given_Name = ViewSV("Given", error_location)
                    Surname = ViewSV("Surname", error_location)

                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub

                End If
                PassA = Given_Name & " " & Surname
                pass2 = 0
                pass3 = 0
                Property_Student_OffLine.ShowDialog()
                ' pass3 set to -1 after the offline dialog is the signal to redraw the entry with
                ' the new name from PassA.
                If pass3 = -1 Then
                    Dim n As Integer
                    n = student.SelectedIndex

                    ' ListBuild15 adds at the end, which is why the code then selects Items.Count
                    ' - 1, so the entry is rebuilt there and moved back. With 5 items and index 2
                    ' selected, removal leaves 4 and the append makes index 4. Insert copies it to
                    ' index 2, giving 6 items, and removing index 5 drops the appended copy,
                    ' leaving 5 items with the new entry at 2.
                    student.Items.RemoveAt(student.SelectedIndex)
                    ListBuild15(student, PassA & " (v)", Student_Id, person_id, Mode)
                    student.SelectedIndex = student.Items.Count - 1

                    student.Items.Insert(n, student.SelectedItem)
                    student.Items.RemoveAt(student.Items.Count - 1)
                    student.SelectedIndex = n
                End If

            End If
        Catch ex As Exception
            Name_Student = ""
            err("Sign In/Out Load Sub - Student_properties", ex, Name_Student)
        End Try
    End Sub
    ''' <summary>
    ''' Pickup version of Student_properties: slots 1 to 3 are Adult_id, person_id and Mode. Online
    ''' adults (Mode 1) pass person_id, the family Surname_id and Adult_id as pass1 to pass3 to
    ''' Property_Pickup_Online. Other adults pass Adult_id to Property_Pickup_Offline and get the
    ''' same in-place redraw when pass3 comes back -1.
    ''' </summary>
    Public Sub Pickup_properties(pickup As ListBox)

        Dim person_id As Integer, Adult_id As Integer, Mode As Integer
        Dim Name_pickup As String, error_location As Integer, Given_Name As String, Surname As String
        Dim Family_Id As Integer


        Try

            If pickup.SelectedIndex = -1 Then
                MsgBox("Please Select a Pickup person first before entering their properties", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If


            Adult_id = ListitemD15(pickup, 1)
            person_id = ListitemD15(pickup, 2)
            Mode = ListitemD15(pickup, 3)

            If Mode = 1 Then
                OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & person_id & ";")
                If MaxRowSV > -1 Then
                    PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                    ' Surname_id from the registry row becomes pass2 for the online dialog.
                    Family_Id = ViewSV("Surname_id", 0)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub

                End If
                pass1 = person_id
                pass2 = Family_Id

                pass3 = Adult_id
                Property_Pickup_Online.ShowDialog()
            Else

                pass1 = Adult_id

                OpenSV("SELECT * FROM [Tbl_Sign_parent_Offline] Where [Adult_Id]=" & Adult_id & ";")
                If MaxRowSV > -1 Then

                    Given_Name = ViewSV("Given", error_location)
                    Surname = ViewSV("Surname", error_location)

                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub

                End If
                PassA = Given_Name & " " & Surname
                pass2 = 0
                pass3 = 0
                Property_Pickup_Offline.ShowDialog()
                If pass3 = -1 Then
                    Dim n As Integer
                    n = pickup.SelectedIndex
                    ' Uses the same append-then-move sequence as Student_properties, so the edited
                    ' entry keeps its old index and selection.
                    pickup.Items.RemoveAt(pickup.SelectedIndex)
                    ListBuild15(pickup, PassA & " (v)", Adult_id, person_id, Mode)
                    pickup.SelectedIndex = pickup.Items.Count - 1
                    pickup.Items.Insert(n, pickup.SelectedItem)
                    pickup.Items.RemoveAt(pickup.Items.Count - 1)
                    pickup.SelectedIndex = n

                End If
            End If
        Catch ex As Exception
            Name_pickup = ""
            err("Sign In/Out Load Sub - Pickup_properties", ex, Name_pickup)
        End Try
    End Sub
    ''' <summary>
    ''' Opens Property_Teacher_Edit for the selected teacher. Slot 1 is used both as the registry
    ''' person_id in the existence check and as pass1, slot 2 goes to pass2 and slot 3 to pass3.
    ''' PassA gets the name from the registry row.
    ''' </summary>
    Public Sub Teacher_properties(Teacher As ListBox)

        Dim person_id As Integer, Teacher_id As Integer
        Dim Name_Teacher As String, error_location As Integer

        Try

            If Teacher.SelectedIndex = -1 Then
                MsgBox("Please Select a Teacher first before entering their properties", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If


            Teacher_id = ListitemD15(Teacher, 1)
            person_id = ListitemD15(Teacher, 3)


            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & Teacher_id & ";")
            If MaxRowSV > -1 Then
                PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                Dim Family_Id As Integer = ViewSV("Surname_id", 0)
            Else
                MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            pass1 = Teacher_id
            pass2 = ListitemD15(Teacher, 2)
            pass3 = person_id

            Property_Teacher_Edit.ShowDialog()

        Catch ex As Exception
            Name_Teacher = ""
            err("Sign In/Out Load Sub - Teacher_properties", ex, Name_Teacher)
        End Try
    End Sub

    ''' <summary>
    ''' Creates or updates the tbl_Sign_Teacher row for person_id with notes and SMS/email contact
    ''' choices, following the same pattern as the online pickup save. A new row takes Teacher_Id
    ''' from get_unique_id with 91 and returns it ByRef; an edit leaves teacher_id as given. A
    ''' type-11 cloud record follows when Cloud_Active is -1.
    ''' </summary>
    Public Sub Save_Data_Teacher_person(person_id As Integer, ByRef teacher_id As Integer, Comments As TextBox, Sms_Options As ComboBox, Mobile_Alternative As CheckBox, Alternative_Mobile As TextBox, Email_Options As ComboBox, Email_Alternative As CheckBox, Alternative_Email As TextBox)
        Dim row2 As Integer, Comments_text As String, error_location As Integer, Adult_mode_change As Integer
        Dim SmS_Option_1 As Integer, SmS_Person_id_1 As Integer, Email_Option_1 As Integer, Email_Person_id_1 As Integer
        Dim Add_cloud As String

        Try
            Comments_text = Class_Notes_Test(Comments.Text)

            ' The row is found by person_id here, while Load_Data_Teacher reads by Teacher_id.
            OpenSE("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & person_id & ";")
            If MaxRowSE = -1 Then
                If get_unique_id(row2, 91) = -1 Then

                    AddRowSE()

                    RowDataSE("Teacher_Id", row2)
                    RowDataSE("person_id", person_id)
                    RowDataSE("Notes", Comments_text)
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(1)
                    RowDataSE("Alternative_Mobile", Trim(Alternative_Mobile.Text))
                    ' An unchecked alternative means the combo's option/person pair is stored, or
                    ' 0 and 0 when nothing is selected.
                    If Mobile_Alternative.Checked = False Then
                        If Sms_Options.SelectedIndex > -1 Then
                            SmS_Option_1 = ComboItemD12(Sms_Options, 1)
                            SmS_Person_id_1 = ComboItemD12(Sms_Options, 2)

                        Else
                            SmS_Option_1 = 0
                            SmS_Person_id_1 = 0

                        End If

                        RowDataSE("Contact_Mobile_Option", SmS_Option_1)
                        RowDataSE("Contact_Mobile_Person_ID", SmS_Person_id_1)
                    End If
                    RowDataSE("Alternative_Email", Trim(Alternative_Email.Text))
                    If Email_Alternative.Checked = False Then
                        If Email_Options.SelectedIndex > -1 Then
                            Email_Option_1 = ComboItemD12(Email_Options, 1)
                            Email_Person_id_1 = ComboItemD12(Email_Options, 2)

                        Else
                            Email_Option_1 = 0
                            Email_Person_id_1 = 0


                        End If

                        RowDataSE("Contact_Email_Option", Email_Option_1)
                        RowDataSE("Contact_Email_Person_ID", Email_Person_id_1)

                    End If
                    UpdateRowSE()
                    ' teacher_id is assigned after UpdateRowSE but before SaveSE, so the caller
                    ' holds the new id even if the save throws.
                    teacher_id = row2

                    Try
                        SaveSE()

                    Catch ex As Exception
                        Throw
                    End Try
                End If

            Else


                EditSE("Notes", 0, Comments_text)
                Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)

                EditSE("Alternative_Mobile", 0, Trim(Alternative_Mobile.Text))
                If Mobile_Alternative.Checked = False Then
                    If Sms_Options.SelectedIndex > -1 Then
                        SmS_Option_1 = ComboItemD12(Sms_Options, 1)
                        SmS_Person_id_1 = ComboItemD12(Sms_Options, 2)

                    Else
                        SmS_Option_1 = 0
                        SmS_Person_id_1 = 0

                    End If

                    EditSE("Contact_Mobile_Option", 0, SmS_Option_1)
                    EditSE("Contact_Mobile_Person_ID", 0, SmS_Person_id_1)
                End If
                EditSE("Alternative_Email", 0, Trim(Alternative_Email.Text))
                If Email_Alternative.Checked = False Then
                    If Email_Options.SelectedIndex > -1 Then
                        Email_Option_1 = ComboItemD12(Email_Options, 1)
                        Email_Person_id_1 = ComboItemD12(Email_Options, 2)

                    Else
                        Email_Option_1 = 0
                        Email_Person_id_1 = 0


                    End If

                    EditSE("Contact_Email_Option", 0, Email_Option_1)
                    EditSE("Contact_Email_Person_ID", 0, Email_Person_id_1)

                End If
                Try
                    SaveSE()

                Catch ex As Exception
                    Throw
                End Try

            End If
            If Cloud_Active = -1 Then
                ' Type-11 record: teacher_id, person_id, alternative mobile and email, the two
                ' flags, the two option/person pairs, notes and stamp.
                Create_Cloud_People_Record("11" & "☺" & teacher_id & "☺" & person_id & "☺" & Trim(Alternative_Mobile.Text) & "☺" & Trim(Alternative_Email.Text) & "☺" & Mobile_Alternative.Checked & "☺" & Email_Alternative.Checked & "☺" & SmS_Option_1 & "☺" & SmS_Person_id_1 & "☺" & Email_Option_1 & "☺" & Email_Person_id_1 & "☺" & Prepare_Comments_For_Cloud(Comments_text) & "☺" & Cloud_Stamp)
            End If
            ' The flag is set only after the save and the cloud step, so an exception in either
            ' leaves it as it was.
            CRM_Teacher_Properties_Change = -1
        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Save_Data_Teacher_person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' When Image_Change is -1, replaces or removes the portrait file Portrait_Path &amp; person_id
    ''' &amp; '.jpg' and mirrors the change to the cloud when Cloud_Active is -1. It calls
    ''' Cloud_Porait_Change_Update first and sets pass15 and CRM_Student_Portrait_Change to -1.
    ''' </summary>
    Public Sub Save_Data_Pickup_person_image(person_id As Integer, Image_Change As Integer, Preview_image As PictureBox)

        Try


            ' Any other Image_Change value leaves both the files and the cloud untouched.
            If Image_Change = -1 Then

                Cloud_Porait_Change_Update()

                pass15 = -1
                CRM_Student_Portrait_Change = -1
                ' The old file is deleted first because File.Copy without the overwrite flag
                ' throws when the target exists. As a result, the old portrait is gone even if no
                ' new image is staged.
                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & person_id & ".jpg")
                End If
                ' With no image in the preview, nothing is written locally and only the cloud copy
                ' is deleted, as kind 1 keyed by person_id.
                If Preview_image.Image Is Nothing Then
                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(1, person_id)

                Else
                    ' The new picture must already be staged as Asset_Image_Temp.jpg under
                    ' local_setting_path. It is copied to the portrait name and the staging file
                    ' is deleted, so a later save cannot pick it up again.
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & person_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        ' The cloud upload reads the new local file, so it runs only after the
                        ' copy.
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(1, Portrait_Path & person_id & ".jpg", person_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Pickup_person_image", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Teacher portrait save: the same delete-then-copy steps on Portrait_Path &amp; person_id
    ''' &amp; '.jpg' with cloud kind 1, setting pass15 but not CRM_Student_Portrait_Change.
    ''' </summary>
    Public Sub Save_Data_Teacher_image(person_id As Integer, Image_Change As Integer, Preview_image As PictureBox)


        Try


            If Image_Change = -1 Then

                Cloud_Porait_Change_Update()
                pass15 = -1
                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & person_id & ".jpg")
                End If

                If Preview_image.Image Is Nothing Then

                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(1, person_id)

                Else
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & person_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(1, Portrait_Path & person_id & ".jpg", person_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Teacher_image", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Offline student portraits use the SnS_ prefix, so id 42 becomes Portrait_Path &amp;
    ''' 'SnS_42.jpg', and use cloud kind 2 keyed by Student_id. The other steps match the pickup
    ''' image save.
    ''' </summary>
    Public Sub Save_Data_Offline_Student_person_image(Student_id As Integer, Image_Change As Integer, Preview_image As PictureBox)

        Try


            If Image_Change = -1 Then

                Cloud_Porait_Change_Update()
                pass15 = -1
                CRM_Student_Portrait_Change = -1
                If System.IO.File.Exists(Portrait_Path & "SnS_" & Student_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & "SnS_" & Student_id & ".jpg")
                End If
                If Preview_image.Image Is Nothing Then
                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(2, Student_id)

                Else
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & "SnS_" & Student_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(2, Portrait_Path & "SnS_" & Student_id & ".jpg", Student_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Offline_Student_person_image", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Online student portrait: the person_id file name and cloud kind 1, with pass15 and
    ''' CRM_Student_Portrait_Change set to -1.
    ''' </summary>
    Public Sub Save_Data_Online_Student_person_image(person_id As Integer, Image_Change As Integer, Preview_image As PictureBox)
        Try


            If Image_Change = -1 Then

                Cloud_Porait_Change_Update()
                pass15 = -1
                CRM_Student_Portrait_Change = -1
                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & person_id & ".jpg")
                End If

                If Preview_image.Image Is Nothing Then

                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(1, person_id)

                Else
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & person_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(1, Portrait_Path & person_id & ".jpg", person_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Online_Student_person_image", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Same file and cloud steps as Save_Data_Teacher_image, but without calling
    ''' Cloud_Porait_Change_Update.
    ''' </summary>
    Public Sub Save_Data_Teacher_person_image(person_id As Integer, Image_Change As Integer, Preview_image As PictureBox)
        Try


            If Image_Change = -1 Then

                pass15 = -1

                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & person_id & ".jpg")
                End If
                If Preview_image.Image Is Nothing Then


                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(1, person_id)

                Else
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & person_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(1, Portrait_Path & person_id & ".jpg", person_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Teacher_person_image", ex, Add_cloud)
        End Try
    End Sub
    ''' <summary>
    ''' Offline pickup portraits use the SnP_ prefix and cloud kind 3 keyed by Adult_id;
    ''' CRM_Student_Portrait_Change is not set here.
    ''' </summary>
    Public Sub Save_Data_Offline_Pickup_person_image(Adult_id As Integer, Image_Change As Integer, Preview_image As PictureBox)


        Try

            If Image_Change = -1 Then

                Cloud_Porait_Change_Update()
                pass15 = -1
                If System.IO.File.Exists(Portrait_Path & "SnP_" & Adult_id & ".jpg") Then
                    System.IO.File.Delete(Portrait_Path & "SnP_" & Adult_id & ".jpg")
                End If
                If Preview_image.Image Is Nothing Then

                    If Cloud_Active = -1 Then Class_Room_Portrait_Delete(3, Adult_id)

                Else
                    If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                        System.IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & "SnP_" & Adult_id & ".jpg")
                        System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        If Cloud_Active = -1 Then Class_Room_Portrait_Add(3, Portrait_Path & "SnP_" & Adult_id & ".jpg", Adult_id)
                    End If

                End If
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Save_Data_Offline_Pickup_person_image", ex, Add_cloud)
        End Try

    End Sub


    ''' <summary>
    ''' If Portrait_Path &amp; person_id &amp; '.jpg' exists, shows it, passing grayscale through to
    ''' load_Link_preview_Image, and enables the delete button. Without the file, the preview is
    ''' hidden and delete is disabled.
    ''' </summary>
    Public Sub Load_Data_Pickup_person_Image(person_id As Integer, Preview_image As PictureBox, btn_delete As Button, Optional grayscale As Integer = 0)
        Dim document_full As String

        Try
            document_full = Portrait_Path & person_id & ".jpg"
            If System.IO.File.Exists(document_full) Then
                load_Link_preview_Image(Preview_image, document_full, grayscale)
                Preview_image.Visible = True
                btn_delete.Enabled = True
            Else
                Preview_image.Visible = False
                btn_delete.Enabled = False
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Load_Data_Pickup_person_Image", ex, Add_cloud)
        End Try
    End Sub
    ''' <summary>
    ''' Teacher version, using the same person_id file name as online people and no grayscale.
    ''' </summary>
    Public Sub Load_Data_Teacher_Image(person_id As Integer, Preview_image As PictureBox, btn_delete As Button)
        Dim document_full As String

        Try
            document_full = Portrait_Path & person_id & ".jpg"
            If System.IO.File.Exists(document_full) Then
                load_Link_preview_Image(Preview_image, document_full, 0)
                Preview_image.Visible = True
                btn_delete.Enabled = True
            Else
                Preview_image.Visible = False
                btn_delete.Enabled = False
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Load_Data_Teacher_Image", ex, Add_cloud)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the SnS_ file written by Save_Data_Offline_Student_person_image; person_id here is the
    ''' offline Student_id.
    ''' </summary>
    Public Sub Load_Data_Offline_Student_person_Image(person_id As Integer, Preview_image As PictureBox, btn_delete As Button)
        Dim document_full As String

        Try
            document_full = Portrait_Path & "SnS_" & person_id & ".jpg"
            If System.IO.File.Exists(document_full) Then
                load_Link_preview_Image(Preview_image, document_full, 0)
                Preview_image.Visible = True
                btn_delete.Enabled = True
            Else
                Preview_image.Visible = False
                btn_delete.Enabled = False
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Load_Data_Offline_Student_person_Image", ex, Add_cloud)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the SnP_ file written by Save_Data_Offline_Pickup_person_image; person_id here is the
    ''' offline Adult_id.
    ''' </summary>
    Public Sub Load_Data_Offline_Pickup_person_Image(person_id As Integer, Preview_image As PictureBox, btn_delete As Button)
        Dim document_full As String

        Try

            document_full = Portrait_Path & "SnP_" & person_id & ".jpg"
            If System.IO.File.Exists(document_full) Then
                load_Link_preview_Image(Preview_image, document_full, 0)
                Preview_image.Visible = True
                btn_delete.Enabled = True
            Else
                Preview_image.Visible = False
                btn_delete.Enabled = False
            End If

        Catch ex As Exception
            Dim Add_cloud As String = ""
            err("Sign In/Out Load Sub - Load_Data_Offline_Pickup_person_Image", ex, Add_cloud)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the offline student form from tbl_Sign_Student_Offline for the given Student_id. Every
    ''' text box and flag is cleared first, so a missing row leaves a blank form rather than the
    ''' previous student's data. The added-date picker is not reset.
    ''' </summary>
    Public Sub Load_Data_Offline_Student_Person(person_id As Integer, Surname As TextBox, Given As TextBox, Student_title As ComboBox, Student_Birthdate As TextBox, phone As TextBox, Mobile As TextBox, Email As TextBox, Comments As TextBox, street As TextBox, suburb As TextBox, post As TextBox, added_date As DateTimePicker, Custody_Alert As CheckBox, Protection As CheckBox, Violence As CheckBox, Medical As CheckBox)
        Dim dblDate As String, added_temp As Integer, Add_cloud As String

        Try

            Surname.Text = ""
            Given.Text = ""
            phone.Text = ""
            Student_title.Text = ""
            Student_Birthdate.Text = ""
            Mobile.Text = ""
            Email.Text = ""
            Comments.Text = ""
            street.Text = ""
            suburb.Text = ""
            post.Text = ""
            Student_title.Text = ""
            Student_Birthdate.Text = ""


            Custody_Alert.Checked = False
            Protection.Checked = False
            Violence.Checked = False
            Medical.Checked = False

            ' person_id is matched against the Student_id column here.
            OpenSV("SELECT * FROM [tbl_Sign_Student_Offline] Where [Student_id]=" & person_id & ";")
            If MaxRowSV > -1 Then

                Surname.Text = ViewSV("Surname", 0)
                Given.Text = ViewSV("Given", 0)
                Student_title.Text = ViewSV("Title", 0)
                ' Reverses the save rule by replacing the last four characters, so '12/05/1800'
                ' becomes '12/05/XXXX'. Any formatted date containing 1800 gets this treatment.
                dblDate = Date_Short_Time(ViewSV("BirthDate", 0))
                If InStr(1, dblDate, "1800") > 0 Then dblDate = Left1(dblDate, Len(dblDate) - 4) & "XXXX"
                Student_Birthdate.Text = dblDate
                phone.Text = ViewSV("Phone", 0)
                Mobile.Text = ViewSV("Mobile", 0)
                Email.Text = ViewSV("email", 0)
                Comments.Text = ViewSV("Notes", 0)
                street.Text = ViewSV("Street", 0)
                suburb.Text = ViewSV("Suburb", 0)
                post.Text = ViewSV("post", 0)
                Custody_Alert.Checked = ViewSV("Custody_Alert", 0)
                Protection.Checked = ViewSV("Protection_order", 0)
                Violence.Checked = ViewSV("Family_Violence", 0)
                Medical.Checked = ViewSV("Medical", 0)


                ' A failed assignment, such as a value the picker cannot hold, is ignored, so the
                ' rest of the load stands and the picker keeps its previous value.
                Try
                    added_date.Value = ViewSV("added", added_temp)
                Catch ex As Exception

                End Try


            End If


        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Load_Data_Offline_Student_Person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the offline pickup form from tbl_Sign_Parent_Offline by Adult_id. Pickup_ID goes to
    ''' the projector box and PIN is returned ByRef; both are cleared first, so a missing row gives
    ''' empty values.
    ''' </summary>
    Public Sub Load_Data_Offline_Pickup_Person(person_id As Integer, Surname As TextBox, Given As TextBox, Pickup_title As ComboBox, Phone As TextBox, Mobile As TextBox, Email As TextBox, ByRef PIN As String, Comments As TextBox, street As TextBox, suburb As TextBox, post As TextBox, added_date As DateTimePicker, projector As TextBox)
        Dim added_temp As Integer, Add_cloud As String

        Try
            projector.Text = ""
            Surname.Text = ""
            Given.Text = ""
            Phone.Text = ""
            Mobile.Text = ""
            Email.Text = ""
            PIN = ""
            Comments.Text = ""
            street.Text = ""
            suburb.Text = ""
            post.Text = ""
            Pickup_title.Text = ""

            ' person_id is matched against the Adult_id column here.
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & person_id & ";")
            If MaxRowSV > -1 Then
                projector.Text = ViewSV("Pickup_ID", 0)
                Surname.Text = ViewSV("Surname", 0)
                Given.Text = ViewSV("Given", 0)
                Pickup_title.Text = ViewSV("title", 0)
                Phone.Text = ViewSV("Phone", 0)
                Mobile.Text = ViewSV("Mobile", 0)
                Email.Text = ViewSV("email", 0)
                Comments.Text = ViewSV("Notes", 0)
                PIN = ViewSV("PIN", 0)
                street.Text = ViewSV("Street", 0)
                suburb.Text = ViewSV("Suburb", 0)
                post.Text = ViewSV("post", 0)
                Try
                    added_date.Value = ViewSV("added", added_temp)
                Catch ex As Exception

                End Try

            End If


        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Load_Data_Offline_Pickup_Person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the online pickup settings for person_id. With a saved row, notes, PIN and Pickup_ID
    ''' are shown. Each contact choice is either the alternative text (box checked, combo disabled)
    ''' or the combo entry whose option/person pair matches the stored one. With no row,
    ''' Find_Sign_SmS_Mobile_Preffered supplies default pairs. The combos must already be filled by
    ''' load_Pickup_SMS_List and load_Pickup_Email_List, or nothing can be selected.
    ''' </summary>
    Public Sub Load_Data_Online_Pickup_Person(person_id As Integer, comments As TextBox, Sms_Options As ComboBox, Mobile_Alternative As CheckBox, Alternative_Mobile As TextBox, Email_Options As ComboBox, Email_Alternative As CheckBox, Alternative_Email As TextBox, ByRef PIN As String, projector As TextBox)
        Dim person_id_temp As String, Add_cloud As String
        Dim SmS_Option_1 As Integer, SmS_Person_id_1 As Integer, m2 As Integer
        Dim Email_Option_1 As Integer, Email_Person_id_1 As Integer

        Try
            projector.Text = ""
            comments.Text = ""
            PIN = ""
            Alternative_Mobile.Text = ""
            Alternative_Email.Text = ""
            Mobile_Alternative.Checked = False
            Email_Alternative.Checked = False


            ' Clearing the selections first means an unmatched pair leaves the combo with nothing
            ' selected.
            Sms_Options.SelectedIndex = -1
            Email_Options.SelectedIndex = -1


            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
            If MaxRowSV > -1 Then
                comments.Text = ViewSV("Notes", 0)
                PIN = ViewSV("PIN", 0)
                person_id_temp = ViewSV("Pickup_ID", 0)
                projector.Text = ViewSV("Pickup_ID", 0)
                Alternative_Mobile.Text = ViewSV("Alternative_Mobile", 0)

                ' A non-empty alternative mobile takes precedence over the stored combo choice,
                ' which is then not read.
                If Len(Alternative_Mobile.Text) > 0 Then
                    Mobile_Alternative.Checked = True
                    Sms_Options.Enabled = False
                Else
                    Sms_Options.Enabled = True
                    Mobile_Alternative.Checked = False


                    SmS_Option_1 = ViewSV("Contact_Mobile_Option", 0)
                    SmS_Person_id_1 = ViewSV("Contact_Mobile_Person_ID", 0)

                    For k42 = 0 To Sms_Options.Items.Count - 1
                        ' Both slots must match: option 3 with person 57 selects that person's
                        ' personal mobile, while option 1 with person 0 selects the family mobile.
                        If ComboItemD12(Sms_Options, 1, k42) = SmS_Option_1 AndAlso ComboItemD12(Sms_Options, 2, k42) = SmS_Person_id_1 Then
                            Sms_Options.SelectedIndex = k42
                            Exit For
                        End If
                    Next
                End If

                Alternative_Email.Text = ViewSV("Alternative_Email", 0)

                If Len(Alternative_Email.Text) > 0 Then
                    Email_Alternative.Checked = True
                    Email_Options.Enabled = False
                Else
                    Email_Options.Enabled = True
                    Email_Alternative.Checked = False

                    Email_Option_1 = ViewSV("Contact_Email_Option", 0)
                    Email_Person_id_1 = ViewSV("Contact_Email_Person_ID", 0)

                    For k42 = 0 To Email_Options.Items.Count - 1
                        If ComboItemD12(Email_Options, 1, k42) = Email_Option_1 AndAlso ComboItemD12(Email_Options, 2, k42) = Email_Person_id_1 Then
                            Email_Options.SelectedIndex = k42
                            Exit For
                        End If
                    Next
                End If
            Else
                ' The default pairs are matched the same way, but the Enabled state of the combos
                ' is not changed on this path.
                Find_Sign_SmS_Mobile_Preffered(person_id, SmS_Option_1, SmS_Person_id_1, Email_Option_1, Email_Person_id_1)
                For k42 = 0 To Sms_Options.Items.Count - 1
                    If ComboItemD12(Sms_Options, 1, k42) = SmS_Option_1 AndAlso ComboItemD12(Sms_Options, 2, k42) = SmS_Person_id_1 Then
                        Sms_Options.SelectedIndex = k42
                        Exit For
                    End If
                Next

                For k42 = 0 To Email_Options.Items.Count - 1
                    If ComboItemD12(Email_Options, 1, k42) = Email_Option_1 AndAlso ComboItemD12(Email_Options, 2, k42) = Email_Person_id_1 Then
                        Email_Options.SelectedIndex = k42
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Load_Data_Online_Pickup_Person", ex, Add_cloud)
        End Try

    End Sub
    ''' <summary>
    ''' Teacher counterpart of Load_Data_Online_Pickup_Person, keyed by Teacher_id. With no row, the
    ''' controls stay cleared, since there is no default lookup.
    ''' </summary>
    Public Sub Load_Data_Teacher(Teacher_Id As Integer, comments As TextBox, Sms_Options As ComboBox, Mobile_Alternative As CheckBox, Alternative_Mobile As TextBox,
                                    Email_Options As ComboBox, Email_Alternative As CheckBox, Alternative_Email As TextBox)
        Dim SmS_Option_1 As Integer, SmS_Person_id_1 As Integer, Add_cloud As String
        Dim Email_Option_1 As Integer, Email_Person_id_1 As Integer

        Try


            comments.Text = ""
            Alternative_Mobile.Text = ""
            Alternative_Email.Text = ""
            Mobile_Alternative.Checked = False
            Email_Alternative.Checked = False
            Sms_Options.SelectedIndex = -1
            Email_Options.SelectedIndex = -1


            ' Read by Teacher_id, while Save_Data_Teacher_person finds its row by person_id.
            OpenSV("SELECT * FROM [tbl_Sign_Teacher] Where [Teacher_id]=" & Teacher_Id & ";")
            If MaxRowSV > -1 Then
                comments.Text = ViewSV("Notes", 0)
                Alternative_Mobile.Text = ViewSV("Alternative_Mobile", 0)

                If Len(Alternative_Mobile.Text) > 0 Then
                    Mobile_Alternative.Checked = True
                    Sms_Options.Enabled = False
                Else
                    Sms_Options.Enabled = True
                    Mobile_Alternative.Checked = False


                    SmS_Option_1 = ViewSV("Contact_Mobile_Option", 0)
                    SmS_Person_id_1 = ViewSV("Contact_Mobile_Person_ID", 0)

                    For k42 = 0 To Sms_Options.Items.Count - 1
                        If ComboItemD12(Sms_Options, 1, k42) = SmS_Option_1 AndAlso ComboItemD12(Sms_Options, 2, k42) = SmS_Person_id_1 Then
                            Sms_Options.SelectedIndex = k42
                            Exit For
                        End If
                    Next
                End If

                Alternative_Email.Text = ViewSV("Alternative_Email", 0)

                If Len(Alternative_Email.Text) > 0 Then
                    Email_Alternative.Checked = True
                    Email_Options.Enabled = False
                Else
                    Email_Options.Enabled = True
                    Email_Alternative.Checked = False

                    Email_Option_1 = ViewSV("Contact_Email_Option", 0)
                    Email_Person_id_1 = ViewSV("Contact_Email_Person_ID", 0)

                    For k42 = 0 To Email_Options.Items.Count - 1
                        If ComboItemD12(Email_Options, 1, k42) = Email_Option_1 AndAlso ComboItemD12(Email_Options, 2, k42) = Email_Person_id_1 Then
                            Email_Options.SelectedIndex = k42
                            Exit For
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            Add_cloud = ""
            err("Sign In/Out Load Sub - Load_Data_Teacher", ex, Add_cloud)
        End Try

    End Sub

    ''' <summary>
    ''' Fills Sms_list with the numbers of a family group from Qry_Sms_Main_Menu_Group. Each entry
    ''' stores an option code, a person id and the number through comboBuild12: 1 is the family
    ''' mobile and 2 the family phone (person 0), 3 is a personal mobile and 4 a business phone (the
    ''' row's Person_ID). These are the pairs the load and save methods match and store.
    ''' </summary>
    Public Sub load_Pickup_SMS_List(Sms_list As ComboBox, Family_id As Integer)

        Dim one_only As Integer, No_Mobile As String, other_surname As String, surname As String, person_name As String
        Try
            Sms_list.Items.Clear()
            ' Family_id is matched against Surname_Id; a family with no rows leaves the combo
            ' empty.
            OpenSV("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [Surname_Id]=" & Family_id & ";")
            one_only = 0

            For k42 = 0 To MaxRowSV
                ' Family-level numbers come from the first row only, because one_only is set to -1
                ' after it; later rows add only personal and business numbers.
                If one_only = 0 Then
                    No_Mobile = ViewSV("Family_Mobile", k42)
                    If Len(No_Mobile) > 0 Then
                        comboBuild12(Sms_list, "Family Mobile (" & No_Mobile & ")", 1, 0, No_Mobile)
                    End If
                    No_Mobile = ViewSV("Phone", k42)
                    If Len(No_Mobile) > 0 Then
                        comboBuild12(Sms_list, "Family Phone (" & No_Mobile & ")", 2, 0, No_Mobile)
                    End If
                    one_only = -1

                End If
                No_Mobile = ViewSV("Mobile_Phone", k42)
                If Len(No_Mobile) > 0 Then
                    ' The surname shown is Other_Surname unless it is empty or Surname_hidden is
                    ' non-zero, in which case Surname is used. For example, Other_Surname 'B'
                    ' shows as 'B' when Surname_hidden is 0, and Surname is shown when it is 1.
                    other_surname = ViewSV("Other_Surname", k42)
                    If Len(other_surname) > 0 Then
                        If ViewSV("Surname_hidden", k42) <> 0 Then
                            other_surname = ViewSV("Surname", k42)
                        End If
                    Else
                        other_surname = ViewSV("Surname", k42)
                    End If
                    person_name = ViewSV("Name", k42)
                    ' The label reads the name, the surname, 'Personal Mobile' and the number in
                    ' brackets, and the entry stores option 3 with the row's Person_ID.
                    comboBuild12(Sms_list, person_name & " " & other_surname & " " & "Personal Mobile" & " (" & No_Mobile & ")", 3, ViewSV("Person_ID", k42), No_Mobile)

                End If
                ' Business numbers use option 4 with the same surname rule.
                No_Mobile = ViewSV("Business_Phone", k42)
                If Len(No_Mobile) > 0 Then
                    other_surname = ViewSV("Other_Surname", k42)
                    If Len(other_surname) > 0 Then
                        If ViewSV("Surname_hidden", k42) <> 0 Then
                            other_surname = ViewSV("Surname", k42)
                        End If
                    Else
                        other_surname = ViewSV("Surname", k42)
                    End If
                    person_name = ViewSV("Name", k42)
                    comboBuild12(Sms_list, person_name & " " & other_surname & " " & "Business Phone" & " (" & No_Mobile & ")", 4, ViewSV("Person_ID", k42), No_Mobile)

                End If

            Next


        Catch ex As Exception
            surname = ""
            err("Sign In/Out Load Sub - load_Pickup_SMS_List", ex, surname)
        End Try
    End Sub
    ''' <summary>
    ''' Email counterpart of load_Pickup_SMS_List: option 1 is the family email from the first row,
    ''' and options 3 and 4 are personal and business emails per person. There is no option 2.
    ''' </summary>
    Public Sub load_Pickup_Email_List(Email_List As ComboBox, Family_id As Integer)
        Dim other_surname As String, one_only As Integer, surname As String, each_email As String, given_name As String

        Try
            Email_List.Items.Clear()
            OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [Surname_Id]=" & Family_id & ";")
            one_only = 0
            For k42 = 0 To MaxRowSV

                ' one_only keeps the family email to a single entry even when the group has
                ' several rows.
                If one_only = 0 Then
                    each_email = ViewSV("Family_email", k42)
                    If Len(each_email) > 0 Then
                        comboBuild12(Email_List, "Family Email (" & each_email & ")", 1, 0, each_email)
                    End If

                    one_only = -1

                End If
                each_email = ViewSV("Personal_email", k42)
                If Len(each_email) > 0 Then
                    ' Uses the same surname rule as the SMS list: Other_Surname unless it is empty
                    ' or Surname_hidden is non-zero.
                    other_surname = ViewSV("Other_Surname", k42)
                    If Len(other_surname) > 0 Then
                        If ViewSV("Surname_hidden", k42) <> 0 Then
                            other_surname = ViewSV("Surname", k42)
                        End If
                    Else
                        other_surname = ViewSV("Surname", k42)
                    End If
                    given_name = ViewSV("Name", k42)
                    comboBuild12(Email_List, given_name & " " & other_surname & " " & "Personal Email" & " (" & each_email & ")", 3, ViewSV("Person_ID", k42), each_email)

                End If

                ' Business emails use option 4 and the row's Person_ID.
                each_email = ViewSV("Business_email", k42)
                If Len(each_email) > 0 Then
                    other_surname = ViewSV("Other_Surname", k42)
                    If Len(other_surname) > 0 Then
                        If ViewSV("Surname_hidden", k42) <> 0 Then
                            other_surname = ViewSV("Surname", k42)
                        End If
                    Else
                        other_surname = ViewSV("Surname", k42)
                    End If
                    given_name = ViewSV("Name", k42)
                    comboBuild12(Email_List, given_name & " " & other_surname & " " & "Business Email" & " (" & each_email & ")", 4, ViewSV("Person_ID", k42), each_email)

                End If

            Next


        Catch ex As Exception
            surname = ""
            err("Sign In/Out Load Sub - load_Pickup_Email_List", ex, surname)
        End Try
    End Sub


End Module
