' Links one student to the adults who may collect them and to the classes they attend. Links are
' stored through the SE recordset helpers and stored links are read back through the SV helpers. A
' student is picked in one of three lists (existing links, the student database, visitors); the
' change routines keep only one of them selected and, for a database student, fill the family
' pickup list and tick the stored classes and pickups. Btn_Create_Link_Click resolves an online
' student id, deletes that student's rows from all four pickup tables, writes a row for each
' ticked adult and class, and sends a ☺-separated summary record when Cloud_Active is -1. It then
' reloads the link list, shows a summary through Work_out_Closing_message and closes unless
' Dont_Exit or Dont_leave keeps the form open; form-level flags such as Change, Dont_leave and the
' Current_loaded_Student indexes carry state between the handlers.
Partial Public Class Link_B_Student_Class_Pickup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the chosen student's pickup and class links from the ticks on the form and reports
    ''' the result. Any exception, including those rethrown by the inner save blocks, ends in the
    ''' err call at the bottom, and saves already made by earlier SaveSE calls are not undone by
    ''' this method.
    ''' </summary>
    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click
        Dim Cloud_Record As String
        Dim Cound_R As String
        Dim Cound_W As String
        Dim XYZ As Integer
        Dim XYZ1 As Integer
        Dim student_id As Integer
        Dim Xhlc As Integer
        Dim Student_Person_ID As Integer
        Dim u1 As Integer
        Dim u As Integer
        Dim Cloud_Student_Type As Integer
        Dim Pickup_Person_id As Integer
        Dim Adult_id As Integer
        Dim Pickup_index As Integer
        Dim Temp_U1_id As Integer
        Dim Temp_Mobile_Tel_Opt As Integer
        Dim Temp_Mobile_Tel_Per_id As Integer
        Dim Temp_E_Mail_Opt As Integer
        Dim Temp_E_Mail_Per_id As Integer

        Try
            Cloud_Record = ""
            Cound_R = ""
            Cound_W = ""

            ' Both checks use And, so the click goes on when any one student list has a selection
            ' and any one pickup list has a tick; classes may be left unticked.
            If Student_DB.SelectedIndex = -1 And Student_Visitor.SelectedIndex = -1 And Link_files.SelectedIndex = -1 Then
                MsgBox("Please choose a student first before continuing to create a link", vbInformation, Pc)
                Exit Sub
            End If
            If Pickup_Family_File.CheckedItems.Count = 0 And Pickup_PC.CheckedItems.Count = 0 And Pickup_Visitor.CheckedItems.Count = 0 Then
                MsgBox("Please choose the pickup person for the student before continuing to create a link", vbInformation, Pc)
                Exit Sub
            End If
            ' The three lists are tested in order and a later match overwrites an earlier one. The
            ' link list gives the type from column 3 and the online id from column 1, with Xhlc =
            ' 1; the database list gives type 1 and the person id from column 2, with Xhlc = 2;
            ' the visitor list gives type 2 and its item data as the id. Any type other than 1,
            ' including -1, becomes 2 below.
            Cloud_Student_Type = -1
            If Link_files.SelectedIndex > -1 Then
                Cloud_Student_Type = ListitemD15(Link_files, 3, -1)
                student_id = ListitemD15(Link_files, 1, -1)
                Xhlc = 1
            End If
            If Student_DB.SelectedIndex > -1 Then
                Cloud_Student_Type = 1
                Student_Person_ID = ListItemD2(Student_DB, 2, -1)
                Xhlc = 2
            End If
            If Student_Visitor.SelectedIndex > -1 Then
                Cloud_Student_Type = 2
                student_id = ListItemD(Student_Visitor, -1)
            End If
            ' Only type 1 needs an online student row, looked up by student_id for the link list
            ' path and by person_id for the database path. When none exists, a new id from
            ' get_unique_id(u1, 88) becomes the row's Student_id and the student_id used for every
            ' link below; if get_unique_id does not return -1, no row is written and student_id
            ' keeps the value it had.
            If Cloud_Student_Type = 1 Then
                If Xhlc = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [student_id]=" & student_id & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & Student_Person_ID & ";")
                End If
                If MaxRowSE = -1 Then
                    If get_unique_id(u1, 88) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", Student_Person_ID)
                        RowDataSE("Student_id", u1)
                        UpdateRowSE()
                        ' The inner Try only rethrows, so a failed save skips the rest of the
                        ' click and goes to the outer handler.
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        student_id = u1
                    End If
                Else
                    ' An existing online row supplies the id from its first row.
                    student_id = ViewSE("Student_id", 0)
                End If
            Else
                Cloud_Student_Type = 2
            End If
            If Cloud_Active = -1 Then
                ' Example: a type 1 student chosen from the database list (Xhlc 2), online id 57,
                ' person 12, department 3 gives "33☺1☺2☺57☺12☺3"; pickup, section and class fields
                ' are appended below.
                Cloud_Record = "33"
                Cloud_Record = Cloud_Record & "☺" & Cloud_Student_Type
                Cloud_Record = Cloud_Record & "☺" & Xhlc
                Cloud_Record = Cloud_Record & "☺" & student_id
                Cloud_Record = Cloud_Record & "☺" & Student_Person_ID
                Cloud_Record = Cloud_Record & "☺" & Sign_Department_Id
            End If
            ' All four pickup tables are emptied for this student_id whatever the type, so an
            ' adult who is no longer ticked loses the link; the loops below add back only what is
            ' ticked.
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            ' IndexOf gives the position of the first item equal to the ticked one, and that
            ' position supplies the person id (column 2) and the display name. The name goes into
            ' Cound_W before the lookup, so it appears in the closing message even when the person
            ' is skipped.
            For Each Item In Pickup_Family_File.CheckedItems
                Pickup_index = Pickup_Family_File.Items.IndexOf(Item)
                Pickup_Person_id = ListItemD2(Pickup_Family_File, 2, Pickup_index)
                Cound_W = Cound_W & ListDesc(Pickup_Family_File, Pickup_index) & Carriage_R
                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Pickup_Person_id & ";")
                ' A person without an online parent row gets one with a new Adult_id from
                ' get_unique_id(u1, 89) and the contact options found by
                ' Find_Sign_SmS_Mobile_Preffered; when no id can be had, Continue For skips the
                ' person, adding no cloud pair and no link.
                If MaxRowSE = -1 Then
                    If get_unique_id(u1, 89) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", Pickup_Person_id)
                        RowDataSE("Adult_id", u1)
                        Find_Sign_SmS_Mobile_Preffered(Pickup_Person_id, Temp_Mobile_Tel_Opt, Temp_Mobile_Tel_Per_id, Temp_E_Mail_Opt, Temp_E_Mail_Per_id)
                        RowDataSE("Contact_Mobile_Option", Temp_Mobile_Tel_Opt)
                        RowDataSE("Contact_Mobile_Person_ID", Temp_Mobile_Tel_Per_id)
                        RowDataSE("Contact_Email_Option", Temp_E_Mail_Opt)
                        RowDataSE("Contact_Email_Person_ID", Temp_E_Mail_Per_id)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        Adult_id = u1
                    Else
                        Continue For
                    End If
                Else
                    Adult_id = ViewSE("Adult_id", 0)
                End If
                ' Each family pickup adds a person id and Adult_id pair to the cloud record.
                If Cloud_Active = -1 Then
                    Cloud_Record = Cloud_Record & "☺" & Pickup_Person_id & "☺" & Adult_id
                End If
                ' Adults from the family and PC lists go to pickup1 for type 1 students and to
                ' pickup3 otherwise. The existence check stops a second row when the same adult is
                ' ticked in both lists, though the cloud record still gets a pair for each tick.
                If Cloud_Student_Type = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                End If
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", student_id)
                    RowDataSE("Adult_id", Adult_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Next
            If Cloud_Active = -1 Then
                ' The Section markers end each group, so the family pairs, the PC pairs and the
                ' single visitor ids can be told apart in the record.
                Cloud_Record = Cloud_Record & "☺" & "Section1"
            End If
            ' Same steps as the family loop, for adults ticked in the PC list; the links land in
            ' the same table, so an adult already added from the family list is not added twice.
            For Each Item In Pickup_PC.CheckedItems
                Pickup_index = Pickup_PC.Items.IndexOf(Item)
                Pickup_Person_id = ListItemD2(Pickup_PC, 2, Pickup_index)
                Cound_W = Cound_W & ListDesc(Pickup_PC, Pickup_index) & Carriage_R
                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Pickup_Person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(u1, 89) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", Pickup_Person_id)
                        RowDataSE("Adult_id", u1)
                        Find_Sign_SmS_Mobile_Preffered(Pickup_Person_id, Temp_Mobile_Tel_Opt, Temp_Mobile_Tel_Per_id, Temp_E_Mail_Opt, Temp_E_Mail_Per_id)
                        RowDataSE("Contact_Mobile_Option", Temp_Mobile_Tel_Opt)
                        RowDataSE("Contact_Mobile_Person_ID", Temp_Mobile_Tel_Per_id)
                        RowDataSE("Contact_Email_Option", Temp_E_Mail_Opt)
                        RowDataSE("Contact_Email_Person_ID", Temp_E_Mail_Per_id)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        Adult_id = u1
                    Else
                        Continue For
                    End If
                Else
                    Adult_id = ViewSE("Adult_id", 0)
                End If
                If Cloud_Active = -1 Then
                    Cloud_Record = Cloud_Record & "☺" & Pickup_Person_id & "☺" & Adult_id
                End If
                If Cloud_Student_Type = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                End If
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", student_id)
                    RowDataSE("Adult_id", Adult_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Next
            If Cloud_Active = -1 Then
                Cloud_Record = Cloud_Record & "☺" & "Section2"
            End If
            ' Visitor item data is used directly as the Adult_id, with no parent online row, and
            ' the cloud record gets that id alone. Visitor links go to pickup2 for type 1 students
            ' and to pickup4 otherwise, tables the other loops do not write.
            For Each Item In Pickup_Visitor.CheckedItems
                Pickup_index = Pickup_Visitor.Items.IndexOf(Item)
                Adult_id = ListItemD(Pickup_Visitor, Pickup_index)
                Cound_W = Cound_W & ListDesc(Pickup_Visitor, Pickup_index) & Carriage_R
                If Cloud_Active = -1 Then
                    Cloud_Record = Cloud_Record & "☺" & Adult_id
                End If
                If Cloud_Student_Type = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & student_id & " AND [Adult_Id]=" & Adult_id & ";")
                End If
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", student_id)
                    RowDataSE("Adult_id", Adult_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Next
            If Cloud_Active = -1 Then
                Cloud_Record = Cloud_Record & "☺" & "Section3"
            End If
            ' Clear_Link_Classes gets the same id and type before the ticked classes are written
            ' to Link_Class1 for type 1 and Link_Class2 otherwise. Cound_R collects the class
            ' names and stays empty when no class is ticked, which selects the not-attached
            ' closing message.
            Clear_Link_Classes(student_id, Cloud_Student_Type)
            For Each item In Class_Attach.CheckedItems
                XYZ = Class_Attach.Items.IndexOf(item)
                XYZ1 = ListItemD(Class_Attach, XYZ)
                Cound_R = Cound_R & ListDesc(Class_Attach, XYZ) & Carriage_R
                If Cloud_Student_Type = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & student_id & " AND [Class_id]=" & XYZ1 & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & student_id & " AND [Class_id]=" & XYZ1 & ";")
                End If
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", student_id)
                    RowDataSE("Class_id", XYZ1)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
                ' Class ids follow Section3 in tick order. With one family pickup (person 12,
                ' adult 40), visitor 9 and class 5, the earlier example grows to
                ' "33☺1☺2☺57☺12☺3☺12☺40☺Section1☺Section2☺9☺Section3☺5".
                If Cloud_Active = -1 Then
                    Cloud_Record = Cloud_Record & "☺" & XYZ1
                End If
            Next
            If Cloud_Active = -1 Then
                Create_Cloud_People_Record(Cloud_Record)
            End If
            '-------------------------------------------------------------------
            '   Load_Link loads current Link list to ensure that is is setup
            '   correctly.
            '-------------------------------------------------------------------
            CRM_Student_Class_Change = -1
            pass17 = -1
            ' Column 1 of the selected link entry is kept across the reload, and afterwards the
            ' first entry with the same value is selected again; when the link list had no
            ' selection, Temp_U1_id stays -1 and nothing is reselected.
            Temp_U1_id = -1
            If Link_files.SelectedIndex > -1 Then
                Temp_U1_id = ListitemD15(Link_files, 1, -1)
            End If
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            If Temp_U1_id > -1 Then
                For u = 0 To Link_files.Items.Count - 1
                    If ListitemD15(Link_files, 1, u) = Temp_U1_id Then
                        Link_files.SelectedIndex = u
                        Exit For
                    End If
                Next u
            End If
            '----------------------------------------------------------------
            '   Cause Class_clear_Click to work
            '----------------------------------------------------------------
            Current_loaded_Class2_index = -1
            Class_Teacher.Items.Clear()
            Class_Students.Items.Clear()
            Class_List.SelectedIndex = -1
            Btn_Class_Properties2.Enabled = False
            Btn_Teachers_properties.Enabled = False
            Btn_Class_Student_Properties.Enabled = False
            ' Cound_R becomes the class text and Cound_W the pickup text of the message.
            Work_out_Closing_message(Cound_R, Cound_W)
            ' Change = 0 marks the student as saved, so Student_DB_SelectedIndexChanged does not
            ' ask again.
            Change = 0
            ' Dont_leave is -1 while Student_DB_SelectedIndexChanged saves the previous student
            ' through this click, which keeps the form open for the newly chosen one.
            If Dont_Exit.Checked = True Or Dont_leave = -1 Then
            Else
                Close()
            End If


        Catch ex As Exception
            Dim ST2 As String
            ST2 = ""
            ' ST2 is passed empty, and the text names where the error came from.
            err("Sign In/Out Link 2 Create Link Btn Create", ex, ST2, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The student's name comes from the list on the Student_Tab page now shown: 0 the link list, 1
    ''' the database list, 2 the visitor list; any other page adds no name. Both branches end with
    ''' the pickup names, so only the class part differs.
    ''' </summary>
    Sub Work_out_Closing_message(ByVal Class_Name As String, ByVal Pickup_Name As String)
        Dim Closing_Message As String
        Closing_Message = "Success!" & Carriage_R_D
        Select Case Student_Tab.SelectedIndex
            Case 0
                Closing_Message = Closing_Message & ListDesc(Link_files, -1)
            Case 1
                Closing_Message = Closing_Message & ListDesc(Student_DB, -1)
            Case 2
                Closing_Message = Closing_Message & ListDesc(Student_Visitor, -1)
        End Select
        If Len(Class_Name) > 0 Then
            Closing_Message = Closing_Message & " Is in the following Classes..." & Carriage_R_D & Class_Name & Carriage_R & "And will be picked up by..." & Carriage_R_D & Pickup_Name
        Else
            Closing_Message = Closing_Message & " Is Currently NOT attached to any classes" & Carriage_R_D & "And Will be picked up by..." & Carriage_R_D & Pickup_Name
        End If
        MsgBox(Closing_Message, vbInformation, Pc)
    End Sub

    Private Sub Student_DB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Student_DB.SelectedIndexChanged
        Dim ST2 As String
        Dim R As Integer

        Try
            ' Setting SelectedIndex back to the recorded index below raises this event again, and
            ' this test makes that nested call return at once.
            If Current_loaded_Student2_index = Student_DB.SelectedIndex Then
                Exit Sub
            End If
            If Resetting_Program = -1 Then
                Exit Sub
            End If
            ' With unsaved changes, Yes selects the previous student again and runs Create for it
            ' with Dont_leave = -1 so the form does not close; No drops the changes. Either way
            ' the selection current afterwards is recorded and loaded.
            If Change = -1 Then
                R = MsgBox("Do you wish to save the changes to the previous Student?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
                If R = MsgBoxResult.Yes Then
                    Student_DB.SelectedIndex = Current_loaded_Student2_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            Current_loaded_Student2_index = Student_DB.SelectedIndex
            ' The flag is set to -1 around Student_DB_Change, so a change event raised meanwhile
            ' records the index and returns without loading again. After the load, the recorded
            ' index goes back to -1 and Change to 0.
            If Changing_Select_Index = -1 Then
                Exit Sub
            End If
            Changing_Select_Index = -1
            Student_DB_Change()
            Changing_Select_Index = 0
            Current_loaded_Student2_index = -1
            Change = 0
        Catch ex As Exception
            ST2 = ""
            err("Sign In/Out Link 2 Create Link Student Select change", ex, ST2, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Only acts when the Student_DB tab (index 1) is showing.
    ''' </summary>
    ' The link list (tab 0) and the visitor list (tab 2) take the selection as Student_DB_Change
    ' does for tab 1: the other student lists are cleared and only their own panel is enabled.
    Sub Link_Files_Change()
        ' The body runs only for a selection made while tab 0 is shown.
        ' Current_loaded_Student1_index is left as it is, while the other two routines reset it.
        If Link_files.SelectedIndex > -1 And Student_Tab.SelectedIndex = 0 Then
            Student_DB.SelectedIndex = -1
            Student_Visitor.SelectedIndex = -1
            Current_loaded_Student2_index = -1
            Current_loaded_Student3_index = -1
            Panel_Link_Files.Enabled = True
            Panel_Student_DB.Enabled = False
            Panel_Student_Visitor.Enabled = False
        End If
    End Sub
    Private Sub Link_files_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Link_files.SelectedIndexChanged
        Link_Files_Change()
    End Sub
    Sub Student_Visitor_Change()
        If Student_Visitor.SelectedIndex > -1 And Student_Tab.SelectedIndex = 2 Then
            Student_DB.SelectedIndex = -1
            Link_files.SelectedIndex = -1
            ' Each change routine resets the loaded indexes of the two other lists: here 1 and 2,
            ' leaving 3; Link_Files_Change leaves 1 and Student_DB_Change leaves 2.
            Current_loaded_Student1_index = -1
            Current_loaded_Student2_index = -1
            Panel_Link_Files.Enabled = False
            Panel_Student_DB.Enabled = False
            Panel_Student_Visitor.Enabled = True
        End If
    End Sub
    ' Shows the first pickup tab that holds a tick (family, then all families, then visiting).
    Sub Reset_Step3()
        ' Nothing moves unless Tab3_Select is ticked. With no tick anywhere, the family tab is
        ' shown if it has entries, else tab 1.
        If Tab3_Select.Checked = False Then Exit Sub
        If Pickup_Family_File.CheckedItems.Count > 0 Then
            Pickup_Tab.SelectedIndex = 0
        ElseIf Pickup_PC.CheckedItems.Count > 0 Then
            Pickup_Tab.SelectedIndex = 1
        ElseIf Pickup_Visitor.CheckedItems.Count > 0 Then
            Pickup_Tab.SelectedIndex = 2
        ElseIf Pickup_Family_File.Items.Count > 0 Then
            Pickup_Tab.SelectedIndex = 0
        Else
            Pickup_Tab.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Runs only for a selection made while tab 1 is shown. Column 1 of the database entry is
    ''' passed to Student_On_Line_Setup as its family_id, and the online Student_Id, or 0, as its
    ''' student_id.
    ''' </summary>
    Sub Student_DB_Change()
        Dim student_id As Integer
        Dim Student_Person_ID As Integer
        Dim XYZ As Integer
        If Student_DB.SelectedIndex > -1 And Student_Tab.SelectedIndex = 1 Then
            XYZ = Student_DB.SelectedIndex
            Step2.Enabled = True
            Step3.Enabled = True
            ' The family list is emptied just before this test, so its ticks are gone; Create
            ' stays enabled only if the PC or visitor lists still hold ticks, until a tick raises
            ' Pickup_ItemCheck.
            Pickup_Family_File.Items.Clear()
            If Pickup_Family_File.CheckedItems.Count = 0 And Pickup_Visitor.CheckedItems.Count = 0 And Pickup_PC.CheckedItems.Count = 0 Then
                Btn_Create_Link.Enabled = False
            End If
            student_id = ListItemD2(Student_DB, 1, -1)
            Student_Person_ID = ListItemD2(Student_DB, 2, -1)
            ' Classes are unticked here and again in Student_On_Line_Setup before the stored ones
            ' are ticked.
            For j = 0 To Class_Attach.Items.Count - 1
                Class_Attach.SetItemChecked(j, False)
            Next j
            ' A student without an online row has no stored links: online id 0 matches none, so the
            ' family list is filled and no pickup is ticked.
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] WHERE [person_id]=" & Student_Person_ID & ";")
            If MaxRowSV > -1 Then
                Dim Link_id As Integer
                Link_id = ViewSV("Student_Id", 0)
                Student_On_Line_Setup(student_id, Link_id)
            Else
                Student_On_Line_Setup(student_id, 0)
            End If
            Reset_Step3()
            ' After loading, the other student lists lose their selection, and Panel1 and the
            ' pickup panels are disabled, leaving Panel_Student_DB enabled.
            Student_Visitor.SelectedIndex = -1
            Link_files.SelectedIndex = -1
            Current_loaded_Student1_index = -1
            Current_loaded_Student3_index = -1

            Class_Attach.SelectedIndex = -1
            Pickup_Family_File.SelectedIndex = -1
            Pickup_Visitor.SelectedIndex = -1
            Pickup_PC.SelectedIndex = -1
            Panel1.Enabled = False
            Panel_Link_Files.Enabled = False
            Panel_Student_DB.Enabled = True
            Panel_Student_Visitor.Enabled = False
            Panel_Student_Visitor.Enabled = False
            Panel_Pickup_Family_File.Enabled = False
            Panel_Pickup_Visitors.Enabled = False
            Panel_Pickup_PC.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the form for one student in three steps: family members from
    ''' Qry_Registry_Connect_People into the family list, the stored classes as ticks in
    ''' Class_Attach, and the stored pickups through Sign_Load_Student_Online_Pickup_Into_Listboxes.
    ''' </summary>
    Sub Student_On_Line_Setup(ByVal family_id As Integer, ByVal student_id As Integer)
        Dim Z As Integer
        Dim Last_Adult As Integer
        Dim X As Integer
        Dim Pickup_index As Integer
        Dim Class_index As Integer
        Dim Page_up_ok As Integer
        Dim Page_old As Integer
        Dim Tab_Old As Integer
        Dim ST2 As String
        Try
            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [surname_ID]=" & Trim(Str(family_id)) & ";")
            For X = 0 To MaxRowSV
                Z = ViewSV("Person_id", X)
                ' A row is added only when its Person_id differs from the previous row's, so
                ' repeats of one person are dropped only when adjacent. Last_Adult starts at 0, so
                ' rows 5, 5, 8 add persons 5 and 8, and a first row with Person_id 0 is not added.
                ' People whose Decease value is not 0 are left out.
                If Z <> Last_Adult Then
                    Last_Adult = Z
                    If ViewSV("Decease", X) = 0 Then
                        ListBuild2(Pickup_Family_File, ViewSV("Surname", X) & " " & ViewSV("Name", X), family_id, Z, -7)
                    End If
                End If
            Next X
            For Pickup_index = 0 To Class_Attach.Items.Count - 1
                Class_Attach.SetItemChecked(Pickup_index, False)
            Next Pickup_index
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Online] WHERE [student_id]=" & student_id & ";")
            For Pickup_index = 0 To MaxRowSV
                Class_index = ViewSV("Class_id", Pickup_index)
                ' Each stored Class_id ticks the first Class_Attach entry whose item data matches;
                ' ids with no entry are ignored.
                For X = 0 To Class_Attach.Items.Count - 1
                    If ListItemD(Class_Attach, X) = Class_index Then
                        Class_Attach.SetItemChecked(X, True)
                        Exit For
                    End If
                Next X
            Next Pickup_index
            Sign_Load_Student_Online_Pickup_Into_Listboxes(student_id, Page_up_ok, Pickup_Family_File, Pickup_PC, Pickup_Visitor)
            ' Page_up_ok from the load call sets Pickup_PC's top row, and 10000 or more skips the
            ' scroll. Only on the first call (First_time_Tab = 0) is tab 1 shown, DoEvents run and
            ' TopIndex set before the earlier tab is restored; First_time_Tab then stays -1, so
            ' later calls set TopIndex without switching tabs.
            If Page_up_ok < 10000 Then
                If First_time_Tab = 0 Then
                    Tab_Old = -1
                    Page_old = Pickup_Tab.SelectedIndex
                    Pickup_Tab.SelectedIndex = 1
                End If
                Application.DoEvents()
                Pickup_PC.TopIndex = Page_up_ok
                If Tab_Old = -1 Then
                    Pickup_Tab.SelectedIndex = Page_old
                    First_time_Tab = -1
                End If
            End If
            ' Change is cleared so the ticks set while loading do not count as unsaved edits.
            Change = 0
        Catch ex As Exception
            ST2 = ""
            err("Sign In/Out Link 2 Create Link Student on line setup ", ex, ST2, 0)
        End Try
    End Sub
    ''' <summary>
    ''' A ticked pickup person lets the link be created again, as Link_C_Pickup_Student's lists do: Student_DB_Change
    ''' disables Create while no pickup is ticked. ItemCheck comes before CheckedItems changes, so the tick being
    ''' taken off is left out of the count.
    ''' </summary>
    Private Sub Pickup_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Pickup_PC.ItemCheck, Pickup_Family_File.ItemCheck, Pickup_Visitor.ItemCheck
        Dim ticked As Integer = Pickup_PC.CheckedItems.Count + Pickup_Family_File.CheckedItems.Count + Pickup_Visitor.CheckedItems.Count
        ' Example: with one PC tick, taking it off counts 1, minus 1 for the current tick gives 0,
        ' and NewValue is unchecked, so Create is disabled; ticking the first item counts 0 but
        ' NewValue is checked, so Create is enabled.
        If e.CurrentValue = CheckState.Checked Then ticked -= 1
        Btn_Create_Link.Enabled = ticked > 0 Or e.NewValue = CheckState.Checked
    End Sub

End Class
