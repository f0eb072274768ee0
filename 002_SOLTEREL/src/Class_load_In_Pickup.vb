''' <summary>
''' Fills list boxes and grids for the sign-in screens: the pickup people for a student, the
''' students for a pickup person, filtered class lists, and SMS or email recipient grids for
''' students' pickups, for students and for teachers. Each loader runs one or two named queries
''' through the shared DB_Family_View_Single views and copies the rows into a local DataTable with
''' Surname, Name, id, Person_Id and Mode columns. Mode is 1 for online and 2 for offline, where the
''' name also gets " (v)". The loader then sorts the table's DefaultView and writes the list items
''' from it. The Find_Current_* helpers read one contact field from the DtsetMV0 tables or through
''' LRow3, LRow4 and LRow6, so the recipient loaders open those views before calling them.
''' Email_Sms_Switch is raised to -1 only around calls into Sign_load_Pickup_People, so that the
''' pickup list comes back in the five-value layout the recipient loaders read.
''' </summary>
Module Class_load_In_Pickup
    ''' <summary>
    ''' Set to -1 by the SMS and email loaders only for the length of their call into
    ''' Sign_load_Pickup_People, then put back to 0. While it is -1, pickup items are built with
    ''' ListBuild5, holding ids, mode, given name and surname, instead of ListBuild15.
    ''' </summary>
    Private Email_Sms_Switch As Integer

    ''' <summary>
    ''' Lists the adults who may collect student id. mode 1 reads the two online-student queries and
    ''' any other value reads the two offline-student queries. In each pair the first query gives
    ''' online adults (Name, person_id, mode 1) and the second gives offline adults (Given plus "
    ''' (v)", person id 0, mode 2). Rows are sorted by surname then name, and each Adult_Id is
    ''' listed once. sw2 = -1, or the module switch, selects the five-value item layout.
    ''' surname_Switch = -1 takes the surname from Find_Run_Code_Surname.
    ''' </summary>
    Public Sub Sign_load_Pickup_People(ByVal id As Integer, ByVal mode As Integer, ByVal Pickup As ListBox, ByVal label1 As Label, Optional ByVal sw2 As Integer = 0, Optional ByVal surname_Switch As Integer = 0)
        Dim sql As String
        Dim SQ As String
        Dim i As Integer
        Dim rdr As System.Data.DataRowView
        Dim fs As Integer
        Try
            'load with people attached to student only, only load pickups once

            sql = "" : SQ = ""
            ' Cleared before any query runs, so the list never mixes this student's pickups with
            ' the previous student's.
            Pickup.Items.Clear()
            ' One table gathers the rows from both queries so a single sort covers online and
            ' offline adults together. Adult_Id is held as text here.
            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Adult_Id", GetType(String))
            tbl.Columns.Add("Person_Id", GetType(String))
            tbl.Columns.Add("Mode", GetType(Integer))

            If mode = 1 Then 'online
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Online] Where [Student_id]=" & id & ";")
                If MaxRowSV5 > -1 Then
                    ' The loop runs from row 0 to MaxRowSV5, so the guard above skips it when
                    ' MaxRowSV5 is -1.
                    For fromid As Integer = 0 To MaxRowSV5

                        ' With surname_Switch = -1, SQ is used as the surname after calling
                        ' Find_Run_Code_Surname with SQ, the row index and 2, rather than reading
                        ' the Surname column.
                        If surname_Switch = -1 Then
                            Call Find_Run_Code_Surname(SQ, fromid, 2)
                        Else
                            SQ = ViewSV5("Surname", fromid)

                        End If

                        ' The trailing space after the surname makes the later drw(0) & drw(1)
                        ' read as surname then name. For example, Surname "Lee" and Name "Ann"
                        ' give "Lee Ann". The space is also part of the sorted value.
                        tbl.Rows.Add(SQ & " ", ViewSV5("Name", fromid), ViewSV5("adult_id", fromid), ViewSV5("person_id", fromid), 1)

                    Next
                End If


                ' Offline adults of the same online student have no person id, so 0 is stored,
                ' mode 2 is used and " (v)" marks the name; Given "Ann" shows as "Ann (v)".
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Offline] Where [Student_id]=" & id & ";")
                If MaxRowSV5 > -1 Then
                    For fromid As Integer = 0 To MaxRowSV5
                        If surname_Switch = -1 Then
                            Call Find_Run_Code_Surname(SQ, fromid, 2)

                        Else
                            SQ = ViewSV5("Surname", fromid)

                        End If


                        tbl.Rows.Add(SQ & " ", ViewSV5("Given", fromid) & " (v)", ViewSV5("adult_id", fromid), 0, 2)

                    Next
                End If

            Else 'offline
                ' The same pair of reads for an offline student. The columns copied match the
                ' online branch, so the item layout does not depend on mode.
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Online] Where [Student_id]=" & id & ";")


                If MaxRowSV5 > -1 Then
                    For fromid As Integer = 0 To MaxRowSV5


                        If surname_Switch = -1 Then
                            Call Find_Run_Code_Surname(SQ, fromid, 2)

                        Else
                            SQ = ViewSV5("Surname", fromid)

                        End If

                        tbl.Rows.Add(SQ & " ", ViewSV5("Name", fromid), ViewSV5("adult_id", fromid), ViewSV5("person_id", fromid), 1)

                    Next

                End If

                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Offline] Where [Student_id]=" & id & ";")
                If MaxRowSV5 > -1 Then
                    For fromid As Integer = 0 To MaxRowSV5

                        If surname_Switch = -1 Then
                            Call Find_Run_Code_Surname(SQ, fromid, 2)

                        Else
                            SQ = ViewSV5("Surname", fromid)

                        End If

                        tbl.Rows.Add(SQ & " ", ViewSV5("Given", fromid) & " (v)", ViewSV5("adult_id", fromid), 0, 2)

                    Next
                End If
            End If

            ' Sorting the view rather than the table is what orders the For Each below: surname
            ' first, including its trailing space, then name.
            tbl.DefaultView.Sort = "Surname ASC,Name ASC"


            Dim drw As System.Data.DataRowView
            ' Box is a hidden ListBox used only to remember which Adult_Id values have been
            ' listed. An adult returned by more than one query therefore appears once, at the
            ' first place the sort puts them.
            Dim Box As New ListBox
            For Each drw In tbl.DefaultView
                For i = 0 To Box.Items.Count - 1
                    ' On a match the GoTo jumps to the end of the loop body, which works as
                    ' Continue For.
                    If ListItemD(Box, i) = drw(2) Then GoTo line1
                Next

                ' The adult id is recorded in Box before the item is written, so later rows for
                ' the same adult are skipped.
                Call ListBuild(Box, "", drw(2))

                Dim sur As String = drw(0)
                Dim given As String = drw(1)
                Dim adult_id As Integer = drw(2)
                Dim person_id As Integer = drw(3)
                Dim mode2 As Integer = drw(4)


                ' Either flag selects the five-value item: adult id, person id, mode, name and
                ' surname. Email_SMS_load_Class_Students and Email_SMS_load_Student_Pickups read
                ' these back with ListItemD5 at indexes 1 to 5. Otherwise the item gets one
                ' display text of surname plus name, followed by adult id, person id and mode.
                If (Email_Sms_Switch = -1 Or sw2 = -1) Then
                    Call ListBuild5(Pickup, "T", drw(2), drw(3), drw(4), drw(1), drw(0))
                Else
                    Call ListBuild15(Pickup, drw(0) & drw(1), drw(2), drw(3), drw(4))

                End If

line1:
150:
            Next

            ' The label and list are disabled when no adult was found, so the user cannot pick
            ' from an empty list.
            If Pickup.Items.Count = 0 Then
                label1.Enabled = False
                Pickup.Enabled = False
            Else
                label1.Enabled = True
                Pickup.Enabled = True

            End If

        Catch ex As Exception

            Dim cc As String = ""
            ' Errors go to err under the method name, and the list keeps whatever items were
            ' written before the failure.
            Call err("Sign_load_Pickup_People", ex, cc, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Works the other way from Sign_load_Pickup_People: id is an adult id, and the list gets the
    ''' students that adult may collect. mode 1 reads queries 1 and 2, any other value reads queries
    ''' 3 and 4. Online students keep their person_id with mode 1, and offline students get " (v)"
    ''' and mode 2. Rows are written in sorted order without a duplicate check.
    ''' </summary>
    Public Sub Sign_load_Students_For_pickup(ByVal id As Integer, ByVal mode As Integer, ByVal Pickup As ListBox, ByVal label1 As Label)
        Dim sql As String
        Dim SQ As String
        SQ = ""
        sql = ""
        Dim i As Integer
        Dim rdr As System.Data.DataRowView
        Dim fs As Integer
        Dim record As Integer

        Try
            'load with students attached to pickup from student

            Pickup.Items.Clear()

            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Student_Id", GetType(String))
            tbl.Columns.Add("Person_Id", GetType(String))
            tbl.Columns.Add("Mode", GetType(Integer))




            If mode = 1 Then 'online
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_1_Online_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV

                        record = ViewSV("student_id", fromid)


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_2_Online_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        ' For offline students the Person_Id column is filled with the Student_id
                        ' value, so person id and student id are the same number in these items.
                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            Else 'offline
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_3_Offline_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_4_Offline_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV

                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            End If
            tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            ' Each item carries the text surname plus name, then the student id, the person id
            ' value and the mode, in sorted order.
            For Each drw As System.Data.DataRowView In tbl.DefaultView

                Call ListBuild15(Pickup, drw(0) & drw(1), drw(2), drw(3), drw(4))

            Next

            If Pickup.Items.Count > 0 Then
                label1.Enabled = True
                Pickup.Enabled = True
            Else
                label1.Enabled = False
                Pickup.Enabled = False
            End If


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Sign_load_Pickup_People", ex, cc, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same four queries and row layout as Sign_load_Students_For_pickup, for the manage
    ''' screen. Here each student id is listed once, and the list's Enabled state is left as it was.
    ''' The table's third column is named Adult_Id but holds the student id.
    ''' </summary>
    Public Sub Manage_Pickup_load_Students_For_pickup(ByVal id As Integer, ByVal mode As Integer, ByVal Pickup As ListBox)
        Dim sql As String
        Dim SQ As String
        SQ = "" : sql = ""
        Dim i As Integer
        Dim rdr As System.Data.DataRowView
        Dim fs As Integer

        Dim sanity As Integer

        Try
            'load with students attached to pickup from student


            Pickup.Items.Clear()

            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Adult_Id", GetType(String))
            tbl.Columns.Add("Person_Id", GetType(String))
            tbl.Columns.Add("Mode", GetType(Integer))

            If mode = 1 Then 'online
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_1_Online_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_2_Online_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            Else 'offline
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_3_Offline_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_4_Offline_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV

                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            End If
            tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            For Each drw As System.Data.DataRowView In tbl.DefaultView
                For i = 0 To Pickup.Items.Count - 1
                    ' ListitemD15 index 1 reads the value given as the second ListBuild15
                    ' argument, the student id. A student returned by both queries of a pair is
                    ' therefore listed once, at its first sorted position.
                    If ListitemD15(Pickup, 1, i) = drw(2) Then GoTo Line1
                Next

                Call ListBuild15(Pickup, (drw(0) & drw(1)), drw(2), drw(3), drw(4))
