' Manages the links between students and the adults who pick them up, and feeds the list boxes,
' check boxes and dialogs on the screens that edit those links. Each list item carries numbered
' fields read back with ListitemD15: field 1 is the local record id, field 2 the online person
' reference, and field 3 the mode, where 1 means online and 2 offline. Queries go through OpenSE,
' OpenSV and OpenSV2, each of which fills a shared result set read through MaxRow and View, so a
' new open on the same set replaces the rows of the last one. Values for the property dialogs
' travel through the shared pass1, pass2, pass3, PassA and pass20 variables. Most routines catch
' errors and hand them to err with a context name.
Imports System.IO

Module Manage_Common

    ''' <summary>
    ''' Removes the link between the selected student and the selected pickup person, choosing the
    ''' link table from their two modes: student 1 with pickup 1 uses pickup1, 1 with 2 uses
    ''' pickup2, 2 with 1 uses pickup3, and 2 with 2 uses pickup4. For example, an offline student
    ''' (mode 2) with an online adult (mode 1) is deleted from tbl_Sign_Link_pickup3. If either mode
    ''' is outside 1 and 2, no table is touched, yet the list item is still removed and success is
    ''' reported.
    ''' </summary>
    Public Sub Manage_Break_Links(student As ListBox, pickup As ListBox, btn_Break As Button, btn_properties As Button, list_mode As Integer)
        Try
            If student.SelectedIndex = -1 Then
                MsgBox("Please select a Student firsts before breaking a link", vbInformation, Pc)
                Return
            End If
            If pickup.SelectedIndex = -1 Then
                MsgBox("Please select a Pickup Person firsts before breaking a link", vbInformation, Pc)
                Return
            End If

            ' Nothing is read or deleted until the user confirms, so answering No leaves both the
            ' database and the lists unchanged.
            If MsgBox("Please confirm that you wish to remove this link.", vbYesNo + MsgBoxStyle.Critical, Pc) = vbNo Then
                Return
            End If

            ' Field 1 is the record id and field 3 the online or offline mode, as stored when the
            ' lists were built.
            Dim student_id As Integer = ListitemD15(student, 1, -1)
            Dim student_student As Integer = ListitemD15(student, 3, -1)
            Dim pickup_id As Integer = ListitemD15(pickup, 1, -1)
            Dim pickup_student As Integer = ListitemD15(pickup, 3, -1)

            'link S1P1
            If student_student = 1 And pickup_student = 1 Then
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] " &
                       "Where [Student_id]=" & student_id & " AND [Adult_id]=" & pickup_id & ";")
                ' MaxRowSE is the index of the last row, so -1 means no link exists. Only row 0 is
                ' deleted, so a duplicate link would survive.
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch ex As Exception
                        ' Rethrowing sends a failed save to the outer handler, which skips the
                        ' list removal and the success message, so the screen still shows the
                        ' link.
                        Throw

                    End Try
                End If
            End If
            'link S1P2
            If student_student = 1 And pickup_student = 2 Then
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] " &
                       "Where [Student_id]=" & student_id & " AND [Adult_id]=" & pickup_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw

                    End Try
                End If
            End If
            'link S2P1
            If student_student = 2 And pickup_student = 1 Then
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] " &
                       "Where [Student_id]=" & student_id & " AND [Adult_id]=" & pickup_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw

                    End Try
                End If
            End If
            'link S2P2
            If student_student = 2 And pickup_student = 2 Then
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] " &
                       "Where [Student_id]=" & student_id & " AND [Adult_id]=" & pickup_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw

                    End Try
                End If
            End If
            ' list_mode 1 means the pickup list is the one holding the linked entries for the
            ' chosen student; otherwise the student list holds them. Once that list is empty, both
            ' buttons are disabled because nothing is left to act on.
            If list_mode = 1 Then
                pickup.Items.RemoveAt(pickup.SelectedIndex)
                If pickup.Items.Count = 0 Then
                    btn_Break.Enabled = False
                    btn_properties.Enabled = False
                End If
            Else
                student.Items.RemoveAt(student.SelectedIndex)
                If student.Items.Count = 0 Then
                    btn_Break.Enabled = False
                    btn_properties.Enabled = False
                End If
            End If

            MsgBox("Success!" & Carriage_R_D & "Link has now been removed.", vbInformation, Pc)
        Catch ex As Exception
            Dim Err_pass As String = ""
            err("Manage Break Link", ex, Err_pass, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the property dialog for the selected pickup person. Online adults go to
    ''' Property_Pickup_Online with the person id, surname id and adult id. Offline adults go to
    ''' Property_Pickup_Offline, and their list entry is rebuilt if the dialog reports a change.
    ''' </summary>
    Public Sub Manage_Pickup_Properties(pickup As ListBox)
        Dim pickup_person_id As Integer ' Person_id
        Dim record_location As Integer ' holds the record location of the sql row
        Try
            If pickup.SelectedIndex = -1 Then
                MsgBox("Please Select a Pickup person first before entering the pickup area", vbInformation, Pc)
                Return
            End If

            ' Only ids and the mode are taken from the list; names are re-read from the database
            ' so the dialog shows current values.
            Dim pickup_id As Integer = ListitemD15(pickup, 1, -1)
            Dim pickup_student As Integer = ListitemD15(pickup, 3, -1)

            Dim pickup_Given As String = ""
            Dim pickup_Surname As String = ""
            If pickup_student = 1 Then
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] " &
                       "Where [Adult_Id]=" & pickup_id & ";")
                Dim pickup_Surname_Id As Integer ' Surname Id
                ' record_location is never assigned, so it stays 0 and the first matching row is
                ' read. No row means the adult was deleted after the list was loaded.
                If MaxRowSV > -1 Then
                    pickup_person_id = ViewSV("Person_id", record_location)
                    pickup_Surname_Id = ViewSV("Surname_Id", record_location)
                    pickup_Given = ViewSV("Name", record_location)
                    pickup_Surname = ViewSV("Surname", record_location)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Return
                End If
                pass1 = pickup_person_id ' Person Id
                pass2 = pickup_Surname_Id ' surname Id
                pass3 = pickup_id ' Adult Id
                PassA = pickup_Given & " " & pickup_Surname
                Property_Pickup_Online.ShowDialog()
            Else 'local offline pickup
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] " &
                       "Where [Adult_Id]=" & pickup_id & ";")
                If MaxRowSV > -1 Then
                    pickup_Given = ViewSV("Given", record_location)
                    pickup_Surname = ViewSV("Surname", record_location)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Return
                End If
                PassA = pickup_Given & " " & pickup_Surname
                pass1 = pickup_id ' Offline Adult Id
                pass2 = 0 ' surname Id
                ' pass20 is reset before the dialog opens so that only the dialog setting it to -1
                ' triggers the rebuild below.
                pass20 = 0
                Property_Pickup_Offline.ShowDialog()
                ' Rebuilds the item from PassA, which may now hold the edited name.
                ' pickup_person_id is still 0 on this path, matching the 0 stored for offline rows
                ' when the list is loaded.
                If pass20 = -1 Then
                    Dim location As Integer ' used store record origanal position
                    location = pickup.SelectedIndex
                    pickup.Items.RemoveAt(pickup.SelectedIndex)
                    ListBuild15(pickup, PassA, pickup_id, pickup_person_id, pickup_student)
                    ' below code sorting issue.
                    pickup.SelectedIndex = pickup.Items.Count - 1
                    pickup.Items.Insert(location, pickup.SelectedItem)
                    pickup.Items.RemoveAt(pickup.Items.Count - 1)
                    pickup.SelectedIndex = location
                End If
            End If
        Catch ex As Exception
            Dim Err_pass As String = ""
            err("Pickup Properties", ex, Err_pass, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the pickup list with online and offline adults, optionally filtered, then sorts them
    ''' together by surname and name. Filters 1 to 4 and 8 keep only adults missing a portrait, pin,
    ''' mobile, email or pickup id. Filter 5 keeps adults with no student links. Filters 6 and 7
    ''' keep adults whose notes are filled or empty. Any other value keeps everyone.
    ''' </summary>
    Public Sub Manage_load_Pickup_People(Pickup As ListBox, Pickup_Filter As Integer)
        Dim id As Integer ' used to hold an id field
        Try
            Pickup.Items.Clear()
            Dim picture_path As String
            ' A single table gathers both sources so that one sort orders them. The ids are stored
            ' as text, which is fine because only Surname and Name are sorted.
            Dim Sort_Pickup_Table As New DataTable
            Sort_Pickup_Table.Columns.Add("Surname", GetType(String))
            Sort_Pickup_Table.Columns.Add("Name", GetType(String))
            Sort_Pickup_Table.Columns.Add("Adult_Id", GetType(String))
            Sort_Pickup_Table.Columns.Add("Person_Id", GetType(String))
            Sort_Pickup_Table.Columns.Add("Mode", GetType(Integer))
            'online adult load
            If Pickup_Filter = 6 Or Pickup_Filter = 7 Then
                ' Only filters 6 and 7 read Notes, so only they use the query that includes that
                ' column.
                OpenSV("Qry_Sign_Find_Online_Pickup_Surname_Id_With_Notes")
            Else
                OpenSV("Qry_Sign_Find_Online_Pickup_Surname_Id")
            End If

            If MaxRowSV > -1 Then
                For i = 0 To MaxRowSV
                    If Pickup_Filter = 1 Then 'portrait filter active
                        id = ViewSV("person_id", i)
                        ' Online portraits are named by person id, while offline ones use an SnP_
                        ' prefix with the adult id, so each branch builds a different path.
                        picture_path = Portrait_Path & id & ".jpg"
                        If File.Exists(picture_path) Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 2 Then 'Pin filter active
                        If Len(ViewSV("pin", i)) > 0 Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 3 Then 'mobile filter active
                        id = ViewSV("person_id", i)
                        If Find_If_Missing_Pickup_Online_Mobile(id) = 0 Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 4 Then ' Email filter active
                        id = ViewSV("person_id", i)
                        If Find_If_Missing_Pickup_Online_Email(id) = 0 Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 5 Then ' adult active
                        ' The link check opens the second result set, so the online rows being
                        ' looped here in the first set stay intact.
                        id = ViewSV("adult_id", i)
                        If Find_If_Missing_Student_pickup_online(id) = False Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 6 Then 'note filled in
                        If Len(ViewSV("Notes", i)) <= 0 Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 7 Then 'note has no content.
                        If Len(ViewSV("Notes", i)) <> 0 Then GoTo skip_record_online_pickup_person
                    End If
                    If Pickup_Filter = 8 Then 'Pickup ID
                        If Len(ViewSV("Pickup_ID", i)) > 0 Then GoTo skip_record_online_pickup_person
                    End If
                    ' The trailing space on the surname lets the later concatenation read as
                    ' "Surname Name". Online rows carry mode 1 and their person id.
                    Sort_Pickup_Table.Rows.Add(ViewSV("Surname", i) & " ", ViewSV("Name", i), ViewSV("Adult_id", i), ViewSV("person_id", i), 1)
skip_record_online_pickup_person:
100:            Next i
            End If

            'offline adult load
            OpenSV("Tbl_Sign_parent_offline")
            ' Reopening the first result set discards the online rows, which is safe because they
            ' were already copied into the table.
            If MaxRowSV > -1 Then
                For i = 0 To MaxRowSV
                    If Pickup_Filter = 1 Then 'portrait filter active
                        id = ViewSV("adult_id", i)
                        picture_path = Portrait_Path & "SnP_" & id & ".jpg"
                        If File.Exists(picture_path) Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 2 Then 'Pin filter active
                        If Len(ViewSV("pin", i)) > 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 3 Then 'mobile filter active
                        If Len(ViewSV("mobile", i)) > 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 4 Then ' Email filter active
                        If Len(ViewSV("email", i)) > 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 5 Then ' adult active
                        id = ViewSV("adult_id", i)
                        If Find_If_Missing_Student_pickup_offline(id) = False Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 6 Then 'note filled in
                        If Len(ViewSV("Notes", i)) <= 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 7 Then 'note has no content.
                        If Len(ViewSV("Notes", i)) <> 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    If Pickup_Filter = 8 Then 'Pickup_Id 
                        If Len(ViewSV("Pickup_ID", i)) > 0 Then GoTo skip_record_offline_pickup_person
                    End If
                    ' Offline rows are marked with " (v)" after the given name, have no online
                    ' person id (0), and carry mode 2.
                    Sort_Pickup_Table.Rows.Add(ViewSV("Surname", i) & " ", ViewSV("Given", i) & " (v)", ViewSV("Adult_id", i), 0, 2)
skip_record_offline_pickup_person:
110:            Next i
            End If
            'Now create the sorted list.
            Sort_Pickup_Table.DefaultView.Sort = "Surname ASC,Name ASC"
            ' The view is walked in sorted order. For example, "Lee " with "Amy" comes before "Lee
            ' " with "Amy (v)", so an online adult precedes an offline one with the same name.
            For Each row As DataRowView In Sort_Pickup_Table.DefaultView
                ListBuild15(Pickup, row(0) & row(1), row(2), row(3), row(4))
            Next
        Catch ex As Exception
            Dim Err_pass As String = ""
            err("Sign_load_Pickup_People", ex, Err_pass, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the online adult has no rows in pickup1 or pickup3, the two tables used
    ''' for online pickup people with either student mode. The second result set is used so that
    ''' callers looping over the first set are not disturbed.
    ''' </summary>
    Public Function Find_If_Missing_Student_pickup_online(p_id As Integer)
        Dim note As Object = False
        OpenSV2("SELECT * FROM [tbl_sign_link_pickup1] " &
        "WHERE [adult_id]=" & p_id & ";")
        If MaxRowSV2 > -1 Then Return False
        OpenSV2("SELECT * FROM [tbl_sign_link_pickup3] " &
        "WHERE [adult_id]=" & p_id & ";")
        If MaxRowSV2 > -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the offline adult has no rows in pickup2 or pickup4, the tables used for
    ''' offline pickup people.
    ''' </summary>
    Public Function Find_If_Missing_Student_pickup_offline(p_id As Integer)
        Dim note As Object = False
        OpenSV2("SELECT * FROM [tbl_sign_link_pickup2] " &
        "WHERE [adult_id]=" & p_id & ";")
        If MaxRowSV2 > -1 Then Return False
        OpenSV2("SELECT * FROM [tbl_sign_link_pickup4] " &
        "WHERE [adult_id]=" & p_id & ";")
        If MaxRowSV2 > -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Loads the classes of the current Sign_Department_Id into the checked list, with each item
    ''' carrying its class id. When no rows are found, MaxRowSV is -1 and the loop adds nothing.
    ''' Errors are not caught here and pass to the caller.
    ''' </summary>
    Public Sub Manage_Load_Class(Class_Attach As CheckedListBox)
        Class_Attach.Items.Clear()
        Dim ClassN As String
        Dim ClassId As Integer
        OpenSV("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & Sign_Department_Id & ";")
        For i = 0 To MaxRowSV
            ClassN = ViewSV("Class_G", i)
            ClassId = ViewSV("Class_id", i)
            ListBuild(Class_Attach, ClassN, ClassId)
        Next i
    End Sub

    ''' <summary>
    ''' Shows the selected student's portrait, or hides the picture box when no file exists. Online
    ''' students use their person reference in field 2 with a plain file name. Offline students use
    ''' their record id in field 1 with an SnS_ prefix. With no selection, nothing changes.
    ''' </summary>
    Public Sub Manage_Load_Student_Portrait(student As ListBox, preview_image As PictureBox)
        Try
            Dim student_location As Integer ' holds if the student is online or offline
            Dim student_id As Integer ' holds the student's ID
            Dim filename As String
            If student.SelectedIndex > -1 Then
                student_location = ListitemD15(student, 3, -1)
                ' The temporary asset image is removed before any portrait is loaded, whether or
                ' not a portrait is found.
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                End If
                If student_location = 1 Then
                    student_id = ListitemD15(student, 2, -1) ' return online reference
                    filename = Portrait_Path & student_id & ".jpg"
                    If IO.File.Exists(filename) Then
                        load_Link_preview_Image(preview_image, filename, 0)
                        preview_image.Visible = True
                    Else
                        preview_image.Visible = False
                    End If
                Else
                    student_id = ListitemD15(student, 1, -1) ' return offline referennce
                    filename = Portrait_Path & "SnS_" & student_id & ".jpg"
                    If IO.File.Exists(filename) Then
                        load_Link_preview_Image(preview_image, filename, 0)
                        preview_image.Visible = True
                    Else
                        preview_image.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            Dim Err_pass As String = ""
            err("Manage Student Portrait", ex, Err_pass, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the flags, notes and class ticks, then ticks the classes the selected student belongs
    ''' to and loads their alert flags and notes. For online students, classes are looked up by
    ''' person id and flags by student id; for offline students, both use the student id. Errors are
    ''' not caught here.
    ''' </summary>
    Public Sub Manage_Find_Students_In_Class(Class_Attach As CheckedListBox, student As ListBox, Custody_Alert As CheckBox, Medical As CheckBox, Protection As CheckBox, Violence As CheckBox, Comments As TextBox)
        Dim student_id As Integer ' refering to Online Student or Local Student
        Dim Class_id As Integer ' Record holding class number
        Dim module_location As Integer ' holds the record location of the sql row
        'setup linked children
        Custody_Alert.Checked = False
        Protection.Checked = False
        Violence.Checked = False
        Medical.Checked = False
        Comments.Text = ""

        For i = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(i, False)
        Next i
        ' Only mode 1 is treated as online; every other value takes the offline branch.
        If ListitemD15(student, 3, -1) = 1 Then
            student_id = ListitemD15(student, 1, -1)
            Dim online_student_id As Integer = ListitemD15(student, 2, -1)
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Online] " &
                   "WHERE [person_id]=" & online_student_id & ";")
            ' Each class row ticks the first list item with the same id. A class outside the
            ' loaded department has no item and is ignored.
            For j = 0 To MaxRowSV
                Class_id = ViewSV("Class_id", j)
                For k = 0 To Class_Attach.Items.Count - 1
                    If ListItemD(Class_Attach, k) = Class_id Then
                        Class_Attach.SetItemChecked(k, True)
                        Exit For
                    End If
                Next k
            Next j
            OpenSV("SELECT * FROM [tbl_Sign_Student_Online] " &
                    "WHERE [student_id]=" & student_id & ";")
            ' module_location stays 0, so the first row supplies the flags. When no row exists,
            ' the controls keep the cleared values set above.
            If MaxRowSV > -1 Then
                Medical.Checked = ViewSV("Medical", module_location)
                Custody_Alert.Checked = ViewSV("Custody_Alert", module_location)
                Protection.Checked = ViewSV("Protection_Order", module_location)
                Violence.Checked = ViewSV("Family_Violence", module_location)
                Comments.Text = ViewSV("Notes", module_location)
            Else
                Return
            End If
        Else 'student is offline
            student_id = ListitemD15(student, 1, -1)
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Offline] " &
                   "WHERE [student_id]=" & student_id & ";")
            For j = 0 To MaxRowSV
                Class_id = ViewSV("Class_id", j)
                For k = 0 To Class_Attach.Items.Count - 1
                    If ListItemD(Class_Attach, k) = Class_id Then
                        Class_Attach.SetItemChecked(k, True)
                        Exit For
                    End If
                Next k
            Next j
            OpenSV("SELECT * FROM [tbl_Sign_Student_Offline] " &
                "WHERE [student_id]=" & student_id & ";")
            If MaxRowSV > -1 Then
                Medical.Checked = ViewSV("Medical", module_location)
                Custody_Alert.Checked = ViewSV("Custody_Alert", module_location)
                Protection.Checked = ViewSV("Protection_Order", module_location)
                Violence.Checked = ViewSV("Family_Violence", module_location)
                Comments.Text = ViewSV("Notes", module_location)
            End If


        End If

    End Sub

End Module
