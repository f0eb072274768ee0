' Saves a newly entered family by taking a fresh surname id, writing one Tbl_Surname row, then a
' tbl_people row and a tbl_people_Mirror row for each non-blank entry in the adult and child
' lists. When Cloud_Active is set, it also builds comma-joined records. The family record goes to
' Create_Cloud_Data_Family_File under area "01", and the adult and child detail lines go to a file
' named by Cloud_File_Family under area "02". Person ids come from Id_Used through one running
' index that covers adults first and then children, so Id_Used and the arrays filled by
' Work_Out_Individual_Condition must follow that same order.
Imports System.IO
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    Private Sub Save_New_Family()
        'this is the save button When224
        Dim Detail_Outgoing As String = ""
        Dim Spouse_outgoing As String = ""


        Cloud_File_Save_Mode = 1
        'get new family Unique ID
        If Get_unique_id(Surname_Id, 1) = 0 Then
            MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Cloud_Family_ID = Surname_Id

        Rebuild_personal_details = True
        Alter_Change(24)  'there is a change to the file
        address_book_refresh = True
        'get new family unique id
        DB_Family_Edit_Single.OpenSe("Tbl_Surname")
        DB_Family_Edit_Single.AddRowSe()
        DB_Family_Edit_Single.RowDataSe("Surname_id", Surname_Id)
        DB_Family_Edit_Single.RowDataSe("Surname", Trim(Surname.Text))
        DB_Family_Edit_Single.RowDataSe("Primary_Name", CommonClass.ListDesc(Adult_list, 0))
        DB_Family_Edit_Single.RowDataSe("Condition", Family_Condition.SelectedIndex)
        'Use date completed if available
        Dim X As String = Trim(File_created.Text)
        ' A non-blank File_created text is stored as it stands, otherwise today's date; Last_Edit
        ' follows the same rule below. X and Z are reused in the cloud record, so both copies
        ' carry the same dates.
        If Len(X) > 0 Then
            DB_Family_Edit_Single.RowDataSe("Created", X)
        Else
            DB_Family_Edit_Single.RowDataSe("Created", Now.Date)
        End If
        Dim Z As String = Trim(File_Last_edit.Text)
        If Len(Z) > 0 Then
            DB_Family_Edit_Single.RowDataSe("Last_Edit", Z)
        Else
            DB_Family_Edit_Single.RowDataSe("Last_Edit", Now.Date)
        End If

        ' The surname row is committed and saved before the time stamp for it is taken and before
        ' any people rows are added.
        DB_Family_Edit_Single.UpdateRowSe()
        DB_Family_Edit_Single.SaveSe()

        'get cloud send time stamp

        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 1)
        ' The family cloud record has six fields: surname, first adult name, condition index,
        ' created, last edit and surname id. The two free-text fields pass through Fix_Cloud_Comma
        ' because the record is joined with commas.
        If Cloud_Active = True Then
            ' create cloud data string for this record
            Dim Temp_str1 As String = CommonClass.ListDesc(Adult_list, 0)
            Cloud_Data = Fix_Cloud_Comma(Surname.Text) & "," & Fix_Cloud_Comma(Temp_str1) & "," & Family_Condition.SelectedIndex & "," &
                 If(Len(X) > 0, X, CStr(Now.Date)) & "," & If(Len(Z) > 0, Z, CStr(Now.Date)) & "," & Surname_Id
            Cloud_Area = "01"
            Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
        End If

        ' Releases whatever family lock_memory still holds, locks the new id, then records it so
        ' the next unlock releases this family.
        Unlock_Family_File(lock_memory)
        Lock_Family_File(Surname_Id)
        lock_memory = Surname_Id

        Dim Detail_Data_Block(Detail_Data_Dim_amount) As String
        Dim Adult_Ageing(Detail_Data_Dim_amount) As Integer
        ' One column per list item, blank or not. The six rows 0 to 5 feed the Active, Privacy,
        ' Prospect, Archive, Contact and Decease columns in that order.
        Dim Person_ID_Active_Status(5, Adult_list.Items.Count + Child_list.Items.Count - 1) As Integer

        Dim Preferred_Name_db(Adult_list.Items.Count + Child_list.Items.Count - 1) As String
        Dim Preferred_Name_Hidden(Adult_list.Items.Count + Child_list.Items.Count - 1) As Integer

        ' The arrays are filled here and then read by Person_Index for each saved person.
        Work_Out_Individual_Condition(Adult_list, Child_list, Detail_Data_Block, Person_ID_Active_Status, Preferred_Name_db, Preferred_Name_Hidden, Adult_Ageing)
        Dim Primary_Spouse_Condition As Integer = 0
        Dim Secondary_Spouse_Condition As Integer = 0
        ' Fills the primary and secondary spouse conditions and the two family status values used
        ' for the first adult and any other adult.
        Work_Out_Marital_status(Adult_list, Child_list, Primary_Spouse_Condition, Secondary_Spouse_Condition, Person_ID_Active_Status, Family_Status_Primary, Family_Status_Secondary)
        DB_Family_Edit_Single.OpenSe("tbl_people")
        DB_Family_Edit_Single3.OpenSe3("tbl_people_Mirror")
        ' Starts at -1 and moves up only for non-blank entries, so blanks take no id and no
        ' position. For example, adults "A" and "" with child "C" give A index 0 and C index 1.
        Dim Person_Index As Integer = -1
        Dim Person_ID As Integer
        Dim Position_index As Integer
        For J = 0 To Adult_list.Items.Count - 1
            If Len(Adult_list.Items(J).ToString) > 0 Then
                Person_Index = Person_Index + 1
                Person_ID = Id_Used(Person_Index)
                DB_Family_Edit_Single.AddRowSe()
                DB_Family_Edit_Single.RowDataSe("Surname_id", Surname_Id)
                DB_Family_Edit_Single.RowDataSe("person_id", Person_ID)
                DB_Family_Edit_Single.RowDataSe("Name", CommonClass.ListDesc(Adult_list, J))
                ' Position1 is one-based, so the first saved adult gets position 1.
                DB_Family_Edit_Single.RowDataSe("Position1", Person_Index + 1)
                Position_index = Person_Index + 1
                DB_Family_Edit_Single.RowDataSe("Active", Person_ID_Active_Status(0, Person_Index))

                DB_Family_Edit_Single.RowDataSe("Privacy", Person_ID_Active_Status(1, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Prospect", Person_ID_Active_Status(2, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Archive", Person_ID_Active_Status(3, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Contact", Person_ID_Active_Status(4, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Decease", Person_ID_Active_Status(5, Person_Index))

                ' The choice is keyed on the list position J, not on Person_Index. Item 0 of
                ' Adult_list takes the primary values, and every other adult takes the secondary
                ' ones.
                Select Case J

                    Case 0
                        DB_Family_Edit_Single.RowDataSe("Marital_Fixed", Family_Status_Primary)
                        DB_Family_Edit_Single.RowDataSe("Marital", Primary_Spouse_Condition)
                    Case Else
                        DB_Family_Edit_Single.RowDataSe("Marital_Fixed", Family_Status_Secondary)
                        DB_Family_Edit_Single.RowDataSe("Marital", Secondary_Spouse_Condition)
                End Select

                If Len(Preferred_Name_db(Person_Index)) > 0 Then DB_Family_Edit_Single.RowDataSe("preferred_name", Preferred_Name_db(Person_Index))
                DB_Family_Edit_Single.RowDataSe("Preferred_Name_hidden", Preferred_Name_Hidden(Person_Index))

                DB_Family_Edit_Single.UpdateRowSe()
                'also do the mirror file now
                DB_Family_Edit_Single3.AddRowSe3()
                DB_Family_Edit_Single3.RowDataSe3("Surname_id", Surname_Id)
                DB_Family_Edit_Single3.RowDataSe3("person_id", Person_ID)
                DB_Family_Edit_Single3.UpdateRowSe3()
                ' The first adult fills Detail_Outgoing as an "A1" line. Each later adult
                ' overwrites Spouse_outgoing as an "A2" line, so with three adults only the last
                ' one is kept.
                If Cloud_Active = True Then
                    Select Case J
                        Case 0

                            Detail_Outgoing = "A1,N," & Person_ID & "," & Fix_Cloud_Comma(CommonClass.ListDesc(Adult_list, J)) & "," &
                                  Position_index & "," & Person_ID_Active_Status(0, Person_Index) & "," &
                                  Person_ID_Active_Status(1, Person_Index) & "," & Person_ID_Active_Status(2, Person_Index) & "," &
                                  Person_ID_Active_Status(3, Person_Index) & "," & Person_ID_Active_Status(4, Person_Index) & "," &
                                  Person_ID_Active_Status(5, Person_Index) & "," & Primary_Spouse_Condition & "," & Fix_Cloud_Comma(Preferred_Name_db(Person_Index)) & "," &
                                  Preferred_Name_Hidden(Person_Index) & "," & Family_Status_Primary
                        Case Else

                            Spouse_outgoing = "A2,N," & Person_ID & "," & Fix_Cloud_Comma(CommonClass.ListDesc(Adult_list, J)) & "," & Position_index & "," & Person_ID_Active_Status(0, Person_Index) & "," &
                                  Person_ID_Active_Status(1, Person_Index) & "," & Person_ID_Active_Status(2, Person_Index) & "," &
                                  Person_ID_Active_Status(3, Person_Index) & "," & Person_ID_Active_Status(4, Person_Index) & "," &
                                  Person_ID_Active_Status(5, Person_Index) & "," & Secondary_Spouse_Condition & "," & Fix_Cloud_Comma(Preferred_Name_db(Person_Index)) & "," &
                                  Preferred_Name_Hidden(Person_Index) & "," & Family_Status_Secondary

                    End Select
                End If
            End If

        Next
        Dim Ageing_Adj As Integer
        ' Adult_list.Items.Count includes blank items. With one adult item, children are pushed up
        ' one position. One adult gives the first child Person_Index 1, so 1+1+1 = 3. Two adults
        ' give index 2, so 2+0+1 = 3. Either way children start at position 3.
        If Adult_list.Items.Count = 1 Then
            Ageing_Adj = 1
        Else
            Ageing_Adj = 0
        End If

        Dim Person_Condition As Integer
        Dim Child_Detail_Outgoing(Child_list.Items.Count - 1) As String
        Dim Cloud_Count As Integer = 0
        For k = 0 To Child_list.Items.Count - 1
            If Len(Child_list.Items(k).ToString) > 0 Then
                Person_Index = Person_Index + 1
                Person_ID = Id_Used(Person_Index)
                DB_Family_Edit_Single.AddRowSe()
                DB_Family_Edit_Single.RowDataSe("Surname_id", Surname_Id)
                DB_Family_Edit_Single.RowDataSe("person_id", Person_ID)
                DB_Family_Edit_Single.RowDataSe("Name", CommonClass.ListDesc(Child_list, k))
                DB_Family_Edit_Single.RowDataSe("Position1", Person_Index + Ageing_Adj + 1)
                Position_index = Person_Index + Ageing_Adj + 1

                DB_Family_Edit_Single.RowDataSe("Active", Person_ID_Active_Status(0, Person_Index))

                DB_Family_Edit_Single.RowDataSe("Privacy", Person_ID_Active_Status(1, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Prospect", Person_ID_Active_Status(2, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Archive", Person_ID_Active_Status(3, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Contact", Person_ID_Active_Status(4, Person_Index))
                DB_Family_Edit_Single.RowDataSe("Decease", Person_ID_Active_Status(5, Person_Index))
                ' A child whose Decease flag is 1 gets Marital 16, any other child gets 1, and
                ' Marital_Fixed is always 0. Person_Condition carries the same value into the
                ' cloud line.
                If Person_ID_Active_Status(5, Person_Index) = 1 Then
                    DB_Family_Edit_Single.RowDataSe("Marital_Fixed", 0)
                    DB_Family_Edit_Single.RowDataSe("Marital", 16)
                    Person_Condition = 16
                Else
                    DB_Family_Edit_Single.RowDataSe("Marital_Fixed", 0)
                    DB_Family_Edit_Single.RowDataSe("Marital", 1)
                    Person_Condition = 1
                End If
                If Len(Preferred_Name_db(Person_Index)) > 0 Then DB_Family_Edit_Single.RowDataSe("preferred_name", Preferred_Name_db(Person_Index))
                DB_Family_Edit_Single.RowDataSe("Preferred_Name_hidden", Preferred_Name_Hidden(Person_Index))

                DB_Family_Edit_Single.UpdateRowSe()
                'also do the mirror file now
                DB_Family_Edit_Single3.AddRowSe3()
                DB_Family_Edit_Single3.RowDataSe3("Surname_id", Surname_Id)
                DB_Family_Edit_Single3.RowDataSe3("person_id", Person_ID)
                DB_Family_Edit_Single3.UpdateRowSe3()

                If Cloud_Active = True Then
                    ' Lines are stored by Cloud_Count rather than k, so blank children leave no
                    ' gaps. The last field is a fixed "0" where adult lines send the family
                    ' status.
                    Child_Detail_Outgoing(Cloud_Count) = "C,N," & Person_ID & "," & Fix_Cloud_Comma(CommonClass.ListDesc(Child_list, k)) & "," & Position_index & "," & Person_ID_Active_Status(0, Person_Index) & "," &
                                         Person_ID_Active_Status(1, Person_Index) & "," & Person_ID_Active_Status(2, Person_Index) & "," &
                                         Person_ID_Active_Status(3, Person_Index) & "," & Person_ID_Active_Status(4, Person_Index) & "," &
                                         Person_ID_Active_Status(5, Person_Index) & "," & Person_Condition & "," & Fix_Cloud_Comma(Preferred_Name_db(Person_Index)) & "," &
                                         Preferred_Name_Hidden(Person_Index) & ",0"
                    Cloud_Count = Cloud_Count + 1
                End If

            End If
        Next
        ' Both tables are saved once, after every person row has been added.
        DB_Family_Edit_Single.SaveSe()
        DB_Family_Edit_Single3.SaveSe3()

        ' A second time stamp, taken with mode 2, marks the detail file, just as mode 1 did for
        ' the family record.
        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 2)
        Address_change = True
        If Cloud_Active = True Then

            Dim Detail_O_File As String

            Try
                ' The area must be "02" before Cloud_File_Family is called, and the header line
                ' below also writes it.
                Cloud_Area = "02"
                Detail_O_File = Cloud_File_Family()
                Dim Detail_O_SW As StreamWriter = New StreamWriter(Detail_O_File)

                Try
                    ' The header holds the time stamp, area, surname id and stamp. The A1 and A2
                    ' lines follow only if they were built, then the child lines in list order.
                    Detail_O_SW.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Surname_Id & "," & Cloud_Stamp)
                    If Len(Detail_Outgoing) > 0 Then
                        Detail_O_SW.WriteLine(Detail_Outgoing)
                    End If
                    If Len(Spouse_outgoing) > 0 Then Detail_O_SW.WriteLine(Spouse_outgoing)
                    For N = 0 To Cloud_Count - 1
                        Detail_O_SW.WriteLine(Child_Detail_Outgoing(N))
                    Next


                Catch ex As Exception
                    ' Write errors are reported here while the writer still reaches Close and
                    ' Dispose below.
                    Cloud_Error_Message()
                End Try
                Detail_O_SW.Close()
                Detail_O_SW.Dispose()
            Catch ex As Exception
                ' Catches failures in getting the file name or opening the StreamWriter, where no
                ' writer exists to close.
                Cloud_Error_Message()
            End Try
        End If
    End Sub
End Class