Line1:
120:

            Next


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Manage_load_Pickup_People", ex, cc, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Report form of Manage_Pickup_load_Students_For_pickup, with the same queries, sort and
    ''' de-duplication. Items are built with ListBuild5, so given name and surname are stored as
    ''' separate values next to the combined text.
    ''' </summary>
    Public Sub Manage_Pickup_load_Students_For_pickup_Report(ByVal id As Integer, ByVal mode As Integer, ByVal Pickup As ListBox)
        Dim sql As String
        Dim SQ As String
        SQ = "" : sql = ""
        Dim i As Integer
        Dim rdr As System.Data.DataRowView
        Dim fs As Integer

        Dim sanity As Integer

        Try
            'load with students attached to pickup from student


            Pickup.Items.Clear()

            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Adult_Id", GetType(String))
            tbl.Columns.Add("Person_Id", GetType(String))
            tbl.Columns.Add("Mode", GetType(Integer))

            If mode = 1 Then 'online
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_1_Online_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_2_Online_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            Else 'offline
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_3_Offline_Parent_Pickup_Online_Students] Where [Adult_id]=" & id & ";")

                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV


                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Name", fromid), ViewSV("student_id", fromid), ViewSV("person_id", fromid), 1)


                    Next

                End If

                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_4_Offline_Parent_Pickup_Offline_Students] Where [Adult_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    For fromid As Integer = 0 To MaxRowSV

                        tbl.Rows.Add(ViewSV("Surname", fromid) & " ", ViewSV("Given", fromid) & " (v)", ViewSV("student_id", fromid), ViewSV("Student_id", fromid), 2)


                    Next

                End If

            End If
            tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            For Each drw As System.Data.DataRowView In tbl.DefaultView
                For i = 0 To Pickup.Items.Count - 1
                    ' ListItemD5 index 1 is the second ListBuild5 argument, the student id.
                    If ListItemD5(Pickup, 1, i) = drw(2) Then GoTo Line1
                Next

                Call ListBuild5(Pickup, (drw(0) & drw(1)), drw(2), drw(3), drw(4), drw(1), drw(0))
Line1:
120:

            Next


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Manage_load_Pickup_People", ex, cc, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the students of the current class selection, online first then offline, sorted by
    ''' surname and name. A student is kept only when LRow2 finds their Student_id, and, when
    ''' Sign_Class_Filter is set, only when the filter also matches. With missing_pickup = -1, only
    ''' students with no row in either pickup link table are kept: tables 1 and 2 for online
    ''' students, 3 and 4 for offline.
    ''' </summary>
    Public Sub Sign_load_Class_Students(ByVal Student As ListBox, Optional ByVal missing_pickup As Integer = 0)

        Dim c As Integer

        Dim sanity As Integer
        Dim student_id As Integer

        Dim dref As DataRowView

        Try


            Student.Items.Clear()

            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Student_Id", GetType(Integer))
            tbl.Columns.Add("Person_Id", GetType(Integer))
            tbl.Columns.Add("Mode", GetType(Integer))

            ' The loop below reads MaxRowSV and ViewSV straight after this call, so the call must
            ' come first. The same holds for the offline call further down.
            Call Load_Students_Online_Records2()
            If missing_pickup = -1 Then
                DB_Family_View_Single3.OpenSV3("tbl_Sign_Link_pickup1")
                DB_Family_View_Single4.OpenSV4("tbl_Sign_Link_pickup2")

            End If
            For c = 0 To MaxRowSV
                student_id = ViewSV("Student_id", c)

                ' Str puts a leading space before a non-negative number, so the filter reads
                ' "Student_id= 15". GoTo line22 ends this student's pass.
                If LRow2("Student_id=" & Str(student_id)).length = 0 Then GoTo line22 'Sanity check
                If Len(Sign_Class_Filter) > 0 Then
                    ' Sign_Class_Filter is joined with AND, so it must work as a filter expression
                    ' on its own. A filter X gives "Student_id= 15 AND X".
                    If LRow2("Student_id=" & Str(student_id) & " AND " & Sign_Class_Filter).length = 0 Then GoTo line22 'filter code
                End If
                If missing_pickup = -1 Then
                    ' Any pickup link found for the student excludes them, which leaves only
                    ' students without pickups.
                    If (LRow3("Student_id=" & Str(student_id)).length > 0) Then GoTo line22
                    If (LRow4("Student_id=" & Str(student_id)).length > 0) Then GoTo line22
                End If

                tbl.Rows.Add(ViewSV("Surname", c) & " ", ViewSV("Name", c), ViewSV("student_id", c), ViewSV("person_id", c), 1)

line22:
100:
            Next


            Call Load_Students_Offline_Records2()
            If missing_pickup = -1 Then
                DB_Family_View_Single3.OpenSV3("tbl_Sign_Link_pickup3")
                DB_Family_View_Single4.OpenSV4("tbl_Sign_Link_pickup4")
            End If
            For c = 0 To MaxRowSV
                student_id = ViewSV("Student_id", c)

                If LRow2("Student_id=" & Str(student_id)).length = 0 Then GoTo line23 'Sanity check
                If Len(Sign_Class_Filter) > 0 Then
                    If LRow2("Student_id=" & Str(student_id) & " AND " & Sign_Class_Filter).length = 0 Then GoTo line23  'filter code
                End If
                If missing_pickup = -1 Then
                    If (LRow3("Student_id=" & Str(student_id)).length > 0) Then GoTo line23
                    If (LRow4("Student_id=" & Str(student_id)).length > 0) Then GoTo line23
                End If

                ' Offline students have no person id, so they get 0 and mode 2, with " (v)" after
                ' the given name.
                tbl.Rows.Add(ViewSV("Surname", c) & " ", ViewSV("Given", c) & " (v)", ViewSV("student_id", c), 0, 2)


line23:
110:
            Next

            tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            For Each drw As System.Data.DataRowView In tbl.DefaultView
                For c = 0 To Student.Items.Count - 1
                    ' A student id already in the list is skipped, so a student returned twice is
                    ' listed once, at the first position in sort order.
                    If drw(2) = ListitemD15(Student, 1, c) Then GoTo line35
                Next

                Call ListBuild15(Student, drw(0) & drw(1), drw(2), drw(3), drw(4))
line35:
120:

            Next

        Catch ex As Exception

            Dim cc As String = ""
            Call err("Sign_load_Class_Students", ex, cc, 0)
        End Try
    End Sub
    ' One student's pickup people (mode 1 online, 2 visiting) with their mobile (Sw 1) or email (Sw 2),
    ' ticked, in the grid layout of Email_SMS_load_Class_Students; those without go to Pickups_Missing.
    Public Sub Email_SMS_load_Student_Pickups(Grid As DataGridView, Sw As Integer, student_id As Integer, mode As Integer, student_name As String, Pickups_Missing As ListBox)
        ' A hidden list that only receives the pickup people for this student.
        Dim CLA2 As New ListBox
        Grid.Rows.Clear()
        Pickups_Missing.Items.Clear()
        ' These lookups must be open before the finders run. With mode 1,
        ' Find_Current_Mobile_Number and Find_Current_Email_Address search through LRow3 and
        ' LRow4; with other modes they search through LRow6.
        DB_Family_View_Single3.OpenSV3("Qry_Sign_Contact_Parent_OnLine")
        DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")
        DB_Family_View_Single6.OpenSV6("Qry_Sign_Contact_Parent_OffLine")
        DB_Family_Edit_Single.OpenSE("Qry_Sign_Contact_Student_OffLine")
        ' Raising the switch makes Sign_load_Pickup_People build five-value items. It is put back
        ' at once, so other callers get the normal layout. The New Label receives the enabled
        ' state, which is not needed here.
        Email_Sms_Switch = -1
        Sign_load_Pickup_People(student_id, mode, CLA2, New Label, Email_Sms_Switch, 0)
        Email_Sms_Switch = 0
        For pk = 0 To CLA2.Items.Count - 1
            Dim ID As Integer = ListItemD5(CLA2, 1, pk)
            Dim Person_id As Integer = ListItemD5(CLA2, 2, pk)
            Dim mode2 As Integer = ListItemD5(CLA2, 3, pk)
            Dim givenname As String = ListItemD5(CLA2, 4, pk)
            Dim surname As String = ListItemD5(CLA2, 5, pk)
            Dim N As String = ""
            Dim found As Integer
            ' Sw 1 reads a mobile number and any other value an email address. The finders write
            ' the value into N and return -1 when one is found.
            If Sw = 1 Then found = Find_Current_Mobile_Number(N, ID, Person_id, mode2) Else found = Find_Current_Email_Address(N, ID, Person_id, mode2)
            ' found is an Integer; True converts to -1, so this test matches the finders' -1
            ' result.
            If found = True Then
                ' Rows are added ticked. Cell 6 holds the adult id, the same cell the class
                ' loaders compare for duplicates.
                Grid.Rows.Add(True, student_name, surname & " " & givenname, N, givenname, surname, ID)
            Else
                ListBuild15(Pickups_Missing, surname & " " & givenname, ID, Person_id, mode2)
            End If
        Next
    End Sub

    ' One teacher (person_id) with their mobile (Sw 1) or email (Sw 2), ticked, in the grid layout of
    ' Email_SMS_load_Class_Teacher; without one they go to Teachers_Missing.
    Public Sub Email_SMS_load_Teacher(Grid As DataGridView, Sw As Integer, person_id As Integer, Teachers_Missing As ListBox)
        Grid.Rows.Clear()
        Teachers_Missing.Items.Clear()
        ' The teacher is read by Person_ID. With no row, the grid and missing list stay cleared
        ' and nothing is added.
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Connect_People] Where [Person_ID]=" & person_id & ";")
        If MaxRowSV = -1 Then Exit Sub
        Dim given As String = ViewSV("Name", 0)
        Dim surname As String = ViewSV("Surname", 0)
        Dim n As String = ""
        Dim found As Integer
        DB_Family_View_Single3.OpenSV3("Qry_Sign_Contact_Parent_OnLine")
        If Sw = 1 Then
            DB_Family_View_Single4.OpenSV4("Qry_Sms_Main_Menu_Group")
            ' Adult_id -1 with mode 1 makes the finder search only by person id, through LRow3 and
            ' LRow4.
            found = Find_Current_Mobile_Number(n, -1, person_id, 1)
        Else
            DB_Family_View_Single4.OpenSV4("Qry_Email_Main_Menu_Group")
            found = Find_Current_Email_Address(n, -1, person_id, 1)
        End If
        If found = True Then
            Grid.Rows.Add(True, surname & " " & given, n, given, surname, person_id)
        Else
            ' A teacher without a contact goes to the missing list as name plus person id through
            ' ListBuild, not as the four-value ListBuild15 item used by
            ' Email_SMS_load_Class_Teacher.
            ListBuild(Teachers_Missing, surname & " " & given, person_id)
        End If
    End Sub

    ''' <summary>
    ''' Builds the SMS grid (Sw 1) or email grid for every pickup person of the students in the
    ''' current class selection. Students are gathered online then offline into one table and sorted
    ''' by name, or by department and class position. For each student, Sign_load_Pickup_People
    ''' fills the hidden CLA2 list. Each pickup with a contact becomes an unticked grid row, and
    ''' each pickup without one goes once into Pickups_Missing. With Ignore_Duplicates = -1, a
    ''' pickup whose id is already in cell 6 is skipped.
    ''' </summary>
    Public Sub Email_SMS_load_Class_Students(ByVal Grid As DataGridView, ByVal Sw As Integer, ByVal Ignore_Duplicates As Integer, ByVal Pickups_Missing As ListBox, ByVal missing_label As Label, ByVal Name_Sort As RadioButton)
        'load class students for emailing or sms
        Dim sql As String
        Dim SQ As String

        Dim Dept As Integer


        Dim sid As Integer

        Try

            SQ = "" : sql = ""
            Dim C As String = ""
            Dim counter2 As Integer = 0
            Dim Eml As String = ""
            Grid.Rows.Clear()
            Dim CLA2 As New ListBox
            Pickups_Missing.Items.Clear()

            ' Opened once, before any finder call in the student loop below.
            DB_Family_View_Single3.OpenSV3("Qry_Sign_Contact_Parent_OnLine")
            DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")
            DB_Family_View_Single6.OpenSV6("Qry_Sign_Contact_Parent_OffLine")
            DB_Family_Edit_Single.OpenSE("Qry_Sign_Contact_Student_OffLine")


            Dim TBl As New DataTable
            TBl.Columns.Add("Surname", GetType(String))
            TBl.Columns.Add("Name", GetType(String))
            TBl.Columns.Add("Student_Id", GetType(Integer))
            TBl.Columns.Add("Person_Id", GetType(Integer))
            TBl.Columns.Add("Mode", GetType(Integer))
            TBl.Columns.Add("Class_G", GetType(String))
            TBl.Columns.Add("Dept_Position", GetType(Integer))
            TBl.Columns.Add("Class_Position", GetType(Integer))

            ' Dept 2 is used only when a class filter is set, and the first column then shows just
            ' the student name. Dept 1 adds the class, putting the name or the class first
            ' according to Name_Sort.
            If Sign_Class_Filter = "" Then
                If Name_Sort.Checked = True Then
                    Dept = 1
                    Grid.Columns.Item(1).HeaderText = "Student Name \ Class"
                Else
                    Dept = 1
                    Grid.Columns.Item(1).HeaderText = "Class \ Student Name"
                End If
            Else
                Dept = 2
                Grid.Columns.Item(1).HeaderText = "Student Name"
            End If


            Call Load_Students_Online_Records2()

            For Ac = 0 To MaxRowSV
                sid = ViewSV("Student_id", Ac)

                ' Students that LRow2 does not find are left out, as in Sign_load_Class_Students.
                If LRow2("Student_id=" & Str(sid)).length = 0 Then GoTo Line47 'Sanity check

                ' Dept_Position and position1 are stored as the Dept_Position and Class_Position
                ' sort columns, used only when sorting by class.
                Dim positon As Integer = CInt(ViewSV("Dept_Position", Ac))
                Dim positon1 As Integer = CInt(ViewSV("position1", Ac))

                Dim class_g As String = ViewSV("Class_G", Ac)

                Dim pid As Integer = CInt(ViewSV("person_id", Ac))
                TBl.Rows.Add(ViewSV("Surname", Ac) & " ", ViewSV("Name", Ac), ViewSV("student_id", Ac), ViewSV("person_id", Ac), 1 _
                            , CStr(class_g), positon, positon1)


Line47:
100:
            Next

            Call Load_Students_Offline_Records2()

            For Ac = 0 To MaxRowSV
                sid = ViewSV("Student_id", Ac)

                If LRow2("Student_id=" & Str(sid)).length = 0 Then GoTo Line49 'Sanity check
                Dim positon As Integer = CInt(ViewSV("Dept_Position", Ac))
                Dim positon1 As Integer = CInt(ViewSV("position1", Ac))
                Dim class_g As String = ViewSV("Class_G", Ac)
                ' Offline students have no person id, so they get 0 and mode 2.
                ' Sign_load_Pickup_People is later called with that mode 2 and so reads the
                ' offline-student queries.
                TBl.Rows.Add(ViewSV("Surname", Ac) & " ", ViewSV("Given", Ac) & " (v)", ViewSV("student_id", Ac), 0, 2, CStr(class_g), positon, positon1)

Line49:
110:
            Next
            Dim Label As New Label
            If Name_Sort.Checked = True Then
                TBl.DefaultView.Sort = "Surname ASC,Name ASC"

            Else
                ' Class order is department position, then class position, then name, so the
                ' students of one class sit together.
                TBl.DefaultView.Sort = "Dept_Position,Class_Position,Surname ASC,Name ASC"

            End If
            For Each drw As System.Data.DataRowView In TBl.DefaultView

                Dim mode As Integer = Val(drw(2))
                Email_Sms_Switch = -1

                ' drw(2) is the student id and drw(4) the mode, 1 or 2. Sign_load_Pickup_People
                ' treats any mode other than 1 as offline and clears CLA2 itself, so the list
                ' holds only this student's pickups.
                Call Sign_load_Pickup_People(drw(2), drw(4), CLA2, Label, Email_Sms_Switch, 0)
                Email_Sms_Switch = 0

                For pk = 0 To CLA2.Items.Count - 1
                    Dim ID As Integer = ListItemD5(CLA2, 1, pk)
                    Dim Person_id As Integer = ListItemD5(CLA2, 2, pk)
                    Dim mode2 As Integer = ListItemD5(CLA2, 3, pk)
                    Dim givenname As String = ListItemD5(CLA2, 4, pk)
                    Dim surname As String = ListItemD5(CLA2, 5, pk)

                    ' A pickup already in the grid is skipped, so a parent of two students is
                    ' listed only with the first student in the chosen order. The check scans
                    ' every grid row for each pickup.
                    If Ignore_Duplicates = -1 Then

                        For chk = 0 To Grid.Rows.Count - 1
                            With Grid.Rows(chk).Cells(6)
                                If ID = Val(.Value) Then
                                    GoTo line33

                                Else
                                End If
                            End With
                        Next

                    End If

                    Dim N As String = ""
                    If Sw = 1 Then
                        If Find_Current_Mobile_Number(N, ID, Person_id, mode2) = True Then
                            If Dept = 1 Then
                                If Name_Sort.Checked = True Then
                                    ' For example, surname "Lee " (with its stored trailing
                                    ' space), name "Ann" and class "3B" give "Lee  Ann \ 3B" under
                                    ' name sort and "3B \ Lee  Ann" under class sort.
                                    Grid.Rows.Add(False, drw(0) & " " & drw(1) & " \ " & drw(5), surname & " " & givenname, N, givenname, surname, ID)

                                Else
                                    Grid.Rows.Add(False, drw(5) & " \ " & drw(0) & " " & drw(1), surname & " " & givenname, N, givenname, surname, ID)

                                End If
                            Else
                                Grid.Rows.Add(False, drw(0) & " " & drw(1), surname & " " & givenname, N, givenname, surname, ID)
                            End If

                        Else
                            ' Confirm_not_Already_Captured is checked first, so a pickup without a
                            ' mobile who is shared by several students is added to the missing
                            ' list once.
                            If Confirm_not_Already_Captured(Pickups_Missing, ID) = True Then

                                Call ListBuild15(Pickups_Missing, surname & " " & givenname, ID, Person_id, mode2)
                            End If
                        End If
                    Else
                        ' The same row layout as the mobile branch; only the finder differs.
                        If Find_Current_Email_Address(N, ID, Person_id, mode2) = True Then
                            If Dept = 1 Then
                                If Name_Sort.Checked = True Then

                                    Grid.Rows.Add(False, drw(0) & " " & drw(1) & " \ " & drw(5), surname & " " & givenname, N, givenname, surname, ID)

                                Else
                                    Grid.Rows.Add(False, drw(5) & " \ " & drw(0) & " " & drw(1), surname & " " & givenname, N, givenname, surname, ID)

                                End If
                            Else
                                Grid.Rows.Add(False, drw(0) & " " & drw(1), surname & " " & givenname, N, givenname, surname, ID)
                            End If

                        Else
                            If Confirm_not_Already_Captured(Pickups_Missing, ID) = True Then

                                Call ListBuild15(Pickups_Missing, surname & " " & givenname, ID, Person_id, mode2)
                            End If

                        End If
                    End If
line33:
120:

                Next


            Next

            ' The missing list and its label are enabled only when there is something to show.
            If Pickups_Missing.Items.Count = 0 Then
                Pickups_Missing.Enabled = False
                missing_label.Enabled = False
            Else
                Pickups_Missing.Enabled = True
                missing_label.Enabled = True
            End If


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Sms Email load students sub", ex, cc, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the SMS or email grid for the students themselves rather than their pickups. Online
    ''' students take Mobile_phone or Personal_email from the Tbl_Personal_Details row matched by
    ''' person id. They are left out entirely when there is no such row. Offline students take
    ''' Mobile or Email from their own record. Students whose value is empty go once into
    ''' students_Missing. Grid rows keep the student id in cell 6 and leave the pickup-name column
    ''' empty.
    ''' </summary>
    Public Sub Email_SMS_load_Class_Students_Address(ByVal Grid As DataGridView, ByVal Sw As Integer, ByVal Ignore_Duplicates As Integer, ByVal students_Missing As ListBox, ByVal missing_label As Label, ByVal Name_Sort As RadioButton)
        'load class students for emailing or sms
        Dim sql As String
        Dim SQ As String


        Dim sid As Integer

        Try

            SQ = "" : sql = ""
            Dim C As String = ""
            Dim counter2 As Integer = 0
            Dim Eml As String = ""
            Grid.Rows.Clear()
            students_Missing.Items.Clear()

            Dim tbl As New DataTable
            tbl.Columns.Add("Surname", GetType(String))
            tbl.Columns.Add("Name", GetType(String))
            tbl.Columns.Add("Student_Id", GetType(Integer))
            tbl.Columns.Add("Person_Id", GetType(Integer))
            tbl.Columns.Add("Mode", GetType(Integer))
            tbl.Columns.Add("Address", GetType(String))
            tbl.Columns.Add("Class", GetType(String))
            tbl.Columns.Add("Dept_Position", GetType(Integer))
            tbl.Columns.Add("Class_Position", GetType(Integer))

            Dim dept As Integer
            If Sign_Class_Filter = "" Then
                If Name_Sort.Checked = True Then
                    dept = 1
                    Grid.Columns.Item(1).HeaderText = "Student Name \ Class"
                Else
                    dept = 1
                    Grid.Columns.Item(1).HeaderText = "Class \ Student Name"
                End If
            Else
                dept = 2
                Grid.Columns.Item(1).HeaderText = "Student Name"
            End If


            Call Load_Students_Online_Records2()
            ' Opened after Load_Students_Online_Records2 and before the loop, so the LRow3 lookup
            ' below can match each student's Person_id.
            DB_Family_View_Single3.OpenSV3("Tbl_Personal_Details")
            For Ac = 0 To MaxRowSV
                sid = ViewSV("Student_id", Ac)

                If LRow2("Student_id=" & Str(sid)).length = 0 Then GoTo Line47 'Sanity check

                Dim Class_g As String = ViewSV("Class_G", Ac)
                Dim positon As Integer = CInt(ViewSV("Dept_Position", Ac))
                Dim positon1 As Integer = CInt(ViewSV("position1", Ac))

                Dim Pid As Integer
                Pid = ViewSV("Person_id", Ac)
                Dim r As Object = LRow3("Person_id=" & Str(Pid))

                ' With no personal-details row, the student is neither added to the grid nor
                ' reported missing.
                If r.length = 0 Then GoTo Line47
                Dim A As String

                If Sw = 1 Then
                    A = Vrow(r(0)("Mobile_phone"))
                Else
                    A = Vrow(r(0)("Personal_email"))
                End If


                ' Surname is stored here without a trailing space, so the labels below add their
                ' own space. The sort still orders by surname then name.
                tbl.Rows.Add(ViewSV("Surname", Ac), ViewSV("Name", Ac), ViewSV("student_id", Ac), ViewSV("person_id", Ac), 1 _
                                , A, CStr(Class_g), positon, positon1)

Line47:
100:
            Next

            Call Load_Students_Offline_Records2()

            For Ac = 0 To MaxRowSV
                sid = ViewSV("Student_id", Ac)

                If LRow2("Student_id=" & Str(sid)).length = 0 Then GoTo Line49 'Sanity check
                Dim class_g As String = ViewSV("Class_G", Ac)
                Dim positon As Integer = CInt(ViewSV("Dept_Position", Ac))
                Dim positon1 As Integer = CInt(ViewSV("position1", Ac))
                Dim A As String

                If Sw = 1 Then
                    ' Offline students take their contact from the Mobile or Email column of their
                    ' own record, so no second lookup is needed.
                    A = ViewSV("Mobile", Ac)
                Else
                    A = ViewSV("Email", Ac)
                End If

                tbl.Rows.Add(ViewSV("Surname", Ac), ViewSV("Given", Ac) & " (v)", ViewSV("student_id", Ac), 0, 2, A, class_g, positon, positon1)
Line49:
110:
            Next
            Dim Label As New Label
            If Name_Sort.Checked = True Then
                tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            Else
                tbl.DefaultView.Sort = "Dept_Position,Class_Position,Surname ASC,Name ASC"

            End If
            For Each drw As System.Data.DataRowView In tbl.DefaultView

                If Ignore_Duplicates = -1 Then
                    Dim tmp As Integer = Val(drw(2))
                    For chk = 0 To Grid.Rows.Count - 1
                        With Grid.Rows(chk).Cells(6)
                            If tmp = Val(.Value) Then
                                GoTo line33

                            Else
                            End If
                        End With
                    Next

                End If


                ' An empty contact sends the student to the missing list instead of the grid.
                If Len(drw(5).ToString) > 0 Then

                    If dept = 1 Then
                        If Name_Sort.Checked = False Then

                            ' Cell 6 gets the student id, drw(2), which the duplicate check above
                            ' compares.
                            Grid.Rows.Add(False, drw(6) & " \ " & drw(0) & " " & drw(1), "", drw(5), drw(1), drw(0), drw(2))

                        Else

                            Grid.Rows.Add(False, drw(0) & " " & drw(1) & " \ " & drw(6), "", drw(5), drw(1), drw(0), drw(2))

                        End If
                    Else

                        Grid.Rows.Add(False, drw(0) & " " & drw(1), "", drw(5), drw(1), drw(0), drw(2))

                    End If

                Else
                    If Confirm_not_Already_Captured(students_Missing, drw(2)) = True Then

                        Call ListBuild15(students_Missing, drw(0) & " " & drw(1), drw(2), drw(3), drw(4))

                    End If


                End If
line33:
120:

            Next

            If students_Missing.Items.Count = 0 Then
                students_Missing.Enabled = False
                missing_label.Enabled = False
            Else
                students_Missing.Enabled = True
                missing_label.Enabled = True
            End If


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Sms Email load students Details", ex, cc, 0)
        End Try
    End Sub

    Public Sub Find_Current_pickup_Title(ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer, ByRef Tit As String)
        Dim V As Object
        ' Cleared first, so a caller's earlier value never survives a miss.
        Tit = ""

        If mode = 1 Then
            V = DtsetMV0.Tables("C").Select("person_id=" & Str(person_id))
            If V.length > 0 Then
                Tit = Vrow(V(0)("Title"))
                If Len(Tit) > 0 Then Tit = Tit & " "

                Exit Sub

            Else

            End If


        Else
            V = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_id))
            If V.length > 0 Then
                Tit = Vrow(V(0)("Title"))
                If Len(Tit) > 0 Then Tit = Tit & " "

                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' mode 1 reads Notes from table P and other modes read it from table I, both matched on
    ''' adult_id; Person_id is not used. Returns "" when no row matches.
    ''' </summary>
    Public Function Find_Current_Pickup_Notes(ByVal adult_id As Integer, ByVal Person_id As Integer, ByVal mode As Integer) As String
        Dim V As Object

        If mode = 1 Then
            V = DtsetMV0.Tables("P").Select("Adult_id=" & Str(adult_id))
            If V.length > 0 Then
                Return Vrow(V(0)("Notes"))
            End If


        Else
            V = DtsetMV0.Tables("I").Select("Adult_id=" & Str(adult_id))
            If V.length > 0 Then
                Return Vrow(V(0)("Notes"))
            End If
        End If
        Return ""
    End Function

    Public Function Find_Current_Home_Phone(ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As String
        Dim V As Object
        Dim surn_id As Integer = 0
        If mode = 1 Then
            V = DtsetMV0.Tables("V").Select("Person_id=" & Str(person_id))
            If V.length > 0 Then
                surn_id = CInt(Vrow(V(0)("Surname_id")))

            End If
            If surn_id > 0 Then
                V = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surn_id))
                If V.length > 0 Then
                    Return Trim(Vrow(V(0)("phone")))
                End If
            End If

        Else
            V = DtsetMV0.Tables("I").Select("adult_id=" & Str(Adult_id))
            If V.length > 0 Then
                Return Vrow(V(0)("phone"))
            End If
        End If
        Return ""
    End Function
    Public Function Find_Current_Projector_Id(ByRef Pj As String, ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As Integer

        Dim V As Object
        If mode = 1 Then
            V = DtsetMV0.Tables("P").Select("person_id=" & Str(person_id))
            If V.length > 0 Then
                Pj = Vrow(V(0)("Pickup_ID"))

                If Len(Pj) > 0 Then
                    Return -1

                End If


            End If

        Else
            V = DtsetMV0.Tables("I").Select("Adult_Id=" & Str(Adult_id))
            If V.length > 0 Then
                Pj = Vrow(V(0)("Pickup_ID"))

                If Len(Pj) > 0 Then
                    Return -1

                End If
            End If
        End If
        Return 0
    End Function
    Public Function Pickup_Current_PIN_Details(ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As String

        Dim V As Object
        If mode = 1 Then
            V = DtsetMV0.Tables("P").Select("Adult_id=" & Str(Adult_id))
            If V.length > 0 Then
                Return Vrow(V(0)("PIN"))


            End If

        Else
            V = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_id))
            If V.length > 0 Then
                Return (Vrow(V(0)("PIN")))

            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' For mode 1, the address is built from two tables keyed by the Surname_id that table V gives
    ''' for the person. The street lines come from table D, and suburb with postcode come from the
    ''' Type 1 row of table E. Each part is trimmed, so a missing part leaves no loose space at the
    ''' ends. Other modes join Street, Suburb and Post from table I.
    ''' </summary>
    Public Function Find_Current_Pickup_Address(ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As String
        Dim V As Object


        Dim street As String = ""
        Dim suburb As String = ""
        Dim post As String = ""
        Dim Surname_id As Integer
        Dim address As String = ""
        suburb = ""
        If mode = 1 Then
            V = DtsetMV0.Tables("V").Select("Person_id=" & Str(person_id))
            If V.length > 0 Then
                Surname_id = CInt(Vrow(V(0)("Surname_id")))

            End If
            ' With no Surname_id, or 0, nothing further is looked up and "" is returned at the
            ' end.
            If Surname_id > 0 Then
                V = DtsetMV0.Tables("D").Select("Surname_id=" & Str(Surname_id))
                If V.length > 0 Then

                    street = Trim(Vrow(V(0)("Res_street")) & " " & Vrow(V(0)("Res_street2")))


                End If
                ' Only the Type = 1 row of table E supplies the suburb and postcode.
                V = DtsetMV0.Tables("E").Select("Surname_id=" & Str(Surname_id) & " AND Type = 1")
                If V.length > 0 Then

                    suburb = Trim(Vrow(V(0)("suburb")) & " " & Vrow(V(0)("postcode_var")))

                End If

                ' Returned even when both parts are empty, which gives "".
                address = Trim(street & " " & suburb)
                Return address

            End If

        Else
            V = DtsetMV0.Tables("I").Select("adult_id=" & Str(Adult_id))
            If V.length > 0 Then

                street = Vrow(V(0)("Street"))

                suburb = Vrow(V(0)("Suburb"))

                post = Vrow(V(0)("Post"))

                ' Trim acts only on the ends, so an empty Suburb leaves two spaces between Street
                ' and Post.
                address = Trim(street & " " & suburb & " " & post)
                Return address
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Returns -1 with the number in mb when a mobile is found, otherwise 0. mode 1 tries, in
    ''' order: the person's Alternative_Mobile from LRow3; the column chosen by
    ''' Contact_Mobile_Option in the LRow4 row of Contact_Mobile_Person_ID; then the person's own
    ''' Mobile_Phone and Family_Mobile from LRow4. Other modes read Mobile from LRow6 by Adult_id,
    ''' and only when Adult_id is at least 0.
    ''' </summary>
    Public Function Find_Current_Mobile_Number(ByRef mb As String, ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As Integer

        Dim V As Object
        If mode = 1 Then
            V = LRow3("Person_id=" & person_id)
            Dim mbx As Integer
            If V.length > 0 Then
                mb = Vrow(V(0)("Alternative_Mobile"))
                If Len(mb) > 0 Then
                    Return -1

                Else
                    ' These two values choose another person's row and which of its phone columns
                    ' to use.
                    mbx = Vrow(V(0)("Contact_Mobile_Option"))
                    Dim pid As Integer = Vrow(V(0)("Contact_Mobile_Person_ID"))

                    V = LRow4("Person_id=" & pid)
                    If V.length > 0 Then
                        ' Option 1 is Family_Mobile, 2 Phone, 3 Mobile_Phone and 4 Business_Phone.
                        ' Any other option, or an empty value, falls through to the person's own
                        ' row below.
                        Select Case mbx
                            Case 1
                                mb = Vrow(V(0)("Family_Mobile"))
                                If Len(mb) > 0 Then
                                    Return -1

                                End If

                            Case 2
                                mb = Vrow(V(0)("Phone"))
                                If Len(mb) > 0 Then
                                    Return -1

                                End If

                            Case 3
                                mb = Vrow(V(0)("Mobile_Phone"))
                                If Len(mb) > 0 Then
                                    Return -1

                                End If

                            Case 4
                                mb = Vrow(V(0)("Business_Phone"))
                                If Len(mb) > 0 Then
                                    Return -1

                                End If

                        End Select


                    End If

                End If

            End If
            ' This fallback runs when no LRow3 row exists or the chosen contact was empty. When 0
            ' is returned, mb may hold an empty string from an earlier attempt.
            V = LRow4("Person_id=" & person_id)

            If V.length > 0 Then
                mb = Vrow(V(0)("Mobile_Phone"))
                If Len(mb) > 0 Then
                    Return -1

                End If
                mb = Vrow(V(0)("Family_Mobile"))
                If Len(mb) > 0 Then Return -1

            End If

        Else
            ' Callers that pass Adult_id -1 with mode 1 never reach this branch. A -1 here with
            ' another mode returns 0.
            If Adult_id > -1 Then
                V = LRow6("Adult_id=" & Adult_id)

                If V.length > 0 Then
                    mb = Vrow(V(0)("Mobile"))

                    If Len(mb) > 0 Then
                        Return -1

                    End If
                End If
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Builds the SMS or email grid for the teachers loaded by Load_Teachers_Online_Records,
    ''' opening the SMS or email group query into view 4 according to Sw. Each teacher with a
    ''' contact becomes an unticked row with the person id in cell 5. Teachers without one go once
    ''' into Teachers_Missing. Ignore_Duplicates = -1 lists a teacher of several classes only once.
    ''' </summary>
    Public Sub Email_SMS_load_Class_Teacher(ByVal Grid As DataGridView, ByVal Sw As Integer, ByVal Ignore_Duplicates As Integer, ByVal Teachers_Missing As ListBox, ByVal missing_label As Label, ByVal Name_Sort As RadioButton)
        'load class students for emailing or sms
        Dim sql As String
        Dim SQ As String
        Dim sid, counter2, surnid, personid, Degree As Integer
        Dim mode As String
        Dim class_g, surname, given As String
        Dim Dept As Integer

        Dim i As Integer

        Try

            SQ = "" : sql = ""
            Dim C As String = "" : counter2 = 0 : mode = ""
            Grid.Rows.Clear()
            Teachers_Missing.Items.Clear()

            DB_Family_View_Single3.OpenSV3("Qry_Sign_Contact_Parent_OnLine")
            If Sw = 1 Then

                DB_Family_View_Single4.OpenSV4("Qry_Sms_Main_Menu_Group")


            Else
                DB_Family_View_Single4.OpenSV4("Qry_Email_Main_Menu_Group")


            End If

            Call Load_Teachers_Online_Records(Name_Sort)

            If Sign_Class_Filter = "" Then
                Dept = 1
                If Name_Sort.Checked = True Then
                    Dept = 1
                    Grid.Columns.Item(1).HeaderText = "Teacher \ Class"

                Else
                    Dept = 1
                    Grid.Columns.Item(1).HeaderText = "Class \ Teacher"

                End If
            Else
                Dept = 2
                Grid.Columns.Item(1).HeaderText = "Teacher"

            End If

            For Ac = 0 To MaxRowSV

                ' Teacher_id and Surname_id are read only so they can be stored with the teacher
                ' in the missing list.
                surnid = ViewSV("Teacher_id", Ac)
                Degree = ViewSV("Surname_id", Ac)

                personid = ViewSV("Person_id", Ac)
                class_g = ViewSV("Class_G", Ac)
                surname = ViewSV("Surname", Ac)
                given = ViewSV("Name", Ac)
                If Ignore_Duplicates = -1 Then
                    For chk = 0 To Grid.Rows.Count - 1
                        ' Teacher rows have one column fewer than student rows, so the person id
                        ' sits in cell 5.
                        With Grid.Rows(chk).Cells(5)
                            If personid = Val(.Value) Then
                                GoTo line37

                            Else
                            End If
                        End With
                    Next

                End If


                Dim n As String = ""
                If Sw = 1 Then
                    ' -1 with mode 1 makes the finder look up by person id only.
                    If Find_Current_Mobile_Number(n, -1, personid, 1) = True Then
                        If Dept = 1 Then
                            If Name_Sort.Checked = True Then
                                Grid.Rows.Add(False, surname & " " & given & " \ " & class_g, n, given, surname, personid)

                            Else
                                Grid.Rows.Add(False, class_g & " \ " & surname & " " & given, n, given, surname, personid)

                            End If
                        Else
                            Grid.Rows.Add(False, surname & " " & given, n, given, surname, personid)
                        End If
                    Else

                        ' The missing item stores the person id, then the Surname_id and
                        ' Teacher_id values read above.
                        If Confirm_not_Already_Captured(Teachers_Missing, personid) = True Then

                            Call ListBuild15(Teachers_Missing, surname & " " & given, personid, Degree, surnid)

                        End If
                    End If
                Else
                    If Find_Current_Email_Address(n, -1, personid, 1) = True Then
                        If Dept = 1 Then
                            If Name_Sort.Checked = True Then
                                Grid.Rows.Add(False, surname & " " & given & " \ " & class_g, n, given, surname, personid)

                            Else
                                Grid.Rows.Add(False, class_g & " \ " & surname & " " & given, n, given, surname, personid)

                            End If
                        Else
                            Grid.Rows.Add(False, surname & " " & given, n, given, surname, personid)
                        End If
                    Else
                        If Confirm_not_Already_Captured(Teachers_Missing, personid) = True Then

                            Call ListBuild15(Teachers_Missing, surname & " " & given, personid, Degree, surnid)
                        End If
                    End If
                End If
line37:
120:

            Next

            If Teachers_Missing.Items.Count = 0 Then
                Teachers_Missing.Enabled = False
                missing_label.Enabled = False
            Else
                Teachers_Missing.Enabled = True
                missing_label.Enabled = True
            End If


        Catch ex As Exception

            Dim cc As String = ""
            Call err("Teacher SMS Email load sub", ex, cc, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same search order and result as Find_Current_Mobile_Number, for email. It tries
    ''' Alternative_Email, then the column chosen by Contact_Email_Option, then the person's own
    ''' Personal_email and Family_email. The options are 1 Family_email, 3 Personal_email and 4
    ''' Business_email, with no case 2. Other modes read Email from LRow6 when Adult_id is at least
    ''' 0.
    ''' </summary>
    Public Function Find_Current_Email_Address(ByRef Eml As String, ByVal Adult_id As Integer, ByVal person_id As Integer, ByVal mode As Integer) As Integer


        Dim V As Object
        If mode = 1 Then
            V = LRow3("Person_id=" & person_id)

            Dim Eml1 As Integer
            If V.length > 0 Then
                Eml = Vrow(V(0)("Alternative_Email"))
                If Len(Eml) > 0 Then

                    Return -1

                Else
                    Eml1 = Vrow(V(0)("Contact_Email_Option"))
                    Dim Pid2 As Integer = Vrow(V(0)("Contact_Email_Person_ID"))

                    V = LRow4("Person_id=" & Pid2)
                    If V.length > 0 Then
                        Select Case Eml1
                            Case 1
                                Eml = Vrow(V(0)("Family_email"))
                                If Len(Eml) > 0 Then
                                    Return -1

                                End If

                            Case 3
                                Eml = Vrow(V(0)("Personal_email"))
                                If Len(Eml) > 0 Then

                                    Return -1


                                End If

                            Case 4
                                Eml = Vrow(V(0)("Business_email"))
                                If Len(Eml) > 0 Then
                                    Return -1

                                End If

                        End Select
                    End If

                End If
            End If
            V = LRow4("Person_id=" & person_id)

            If V.length > 0 Then
                Eml = Vrow(V(0)("Personal_email"))
                If Len(Eml) > 0 Then
                    Return -1
                Else
                    Eml = Vrow(V(0)("Family_email"))
                    If Len(Eml) > 0 Then Return -1

                End If


            End If
        Else
            If Adult_id > -1 Then
                V = LRow6("Adult_id=" & Adult_id)

                If V.length > 0 Then
                    Eml = Vrow(V(0)("Email"))

                    If Len(Eml) > 0 Then
                        Return -1

                    End If
                End If

            End If
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Fills Student with the students of the chosen filter option, online then offline, each
    ''' student id once, sorted by surname and name. Current_Filter_option picks the source: 1 the
    ''' class-filtered loads, 3 and 4 the full online and offline lists, 6 the offline pass only.
    ''' Options 1 and 2 keep students linked in the class link tables, and option 3 keeps those not
    ''' linked. When any flag is -1, a student is kept if they meet at least one chosen condition.
    ''' With no flag set, every student of the source is kept.
    ''' </summary>
    Public Sub Sign_load_Class_Students_With_Options(ByVal Student As Object, ByVal Current_Filter_option As Integer, ByVal Current_Filter_Class As Integer, ByVal Current_Filter_Medical As Integer, ByVal Current_Filter_Custody As Integer, ByVal Current_Filter_Protection As Integer, ByVal Current_Filter_Violence As Integer, _
                                               ByVal Current_Filter_Portrait As Integer, ByVal Students_No_Pickups As Integer, ByVal Students_No_Notes As Integer, ByVal Students_With_notes As Integer, ByVal missing_mobile As Integer, ByVal missing_Email As Integer)
        'load class students for emailing or sms
        Dim sql As String
        Dim SQ As String
        Dim c, Student_id As Integer
        Dim p As String
        Dim pjt_item As Integer

        Dim r As Object
        Dim pid As Integer
        Dim x As Integer
        Dim cb As Integer
        Dim s1 As String
        Try
            SQ = "" : sql = ""

            Student.Items.clear
            Dim Box As New ListBox


            Dim Tbl As New DataTable
            Tbl.Columns.Add("Surname", GetType(String))
            Tbl.Columns.Add("Name", GetType(String))
            Tbl.Columns.Add("Student_Id", GetType(Integer))
            Tbl.Columns.Add("Person_Id", GetType(Integer))
            Tbl.Columns.Add("Mode", GetType(Integer))

            ' Options below 6 run the online pass; option 6 goes straight to the offline pass.
            If Current_Filter_option < 6 Then
                If Current_Filter_option = 4 Then
                    DB_Family_View_Single.OpenSV("Qry_Sign_Load_OnLine_Students")
                End If
                If Current_Filter_option = 3 Then
                    DB_Family_View_Single.OpenSV("Qry_Sign_Load_OnLine_Students")
                End If

                If Current_Filter_option = 1 Then
                    Call Load_Students_Online_Records3()

                End If


                ' The online class link table, checked through LRow2 for options 1, 2 and 3.
                DB_Family_View_Single2.OpenSV2("tbl_Sign_Link_Class1")

                If missing_mobile = -1 Or missing_Email = -1 Then
                    ' Personal details are opened only when a contact filter needs them; pid is
                    ' read under the same condition.
                    DB_Family_View_Single3.OpenSV3("Tbl_Personal_Details")
                End If
                For c = 0 To MaxRowSV
                    Student_id = ViewSV("Student_id", c)

                    If missing_mobile = -1 Or missing_Email = -1 Then
                        pid = ViewSV("Person_id", c)
                    End If

                    If Current_Filter_option = 1 Or Current_Filter_option = 2 Then
                        If LRow2("Student_id=" & Str(Student_id)).length = 0 Then GoTo Line36

                    End If
                    If Current_Filter_option = 3 Then
                        If LRow2("Student_id=" & Str(Student_id)).length > 0 Then GoTo Line36

                    End If

                    ' From here the three note and pickup flags hold the values of pass7, pass8
                    ' and pass9, not the arguments. Once this loop has run, the offline pass below
                    ' sees these values too.
                    Students_No_Pickups = pass7

                    Students_No_Notes = pass8
                    Students_With_notes = pass9

                    If (Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or _
                    Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Students_With_notes = -1 Or _
                    Students_No_Notes = -1 Or Students_No_Pickups = -1 Or missing_mobile = -1) Or missing_Email Then
                        Dim V As Object
                        ' Each check jumps to Line55, which adds the student, as soon as one
                        ' chosen condition holds. Medical, Custody_Alert, Protection_Order and
                        ' Family_Violence count when equal to 1.
                        If Current_Filter_Medical = -1 Then
                            V = ViewSV("Medical", c)
                            If V = 1 Then GoTo Line55

                        End If

                        If Current_Filter_Custody = -1 Then

                            V = ViewSV("Custody_Alert", c)
                            If V = 1 Then GoTo Line55

                        End If

                        If Current_Filter_Protection = -1 Then
                            V = ViewSV("Protection_Order", c)
                            If V = 1 Then GoTo Line55

                        End If

                        If Current_Filter_Violence = -1 Then
                            V = ViewSV("Family_Violence", c)
                            If V = 1 Then GoTo Line55

                        End If
                        If Current_Filter_Portrait = -1 Then
                            x = ViewSV("person_id", c)
                            ' Online portraits are looked up as Portrait_Path plus person id plus
                            ' ".jpg", so person 42 gives Portrait_Path & "42.jpg". A missing file
                            ' keeps the student.
                            If System.IO.File.Exists(Portrait_Path & x & ".jpg") = False Then GoTo Line55
                        End If

                        If missing_mobile = -1 Then

                            ' The personal-details row is found by pid. A student with no such row
                            ' is not kept by this check.
                            r = LRow3("Person_id=" & Str(pid))
                            If r.length > 0 Then
                                If Len(Vrow(r(0)("Mobile_phone"))) = 0 Then GoTo Line55

                            End If
                        End If

                        If missing_Email = -1 Then
                            r = LRow3("Person_id=" & Str(pid))
                            If r.length > 0 Then
                                If Len(Vrow(r(0)("Personal_email"))) = 0 Then GoTo Line55

                            End If
                        End If
                        If Students_With_notes = -1 Then
                            If Len(ViewSV("Notes", c)) > 0 Then GoTo Line55

                        End If
                        If Students_No_Notes = -1 Then
                            If Len(ViewSV("Notes", c)) = 0 Then GoTo Line55

                        End If
                        If Students_No_Pickups = -1 Then

                            ' Checked last: any row in either online pickup link table drops the
                            ' student, and none lets them through to Line55.
                            DB_Family_View_Single5.OpenSV5("SELECT * FROM [tbl_sign_link_pickup1] Where [student_id]=" & Student_id & ";")
                            If MaxRowSV5 <> -1 Then GoTo Line36

                            DB_Family_View_Single5.OpenSV5("SELECT * FROM [tbl_sign_link_pickup2] Where [student_id]=" & Student_id & ";")
                            If MaxRowSV5 <> -1 Then GoTo Line36

                        Else
                            ' Flags were set but none matched, so the student is skipped.
                            GoTo Line36
                        End If
                    End If
Line55:
90:
                    ' Box remembers every student id added in both passes, so a student met again,
                    ' online or offline, is not added twice.
                    For pjt_item = 0 To Box.Items.Count - 1
                        If ListItemD(Box, pjt_item) = Student_id Then GoTo Line36
                    Next

                    Call ListBuild(Box, "", Student_id)

                    Tbl.Rows.Add(ViewSV("Surname", c) & " ", ViewSV("Name", c), ViewSV("student_id", c), ViewSV("person_id", c), 1)

Line36:
100:
                Next
            End If

            If Current_Filter_option = 4 Then
                DB_Family_View_Single.OpenSV("Tbl_Sign_Student_Offline")
            End If

            If Current_Filter_option = 3 Then
                DB_Family_View_Single.OpenSV("Tbl_Sign_Student_Offline")
            End If

            ' Options 1 and 6 load the class-filtered offline list, and 3 and 4 the full offline
            ' table.
            If Current_Filter_option = 1 Or Current_Filter_option = 6 Then
                Call Load_Students_Offline_Records3()

            End If




            DB_Family_View_Single2.OpenSV2("tbl_Sign_Link_Class2")

            For c = 0 To MaxRowSV
                Student_id = ViewSV("Student_id", c)

                If Current_Filter_option = 1 Or Current_Filter_option = 2 Then
                    If LRow2("Student_id=" & Str(Student_id)).length = 0 Then GoTo Line41

                End If
                If Current_Filter_option = 3 Then
                    If LRow2("Student_id=" & Str(Student_id)).length > 0 Then GoTo Line41

                End If

                If (Current_Filter_Medical = -1 Or Current_Filter_Custody = -1 Or Current_Filter_Protection = -1 Or _
                    Current_Filter_Violence = -1 Or Current_Filter_Portrait = -1 Or Students_With_notes = -1 Or _
                    Students_No_Notes = -1 Or Students_No_Pickups = -1 Or missing_mobile = -1) Or missing_Email Then
                    Dim V As Object
                    If Current_Filter_Medical = -1 Then
                        V = ViewSV("Medical", c)
                        If V = 1 Then GoTo Line40

                    End If

                    If Current_Filter_Custody = -1 Then

                        V = ViewSV("Custody_Alert", c)
                        If V = 1 Then GoTo Line40

                    End If

                    If Current_Filter_Protection = -1 Then
                        V = ViewSV("Protection_Order", c)
                        If V = 1 Then GoTo Line40

                    End If

                    If Current_Filter_Violence = -1 Then
                        V = ViewSV("Family_Violence", c)
                        If V = 1 Then GoTo Line40

                    End If


                    If Current_Filter_Portrait = -1 Then
                        x = ViewSV("student_id", c)
                        ' Offline portraits use the student id with an "SnS_" prefix, so student 7
                        ' gives Portrait_Path & "SnS_7.jpg".
                        If System.IO.File.Exists(Portrait_Path & "SnS_" & x & ".jpg") = False Then GoTo Line40
                    End If
                    ' Offline students carry their own mobile and email columns, so no
                    ' personal-details lookup is needed.
                    If missing_mobile = -1 Then
                        If Len(ViewSV("mobile", c)) = 0 Then GoTo Line40
                    End If


                    If missing_Email = -1 Then

                        If Len(ViewSV("email", c)) = 0 Then GoTo Line40

                    End If
                    If Students_With_notes = -1 Then
                        If Len(ViewSV("Notes", c)) > 0 Then GoTo Line40

                    End If
                    If Students_No_Notes = -1 Then
                        If Len(ViewSV("Notes", c)) = 0 Then GoTo Line40

                    End If
                    If Students_No_Pickups = -1 Then

                        DB_Family_View_Single5.OpenSV5("SELECT * FROM [tbl_sign_link_pickup3] Where [student_id]=" & Student_id & ";")
                        If MaxRowSV5 <> -1 Then GoTo Line41

                        DB_Family_View_Single5.OpenSV5("SELECT * FROM [tbl_sign_link_pickup4] Where [student_id]=" & Student_id & ";")
                        If MaxRowSV5 <> -1 Then GoTo Line41
                    Else
                        GoTo Line41
                    End If
                End If
Line40:
105:
                For pjt_item = 0 To Box.Items.Count - 1
                    If ListItemD(Box, pjt_item) = Student_id Then GoTo Line41
                Next

                Call ListBuild(Box, "", Student_id)

                ' Offline rows get person id 0, mode 2 and " (v)" after the given name.
                Tbl.Rows.Add(ViewSV("Surname", c) & " ", ViewSV("Given", c) & " (v)", ViewSV("student_id", c), 0, 2)


Line41:
110:
            Next


            Tbl.DefaultView.Sort = "Surname ASC,Name ASC"

            For Each drw As System.Data.DataRowView In Tbl.DefaultView
                ' Items carry surname plus name, then the student id, person id and mode.
                Call ListBuild15(Student, (drw(0) & drw(1)), drw(2), drw(3), drw(4))


            Next

        Catch ex As Exception

            Dim cc As String = ""
            Call err("Sign_load_Class_Students", ex, cc, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the online students-with-class query into the shared view. It is narrowed by
    ''' Sign_Department_Id when that is 0 or more, and by Sign_Class_Filter when that is set.
    ''' Department 3 with filter X gives the condition " Department_ID=3 AND X", and filter X alone
    ''' gives "X". With neither set, the query is opened unfiltered.
    ''' </summary>
    Public Sub Load_Students_Online_Records3()

        Dim c As Integer
        Dim Department_Sw As Integer
        Dim p As String = ""

        If Sign_Department_Id > -1 Then
            Department_Sw = -1
            p = " Department_ID=" & Sign_Department_Id

        Else
            p = ""
        End If

        Dim p1 As String = ""
        If Len(Sign_Class_Filter) > 0 Then
            ' Department_Sw stays 0 unless a department was set, so the AND is added only after a
            ' department condition.
            If Department_Sw = 0 Then
                p1 = Sign_Class_Filter

            Else
                p1 = " AND " & Sign_Class_Filter
            End If

        End If

        If Len(p1) > 0 Or Len(p) > 0 Then
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OnLine_Students_with_Class] Where " & p & p1 & ";")
        Else

            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OnLine_Students_with_Class")
        End If
    End Sub
    ''' <summary>
    ''' Builds the WHERE condition the same way as Load_Students_Online_Records3, applied to the
    ''' offline students-with-class query.
    ''' </summary>
    Public Sub Load_Students_Offline_Records3()
        Dim c As Integer
        Dim p As String = ""
        Dim Department_Sw As Integer
        If Sign_Department_Id > -1 Then
            Department_Sw = -1
            p = " Department_ID=" & Sign_Department_Id

        Else
            p = ""
        End If

        Dim p1 As String = ""
        If Len(Sign_Class_Filter) > 0 Then
            If Department_Sw = 0 Then
                p1 = Sign_Class_Filter

            Else
                p1 = " AND " & Sign_Class_Filter
            End If

        End If

        If Len(p1) > 0 Or Len(p) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OffLine_Students_with_Class] Where " & p & p1 & ";")

        Else

            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OffLine_Students_with_Class")

        End If
    End Sub
End Module
